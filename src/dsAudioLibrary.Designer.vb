Option Strict Off
Option Explicit On


'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsAudioLibrary"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Public NotInheritable Class dsAudioLibrary
    Inherits Global.System.Data.DataSet
    
    Private tabledtAudioLibrary As AudioLibraryDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.BindTable(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.GetTableCollection().CollectionChanged, schemaChangedHandler1
            AddHandler Me.GetRelationCollection().CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("dtAudioLibrary")) Is Nothing) Then
                MyBase.Tables.Add(New AudioLibraryDataTable(ds.Tables("dtAudioLibrary")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.RefreshBindings
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.GetRelationCollection().CollectionChanged, schemaChangedHandler
    End Sub
    
    Public Function GetAudioLibraryTable() As AudioLibraryDataTable
        Return Me.tabledtAudioLibrary
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    Public Function GetTableCollection() As Global.System.Data.DataTableCollection
        Return MyBase.Tables
    End Function
    
    Public Function GetRelationCollection() As Global.System.Data.DataRelationCollection
        Return MyBase.Relations
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsAudioLibrary = CType(MyBase.Clone,dsAudioLibrary)
        cln.RefreshBindings
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("dtAudioLibrary")) Is Nothing) Then
                MyBase.Tables.Add(New AudioLibraryDataTable(ds.Tables("dtAudioLibrary")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.RefreshBindings
        Else
            Me.ReadXml(reader)
            Me.RefreshBindings
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Sub RefreshBindings()
        Me.BindTable(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Sub BindTable(ByVal initTable As Boolean)
        Me.tabledtAudioLibrary = CType(MyBase.Tables("dtAudioLibrary"),AudioLibraryDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtAudioLibrary) Is Nothing) Then
                Me.tabledtAudioLibrary.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsAudioLibrary"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsAudioLibrary.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tabledtAudioLibrary = New AudioLibraryDataTable()
        MyBase.Tables.Add(Me.tabledtAudioLibrary)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializedtAudioLibrary() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.RefreshBindings
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsAudioLibrary = New dsAudioLibrary()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        xs.Add(dsSchema)
        Return type
    End Function
    
    Public Delegate Sub AudioLibraryRowChangeEventHandler(ByVal sender As Object, ByVal e As AudioLibraryRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public NotInheritable Class AudioLibraryDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtAudioLibraryRow)
        
        Private columnAudioLibraryID As Global.System.Data.DataColumn
        
        Private columnDTStampAdded As Global.System.Data.DataColumn
        
        Private columnFullFileName As Global.System.Data.DataColumn
        
        Private columnFileName As Global.System.Data.DataColumn
        
        Private columnProcessStatus As Global.System.Data.DataColumn
        
        Private columnArtist As Global.System.Data.DataColumn
        
        Private columnAlbum As Global.System.Data.DataColumn
        
        Private columnTrackNumber As Global.System.Data.DataColumn
        
        Private columnTitle As Global.System.Data.DataColumn
        
        Private columnDuration As Global.System.Data.DataColumn
        
        Private columnYear As Global.System.Data.DataColumn
        
        Private columnGenre As Global.System.Data.DataColumn
        
        Private columnV2Genre As Global.System.Data.DataColumn
        
        Private columnBPM As Global.System.Data.DataColumn
        
        Private columnFileDate As Global.System.Data.DataColumn
        
        Private columnHashValue As Global.System.Data.DataColumn
        
        Private columnCustomEQ As Global.System.Data.DataColumn
        
        Private rowChangingHandler As AudioLibraryRowChangeEventHandler
        
        Private rowChangedHandler As AudioLibraryRowChangeEventHandler
        
        Private rowDeletingHandler As AudioLibraryRowChangeEventHandler
        
        Private rowDeletedHandler As AudioLibraryRowChangeEventHandler
        
        Public Function AudioLibraryIDColumn() As Global.System.Data.DataColumn
            Return Me.columnAudioLibraryID
        End Function
        
        Public Function DTStampAddedColumn() As Global.System.Data.DataColumn
            Return Me.columnDTStampAdded
        End Function
        
        Public Function FullFileNameColumn() As Global.System.Data.DataColumn
            Return Me.columnFullFileName
        End Function
        
        Public Function FileNameColumn() As Global.System.Data.DataColumn
            Return Me.columnFileName
        End Function
        
        Public Function ProcessStatusColumn() As Global.System.Data.DataColumn
            Return Me.columnProcessStatus
        End Function
        
        Public Function ArtistColumn() As Global.System.Data.DataColumn
            Return Me.columnArtist
        End Function
        
        Public Function AlbumColumn() As Global.System.Data.DataColumn
            Return Me.columnAlbum
        End Function
        
        Public Function TrackNumberColumn() As Global.System.Data.DataColumn
            Return Me.columnTrackNumber
        End Function
        
        Public Function TitleColumn() As Global.System.Data.DataColumn
            Return Me.columnTitle
        End Function
        
        Public Function DurationColumn() As Global.System.Data.DataColumn
            Return Me.columnDuration
        End Function
        
        Public Function YearColumn() As Global.System.Data.DataColumn
            Return Me.columnYear
        End Function
        
        Public Function GenreColumn() As Global.System.Data.DataColumn
            Return Me.columnGenre
        End Function
        
        Public Function V2GenreColumn() As Global.System.Data.DataColumn
            Return Me.columnV2Genre
        End Function
        
        Public Function BPMColumn() As Global.System.Data.DataColumn
            Return Me.columnBPM
        End Function
        
        Public Function FileDateColumn() As Global.System.Data.DataColumn
            Return Me.columnFileDate
        End Function
        
        Public Function HashValueColumn() As Global.System.Data.DataColumn
            Return Me.columnHashValue
        End Function
        
        Public Function CustomEQColumn() As Global.System.Data.DataColumn
            Return Me.columnCustomEQ
        End Function
        
        Public Function RowCount() As Integer
            Return Me.Rows.Count
        End Function
        
        Public Function GetRowAt(ByVal index As Integer) As dtAudioLibraryRow
            Return CType(Me.Rows(index),dtAudioLibraryRow)
        End Function
        
        <Global.System.Runtime.CompilerServices.MethodImplAttribute(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub AddRowChangingHandler(ByVal handler As AudioLibraryRowChangeEventHandler)
            Me.rowChangingHandler = CType(Global.System.Delegate.Combine(Me.rowChangingHandler, handler),AudioLibraryRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImplAttribute(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub RemoveRowChangingHandler(ByVal handler As AudioLibraryRowChangeEventHandler)
            Me.rowChangingHandler = CType(Global.System.Delegate.Remove(Me.rowChangingHandler, handler),AudioLibraryRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImplAttribute(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub AddRowChangedHandler(ByVal handler As AudioLibraryRowChangeEventHandler)
            Me.rowChangedHandler = CType(Global.System.Delegate.Combine(Me.rowChangedHandler, handler),AudioLibraryRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImplAttribute(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub RemoveRowChangedHandler(ByVal handler As AudioLibraryRowChangeEventHandler)
            Me.rowChangedHandler = CType(Global.System.Delegate.Remove(Me.rowChangedHandler, handler),AudioLibraryRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImplAttribute(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub AddRowDeletingHandler(ByVal handler As AudioLibraryRowChangeEventHandler)
            Me.rowDeletingHandler = CType(Global.System.Delegate.Combine(Me.rowDeletingHandler, handler),AudioLibraryRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImplAttribute(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub RemoveRowDeletingHandler(ByVal handler As AudioLibraryRowChangeEventHandler)
            Me.rowDeletingHandler = CType(Global.System.Delegate.Remove(Me.rowDeletingHandler, handler),AudioLibraryRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImplAttribute(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub AddRowDeletedHandler(ByVal handler As AudioLibraryRowChangeEventHandler)
            Me.rowDeletedHandler = CType(Global.System.Delegate.Combine(Me.rowDeletedHandler, handler),AudioLibraryRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImplAttribute(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub RemoveRowDeletedHandler(ByVal handler As AudioLibraryRowChangeEventHandler)
            Me.rowDeletedHandler = CType(Global.System.Delegate.Remove(Me.rowDeletedHandler, handler),AudioLibraryRowChangeEventHandler)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub AddRow(ByVal row As dtAudioLibraryRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function AddAudioLibraryRow( _
                    ByVal AudioLibraryID As Long,  _
                    ByVal DTStampAdded As Date,  _
                    ByVal FullFileName As String,  _
                    ByVal FileName As String,  _
                    ByVal ProcessStatus As String,  _
                    ByVal Artist As String,  _
                    ByVal Album As String,  _
                    ByVal TrackNumber As Long,  _
                    ByVal Title As String,  _
                    ByVal Duration As String,  _
                    ByVal Year As Long,  _
                    ByVal Genre As String,  _
                    ByVal V2Genre As String,  _
                    ByVal BPM As Long,  _
                    ByVal FileDate As Date,  _
                    ByVal HashValue As String,  _
                    ByVal CustomEQ As String) As dtAudioLibraryRow
            Dim rowdtAudioLibraryRow As dtAudioLibraryRow = CType(Me.NewRow,dtAudioLibraryRow)
            Dim columnValuesArray() As Object = New Object() {AudioLibraryID, DTStampAdded, FullFileName, FileName, ProcessStatus, Artist, Album, TrackNumber, Title, Duration, Year, Genre, V2Genre, BPM, FileDate, HashValue, CustomEQ}
            rowdtAudioLibraryRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowdtAudioLibraryRow)
            Return rowdtAudioLibraryRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As AudioLibraryDataTable = CType(MyBase.Clone,AudioLibraryDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New AudioLibraryDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnAudioLibraryID = MyBase.Columns("AudioLibraryID")
            Me.columnDTStampAdded = MyBase.Columns("DTStampAdded")
            Me.columnFullFileName = MyBase.Columns("FullFileName")
            Me.columnFileName = MyBase.Columns("FileName")
            Me.columnProcessStatus = MyBase.Columns("ProcessStatus")
            Me.columnArtist = MyBase.Columns("Artist")
            Me.columnAlbum = MyBase.Columns("Album")
            Me.columnTrackNumber = MyBase.Columns("TrackNumber")
            Me.columnTitle = MyBase.Columns("Title")
            Me.columnDuration = MyBase.Columns("Duration")
            Me.columnYear = MyBase.Columns("Year")
            Me.columnGenre = MyBase.Columns("Genre")
            Me.columnV2Genre = MyBase.Columns("V2Genre")
            Me.columnBPM = MyBase.Columns("BPM")
            Me.columnFileDate = MyBase.Columns("FileDate")
            Me.columnHashValue = MyBase.Columns("HashValue")
            Me.columnCustomEQ = MyBase.Columns("CustomEQ")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnAudioLibraryID = New Global.System.Data.DataColumn("AudioLibraryID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAudioLibraryID)
            Me.columnDTStampAdded = New Global.System.Data.DataColumn("DTStampAdded", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDTStampAdded)
            Me.columnFullFileName = New Global.System.Data.DataColumn("FullFileName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFullFileName)
            Me.columnFileName = New Global.System.Data.DataColumn("FileName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFileName)
            Me.columnProcessStatus = New Global.System.Data.DataColumn("ProcessStatus", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProcessStatus)
            Me.columnArtist = New Global.System.Data.DataColumn("Artist", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnArtist)
            Me.columnAlbum = New Global.System.Data.DataColumn("Album", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAlbum)
            Me.columnTrackNumber = New Global.System.Data.DataColumn("TrackNumber", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTrackNumber)
            Me.columnTitle = New Global.System.Data.DataColumn("Title", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTitle)
            Me.columnDuration = New Global.System.Data.DataColumn("Duration", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDuration)
            Me.columnYear = New Global.System.Data.DataColumn("Year", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnYear)
            Me.columnGenre = New Global.System.Data.DataColumn("Genre", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGenre)
            Me.columnV2Genre = New Global.System.Data.DataColumn("V2Genre", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnV2Genre)
            Me.columnBPM = New Global.System.Data.DataColumn("BPM", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBPM)
            Me.columnFileDate = New Global.System.Data.DataColumn("FileDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFileDate)
            Me.columnHashValue = New Global.System.Data.DataColumn("HashValue", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHashValue)
            Me.columnCustomEQ = New Global.System.Data.DataColumn("CustomEQ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomEQ)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewAudioLibraryRow() As dtAudioLibraryRow
            Return CType(Me.NewRow,dtAudioLibraryRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtAudioLibraryRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtAudioLibraryRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.rowChangedHandler) Is Nothing) Then
                Me.rowChangedHandler.Invoke(Me, New AudioLibraryRowChangeEvent(CType(e.Row,dtAudioLibraryRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.rowChangingHandler) Is Nothing) Then
                Me.rowChangingHandler.Invoke(Me, New AudioLibraryRowChangeEvent(CType(e.Row,dtAudioLibraryRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.rowDeletedHandler) Is Nothing) Then
                Me.rowDeletedHandler.Invoke(Me, New AudioLibraryRowChangeEvent(CType(e.Row,dtAudioLibraryRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.rowDeletingHandler) Is Nothing) Then
                Me.rowDeletingHandler.Invoke(Me, New AudioLibraryRowChangeEvent(CType(e.Row,dtAudioLibraryRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveAudioLibraryRow(ByVal row As dtAudioLibraryRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsAudioLibrary = New dsAudioLibrary()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "dtAudioLibraryDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public NotInheritable Class AudioLibraryRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As dtAudioLibraryRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As dtAudioLibraryRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public Function Row() As dtAudioLibraryRow
            Return Me.eventRow
        End Function
        
        Public Function Action() As Global.System.Data.DataRowAction
            Return Me.eventAction
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class dtAudioLibraryRow
        Inherits Global.System.Data.DataRow
        
        Private tabledtAudioLibrary As AudioLibraryDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtAudioLibrary = CType(Me.Table,AudioLibraryDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AudioLibraryID() As Long
            Get
                Try 
                    Return CType(Me(Me.tabledtAudioLibrary.AudioLibraryIDColumn()),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column AudioLibraryID in table dtAudioLibrary is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtAudioLibrary.AudioLibraryIDColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DTStampAdded() As Date
            Get
                Try 
                    Return CType(Me(Me.tabledtAudioLibrary.DTStampAddedColumn()),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column DTStampAdded in table dtAudioLibrary is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtAudioLibrary.DTStampAddedColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FullFileName() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtAudioLibrary.FullFileNameColumn()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column FullFileName in table dtAudioLibrary is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtAudioLibrary.FullFileNameColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FileName() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtAudioLibrary.FileNameColumn()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column FileName in table dtAudioLibrary is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtAudioLibrary.FileNameColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ProcessStatus() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtAudioLibrary.ProcessStatusColumn()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column ProcessStatus in table dtAudioLibrary is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtAudioLibrary.ProcessStatusColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Artist() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtAudioLibrary.ArtistColumn()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column Artist in table dtAudioLibrary is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtAudioLibrary.ArtistColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Album() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtAudioLibrary.AlbumColumn()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column Album in table dtAudioLibrary is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtAudioLibrary.AlbumColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TrackNumber() As Long
            Get
                Try 
                    Return CType(Me(Me.tabledtAudioLibrary.TrackNumberColumn()),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column TrackNumber in table dtAudioLibrary is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtAudioLibrary.TrackNumberColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Title() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtAudioLibrary.TitleColumn()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column Title in table dtAudioLibrary is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtAudioLibrary.TitleColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Duration() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtAudioLibrary.DurationColumn()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column Duration in table dtAudioLibrary is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtAudioLibrary.DurationColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Year() As Long
            Get
                Try 
                    Return CType(Me(Me.tabledtAudioLibrary.YearColumn()),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column Year in table dtAudioLibrary is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtAudioLibrary.YearColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Genre() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtAudioLibrary.GenreColumn()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column Genre in table dtAudioLibrary is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtAudioLibrary.GenreColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property V2Genre() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtAudioLibrary.V2GenreColumn()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column V2Genre in table dtAudioLibrary is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtAudioLibrary.V2GenreColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BPM() As Long
            Get
                Try 
                    Return CType(Me(Me.tabledtAudioLibrary.BPMColumn()),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column BPM in table dtAudioLibrary is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtAudioLibrary.BPMColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FileDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tabledtAudioLibrary.FileDateColumn()),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column FileDate in table dtAudioLibrary is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtAudioLibrary.FileDateColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HashValue() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtAudioLibrary.HashValueColumn()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column HashValue in table dtAudioLibrary is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtAudioLibrary.HashValueColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CustomEQ() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtAudioLibrary.CustomEQColumn()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column CustomEQ in table dtAudioLibrary is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtAudioLibrary.CustomEQColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAudioLibraryIDNull() As Boolean
            Return Me.IsNull(Me.tabledtAudioLibrary.AudioLibraryIDColumn())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAudioLibraryIDNull()
            Me(Me.tabledtAudioLibrary.AudioLibraryIDColumn()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDTStampAddedNull() As Boolean
            Return Me.IsNull(Me.tabledtAudioLibrary.DTStampAddedColumn())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDTStampAddedNull()
            Me(Me.tabledtAudioLibrary.DTStampAddedColumn()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFullFileNameNull() As Boolean
            Return Me.IsNull(Me.tabledtAudioLibrary.FullFileNameColumn())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFullFileNameNull()
            Me(Me.tabledtAudioLibrary.FullFileNameColumn()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFileNameNull() As Boolean
            Return Me.IsNull(Me.tabledtAudioLibrary.FileNameColumn())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFileNameNull()
            Me(Me.tabledtAudioLibrary.FileNameColumn()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsProcessStatusNull() As Boolean
            Return Me.IsNull(Me.tabledtAudioLibrary.ProcessStatusColumn())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetProcessStatusNull()
            Me(Me.tabledtAudioLibrary.ProcessStatusColumn()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsArtistNull() As Boolean
            Return Me.IsNull(Me.tabledtAudioLibrary.ArtistColumn())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetArtistNull()
            Me(Me.tabledtAudioLibrary.ArtistColumn()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAlbumNull() As Boolean
            Return Me.IsNull(Me.tabledtAudioLibrary.AlbumColumn())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAlbumNull()
            Me(Me.tabledtAudioLibrary.AlbumColumn()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTrackNumberNull() As Boolean
            Return Me.IsNull(Me.tabledtAudioLibrary.TrackNumberColumn())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTrackNumberNull()
            Me(Me.tabledtAudioLibrary.TrackNumberColumn()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTitleNull() As Boolean
            Return Me.IsNull(Me.tabledtAudioLibrary.TitleColumn())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTitleNull()
            Me(Me.tabledtAudioLibrary.TitleColumn()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDurationNull() As Boolean
            Return Me.IsNull(Me.tabledtAudioLibrary.DurationColumn())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDurationNull()
            Me(Me.tabledtAudioLibrary.DurationColumn()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsYearNull() As Boolean
            Return Me.IsNull(Me.tabledtAudioLibrary.YearColumn())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetYearNull()
            Me(Me.tabledtAudioLibrary.YearColumn()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGenreNull() As Boolean
            Return Me.IsNull(Me.tabledtAudioLibrary.GenreColumn())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGenreNull()
            Me(Me.tabledtAudioLibrary.GenreColumn()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsV2GenreNull() As Boolean
            Return Me.IsNull(Me.tabledtAudioLibrary.V2GenreColumn())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetV2GenreNull()
            Me(Me.tabledtAudioLibrary.V2GenreColumn()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBPMNull() As Boolean
            Return Me.IsNull(Me.tabledtAudioLibrary.BPMColumn())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBPMNull()
            Me(Me.tabledtAudioLibrary.BPMColumn()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFileDateNull() As Boolean
            Return Me.IsNull(Me.tabledtAudioLibrary.FileDateColumn())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFileDateNull()
            Me(Me.tabledtAudioLibrary.FileDateColumn()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHashValueNull() As Boolean
            Return Me.IsNull(Me.tabledtAudioLibrary.HashValueColumn())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHashValueNull()
            Me(Me.tabledtAudioLibrary.HashValueColumn()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomEQNull() As Boolean
            Return Me.IsNull(Me.tabledtAudioLibrary.CustomEQColumn())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomEQNull()
            Me(Me.tabledtAudioLibrary.CustomEQColumn()) = Global.System.Convert.DBNull
        End Sub
    End Class
    
End Class
