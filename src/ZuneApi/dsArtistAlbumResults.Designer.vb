Option Strict Off
Option Explicit On

Imports Mp3TagExpress
Namespace Global.ZuneApi
'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsArtistAlbumResults"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Friend NotInheritable Class dsArtistAlbumResults
    Inherits Global.System.Data.DataSet
    
    Private tableAlbum As AlbumTable

    Private tableArtist As ArtistTable

    Private tableGenre As GenreTable

    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.InitClass()
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit()
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = True) Then
            Me.BindTableColumns(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.GetTables().CollectionChanged, schemaChangedHandler1
            AddHandler Me.GetRelations().CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("rr")) Is Nothing) Then
                Me.Tables.Add(New AlbumTable(ds.Tables("rr")))
            End If
            If (Not (ds.Tables("rk")) Is Nothing) Then
                Me.Tables.Add(New ArtistTable(ds.Tables("rk")))
            End If
            If (Not (ds.Tables("rp")) Is Nothing) Then
                Me.Tables.Add(New GenreTable(ds.Tables("rp")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.BindAllTables()
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.GetRelations().CollectionChanged, schemaChangedHandler
    End Sub

    Public Function GetAlbumTable() As AlbumTable
        Return Me.tableAlbum
    End Function

    Public Function GetArtistTable() As ArtistTable
        Return Me.tableArtist
    End Function

    Public Function GetGenreTable() As GenreTable
        Return Me.tableGenre
    End Function

    <Global.System.ComponentModel.BrowsableAttribute(true), Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible), Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set(ByVal value As Global.System.Data.SchemaSerializationMode)
            Me._schemaSerializationMode = value
        End Set
    End Property

    Public Function GetTables() As Global.System.Data.DataTableCollection
        Return MyBase.Tables
    End Function

    Public Function GetRelations() As Global.System.Data.DataRelationCollection
        Return MyBase.Relations
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsArtistAlbumResults = CType(MyBase.Clone,dsArtistAlbumResults)
        cln.BindAllTables()
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset()
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("rr")) Is Nothing) Then
                Me.Tables.Add(New AlbumTable(ds.Tables("rr")))
            End If
            If (Not (ds.Tables("rk")) Is Nothing) Then
                Me.Tables.Add(New ArtistTable(ds.Tables("rk")))
            End If
            If (Not (ds.Tables("rp")) Is Nothing) Then
                Me.Tables.Add(New GenreTable(ds.Tables("rp")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.BindAllTables()
        Else
            Me.ReadXml(reader)
            Me.BindAllTables()
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Sub BindAllTables()
        Me.BindTableColumns(true)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Sub BindTableColumns(ByVal initTable As Boolean)
        Me.tableAlbum = CType(MyBase.Tables("rr"),AlbumTable)
        If (initTable = true) Then
            If (Not (Me.tableAlbum) Is Nothing) Then
                Me.tableAlbum.BindColumns()
            End If
        End If
        Me.tableArtist = CType(MyBase.Tables("rk"),ArtistTable)
        If (initTable = true) Then
            If (Not (Me.tableArtist) Is Nothing) Then
                Me.tableArtist.BindColumns()
            End If
        End If
        Me.tableGenre = CType(MyBase.Tables("rp"),GenreTable)
        If (initTable = true) Then
            If (Not (Me.tableGenre) Is Nothing) Then
                Me.tableGenre.BindColumns()
            End If
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub InitClass()
        Me.DataSetName = "dsArtistAlbumResults"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsArtistAlbumResults.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableAlbum = New AlbumTable()
        MyBase.Tables.Add(Me.tableAlbum)
        Me.tableArtist = New ArtistTable()
        MyBase.Tables.Add(Me.tableArtist)
        Me.tableGenre = New GenreTable()
        MyBase.Tables.Add(Me.tableGenre)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeAlbumTable() As Boolean
        Return false
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeArtistTable() As Boolean
        Return false
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeGenreTable() As Boolean
        Return false
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.BindAllTables()
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsArtistAlbumResults = New dsArtistAlbumResults()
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

    Public Delegate Sub ArtistRowChangeEventHandler(ByVal sender As Object, ByVal e As ArtistRowChangeEvent)

    Public Delegate Sub GenreRowChangeEventHandler(ByVal sender As Object, ByVal e As GenreRowChangeEvent)

    Public Delegate Sub AlbumRowChangeEventHandler(ByVal sender As Object, ByVal e As AlbumRowChangeEvent)

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public NotInheritable Class ArtistTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnArtistName As Global.System.Data.DataColumn

        Private columnArtistKey As Global.System.Data.DataColumn

        Private columnArtistSummary As Global.System.Data.DataColumn

        Private rowChangingHandler As ArtistRowChangeEventHandler

        Private rowChangedHandler As ArtistRowChangeEventHandler

        Private rowDeletingHandler As ArtistRowChangeEventHandler

        Private rowDeletedHandler As ArtistRowChangeEventHandler

        Public Function GetArtistNameColumn() As Global.System.Data.DataColumn
            Return Me.columnArtistName
        End Function

        Public Function GetArtistKeyColumn() As Global.System.Data.DataColumn
            Return Me.columnArtistKey
        End Function

        Public Function GetArtistSummaryColumn() As Global.System.Data.DataColumn
            Return Me.columnArtistSummary
        End Function

        Public Function GetRowCount() As Integer
            Return Me.Rows.Count
        End Function

        Public Function GetArtistRow(ByVal index As Integer) As ArtistRow
            Return CType(Me.Rows(index),ArtistRow)
        End Function

        <Global.System.Runtime.CompilerServices.MethodImplAttribute(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)> _
        Public Sub AddRowChangingHandler(ByVal handler As ArtistRowChangeEventHandler)
            Me.rowChangingHandler = CType(Global.System.Delegate.Combine(Me.rowChangingHandler, handler),ArtistRowChangeEventHandler)
        End Sub

        <Global.System.Runtime.CompilerServices.MethodImplAttribute(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)> _
        Public Sub RemoveRowChangingHandler(ByVal handler As ArtistRowChangeEventHandler)
            Me.rowChangingHandler = CType(Global.System.Delegate.Remove(Me.rowChangingHandler, handler),ArtistRowChangeEventHandler)
        End Sub

        <Global.System.Runtime.CompilerServices.MethodImplAttribute(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)> _
        Public Sub AddRowChangedHandler(ByVal handler As ArtistRowChangeEventHandler)
            Me.rowChangedHandler = CType(Global.System.Delegate.Combine(Me.rowChangedHandler, handler),ArtistRowChangeEventHandler)
        End Sub

        <Global.System.Runtime.CompilerServices.MethodImplAttribute(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)> _
        Public Sub RemoveRowChangedHandler(ByVal handler As ArtistRowChangeEventHandler)
            Me.rowChangedHandler = CType(Global.System.Delegate.Remove(Me.rowChangedHandler, handler),ArtistRowChangeEventHandler)
        End Sub

        <Global.System.Runtime.CompilerServices.MethodImplAttribute(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)> _
        Public Sub AddRowDeletingHandler(ByVal handler As ArtistRowChangeEventHandler)
            Me.rowDeletingHandler = CType(Global.System.Delegate.Combine(Me.rowDeletingHandler, handler),ArtistRowChangeEventHandler)
        End Sub

        <Global.System.Runtime.CompilerServices.MethodImplAttribute(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)> _
        Public Sub RemoveRowDeletingHandler(ByVal handler As ArtistRowChangeEventHandler)
            Me.rowDeletingHandler = CType(Global.System.Delegate.Remove(Me.rowDeletingHandler, handler),ArtistRowChangeEventHandler)
        End Sub

        <Global.System.Runtime.CompilerServices.MethodImplAttribute(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)> _
        Public Sub AddRowDeletedHandler(ByVal handler As ArtistRowChangeEventHandler)
            Me.rowDeletedHandler = CType(Global.System.Delegate.Combine(Me.rowDeletedHandler, handler),ArtistRowChangeEventHandler)
        End Sub

        <Global.System.Runtime.CompilerServices.MethodImplAttribute(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)> _
        Public Sub RemoveRowDeletedHandler(ByVal handler As ArtistRowChangeEventHandler)
            Me.rowDeletedHandler = CType(Global.System.Delegate.Remove(Me.rowDeletedHandler, handler),ArtistRowChangeEventHandler)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddArtistRow(ByVal row As ArtistRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddArtistRow(ByVal artistName As String, ByVal artistKey As String, ByVal artistSummary As String) As ArtistRow
            Dim rowArtistRow As ArtistRow = CType(Me.NewRow,ArtistRow)
            Dim columnValuesArray() As Object = New Object() {artistName, artistKey, artistSummary}
            rowArtistRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowArtistRow)
            Return rowArtistRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ArtistTable = CType(MyBase.Clone,ArtistTable)
            cln.BindColumns()
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ArtistTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub BindColumns()
            Me.columnArtistName = MyBase.Columns("AlbumName")
            Me.columnArtistKey = MyBase.Columns("AlbumArtistName")
            Me.columnArtistSummary = MyBase.Columns("AlbumId")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            Me.columnArtistName = New Global.System.Data.DataColumn("AlbumName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnArtistName)
            Me.columnArtistKey = New Global.System.Data.DataColumn("AlbumArtistName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnArtistKey)
            Me.columnArtistSummary = New Global.System.Data.DataColumn("AlbumId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnArtistSummary)
            Me.ExtendedProperties.Add("Generator_RowEventName", "rkRowChanged")
            Me.ExtendedProperties.Add("Generator_UserTableName", "rk")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewArtistRow() As ArtistRow
            Return CType(Me.NewRow,ArtistRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ArtistRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ArtistRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.rowChangedHandler) Is Nothing) Then
                Dim handler As ArtistRowChangeEventHandler = Me.rowChangedHandler
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New ArtistRowChangeEvent(CType(e.Row,ArtistRow), e.Action))
                End If
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.rowChangingHandler) Is Nothing) Then
                Dim handler As ArtistRowChangeEventHandler = Me.rowChangingHandler
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New ArtistRowChangeEvent(CType(e.Row,ArtistRow), e.Action))
                End If
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.rowDeletedHandler) Is Nothing) Then
                Dim handler As ArtistRowChangeEventHandler = Me.rowDeletedHandler
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New ArtistRowChangeEvent(CType(e.Row,ArtistRow), e.Action))
                End If
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.rowDeletingHandler) Is Nothing) Then
                Dim handler As ArtistRowChangeEventHandler = Me.rowDeletingHandler
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New ArtistRowChangeEvent(CType(e.Row,ArtistRow), e.Action))
                End If
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveArtistRow(ByVal row As ArtistRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsArtistAlbumResults = New dsArtistAlbumResults()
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
            attribute2.FixedValue = "rkDataTable"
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
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public NotInheritable Class ArtistRow
        Inherits Global.System.Data.DataRow

        Private tableArtist As ArtistTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableArtist = CType(Me.Table,ArtistTable)
        End Sub

        Public Function GetArtistName() As String
            Try 
                Return CType(Me(Me.tableArtist.GetArtistNameColumn()),String)
            Catch e As Global.System.InvalidCastException
                Throw New Global.System.Data.StrongTypingException("The value for column 'AlbumName' in table 'rk' is DBNull.", e)
            End Try
        End Function

        Public Sub SetArtistName(ByVal value As String)
            Me(Me.tableArtist.GetArtistNameColumn()) = value
        End Sub

        Public Function GetArtistKey() As String
            Try 
                Return CType(Me(Me.tableArtist.GetArtistKeyColumn()),String)
            Catch e As Global.System.InvalidCastException
                Throw New Global.System.Data.StrongTypingException("The value for column 'AlbumArtistName' in table 'rk' is DBNull.", e)
            End Try
        End Function

        Public Sub SetArtistKey(ByVal value As String)
            Me(Me.tableArtist.GetArtistKeyColumn()) = value
        End Sub

        Public Function GetArtistSummary() As String
            Try 
                Return CType(Me(Me.tableArtist.GetArtistSummaryColumn()),String)
            Catch e As Global.System.InvalidCastException
                Throw New Global.System.Data.StrongTypingException("The value for column 'AlbumId' in table 'rk' is DBNull.", e)
            End Try
        End Function

        Public Sub SetArtistSummary(ByVal value As String)
            Me(Me.tableArtist.GetArtistSummaryColumn()) = value
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsArtistNameNull() As Boolean
            Return Me.IsNull(Me.tableArtist.GetArtistNameColumn())
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetArtistNameNull()
            Me(Me.tableArtist.GetArtistNameColumn()) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsArtistKeyNull() As Boolean
            Return Me.IsNull(Me.tableArtist.GetArtistKeyColumn())
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetArtistKeyNull()
            Me(Me.tableArtist.GetArtistKeyColumn()) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsArtistSummaryNull() As Boolean
            Return Me.IsNull(Me.tableArtist.GetArtistSummaryColumn())
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetArtistSummaryNull()
            Me(Me.tableArtist.GetArtistSummaryColumn()) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public NotInheritable Class ArtistRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As ArtistRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As ArtistRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public Function GetArtistRow() As ArtistRow
            Return Me.eventRow
        End Function

        Public Function GetRowAction() As Global.System.Data.DataRowAction
            Return Me.eventAction
        End Function
    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public NotInheritable Class GenreTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private rowChangingHandler As GenreRowChangeEventHandler

        Private rowChangedHandler As GenreRowChangeEventHandler

        Private rowDeletingHandler As GenreRowChangeEventHandler

        Private rowDeletedHandler As GenreRowChangeEventHandler

        Public Function GetRowCount() As Integer
            Return Me.Rows.Count
        End Function

        Public Function GetGenreRow(ByVal index As Integer) As GenreRow
            Return CType(Me.Rows(index),GenreRow)
        End Function

        <Global.System.Runtime.CompilerServices.MethodImplAttribute(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)> _
        Public Sub AddRowChangingHandler(ByVal handler As GenreRowChangeEventHandler)
            Me.rowChangingHandler = CType(Global.System.Delegate.Combine(Me.rowChangingHandler, handler),GenreRowChangeEventHandler)
        End Sub

        <Global.System.Runtime.CompilerServices.MethodImplAttribute(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)> _
        Public Sub RemoveRowChangingHandler(ByVal handler As GenreRowChangeEventHandler)
            Me.rowChangingHandler = CType(Global.System.Delegate.Remove(Me.rowChangingHandler, handler),GenreRowChangeEventHandler)
        End Sub

        <Global.System.Runtime.CompilerServices.MethodImplAttribute(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)> _
        Public Sub AddRowChangedHandler(ByVal handler As GenreRowChangeEventHandler)
            Me.rowChangedHandler = CType(Global.System.Delegate.Combine(Me.rowChangedHandler, handler),GenreRowChangeEventHandler)
        End Sub

        <Global.System.Runtime.CompilerServices.MethodImplAttribute(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)> _
        Public Sub RemoveRowChangedHandler(ByVal handler As GenreRowChangeEventHandler)
            Me.rowChangedHandler = CType(Global.System.Delegate.Remove(Me.rowChangedHandler, handler),GenreRowChangeEventHandler)
        End Sub

        <Global.System.Runtime.CompilerServices.MethodImplAttribute(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)> _
        Public Sub AddRowDeletingHandler(ByVal handler As GenreRowChangeEventHandler)
            Me.rowDeletingHandler = CType(Global.System.Delegate.Combine(Me.rowDeletingHandler, handler),GenreRowChangeEventHandler)
        End Sub

        <Global.System.Runtime.CompilerServices.MethodImplAttribute(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)> _
        Public Sub RemoveRowDeletingHandler(ByVal handler As GenreRowChangeEventHandler)
            Me.rowDeletingHandler = CType(Global.System.Delegate.Remove(Me.rowDeletingHandler, handler),GenreRowChangeEventHandler)
        End Sub

        <Global.System.Runtime.CompilerServices.MethodImplAttribute(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)> _
        Public Sub AddRowDeletedHandler(ByVal handler As GenreRowChangeEventHandler)
            Me.rowDeletedHandler = CType(Global.System.Delegate.Combine(Me.rowDeletedHandler, handler),GenreRowChangeEventHandler)
        End Sub

        <Global.System.Runtime.CompilerServices.MethodImplAttribute(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)> _
        Public Sub RemoveRowDeletedHandler(ByVal handler As GenreRowChangeEventHandler)
            Me.rowDeletedHandler = CType(Global.System.Delegate.Remove(Me.rowDeletedHandler, handler),GenreRowChangeEventHandler)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddGenreRow(ByVal row As GenreRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddGenreRow() As GenreRow
            Dim rowGenreRow As GenreRow = CType(Me.NewRow,GenreRow)
            Dim columnValuesArray() As Object = New Object(-1) {}
            rowGenreRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowGenreRow)
            Return rowGenreRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As GenreTable = CType(MyBase.Clone,GenreTable)
            cln.BindColumns()
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New GenreTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub BindColumns()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewGenreRow() As GenreRow
            Return CType(Me.NewRow,GenreRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New GenreRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(GenreRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.rowChangedHandler) Is Nothing) Then
                Dim handler As GenreRowChangeEventHandler = Me.rowChangedHandler
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New GenreRowChangeEvent(CType(e.Row,GenreRow), e.Action))
                End If
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.rowChangingHandler) Is Nothing) Then
                Dim handler As GenreRowChangeEventHandler = Me.rowChangingHandler
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New GenreRowChangeEvent(CType(e.Row,GenreRow), e.Action))
                End If
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.rowDeletedHandler) Is Nothing) Then
                Dim handler As GenreRowChangeEventHandler = Me.rowDeletedHandler
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New GenreRowChangeEvent(CType(e.Row,GenreRow), e.Action))
                End If
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.rowDeletingHandler) Is Nothing) Then
                Dim handler As GenreRowChangeEventHandler = Me.rowDeletingHandler
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New GenreRowChangeEvent(CType(e.Row,GenreRow), e.Action))
                End If
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveGenreRow(ByVal row As GenreRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsArtistAlbumResults = New dsArtistAlbumResults()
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
            attribute2.FixedValue = "rpDataTable"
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
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public NotInheritable Class GenreRow
        Inherits Global.System.Data.DataRow

        Private tableGenre As GenreTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableGenre = CType(Me.Table,GenreTable)
        End Sub

    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public NotInheritable Class GenreRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As GenreRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As GenreRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public Function GetGenreRow() As GenreRow
            Return Me.eventRow
        End Function

        Public Function GetRowAction() As Global.System.Data.DataRowAction
            Return Me.eventAction
        End Function
    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public NotInheritable Class AlbumTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnAlbumId As Global.System.Data.DataColumn

        Private columnAlbumTitle As Global.System.Data.DataColumn

        Private columnAlbumArtist As Global.System.Data.DataColumn

        Private columnAlbumYear As Global.System.Data.DataColumn

        Private columnAlbumGenre As Global.System.Data.DataColumn

        Private columnAlbumTrackCount As Global.System.Data.DataColumn

        Private columnAlbumDuration As Global.System.Data.DataColumn

        Private columnAlbumImageUrl As Global.System.Data.DataColumn

        Private columnAlbumRating As Global.System.Data.DataColumn

        Private columnAlbumSortKey As Global.System.Data.DataColumn

        Private columnAlbumPlayCount As Global.System.Data.DataColumn

        Private rowChangingHandler As AlbumRowChangeEventHandler

        Private rowChangedHandler As AlbumRowChangeEventHandler

        Private rowDeletingHandler As AlbumRowChangeEventHandler

        Private rowDeletedHandler As AlbumRowChangeEventHandler

        Public Function GetAlbumIdColumn() As Global.System.Data.DataColumn
            Return Me.columnAlbumId
        End Function

        Public Function GetAlbumTitleColumn() As Global.System.Data.DataColumn
            Return Me.columnAlbumTitle
        End Function

        Public Function GetAlbumArtistColumn() As Global.System.Data.DataColumn
            Return Me.columnAlbumArtist
        End Function

        Public Function GetAlbumYearColumn() As Global.System.Data.DataColumn
            Return Me.columnAlbumYear
        End Function

        Public Function GetAlbumGenreColumn() As Global.System.Data.DataColumn
            Return Me.columnAlbumGenre
        End Function

        Public Function GetAlbumTrackCountColumn() As Global.System.Data.DataColumn
            Return Me.columnAlbumTrackCount
        End Function

        Public Function GetAlbumDurationColumn() As Global.System.Data.DataColumn
            Return Me.columnAlbumDuration
        End Function

        Public Function GetAlbumImageUrlColumn() As Global.System.Data.DataColumn
            Return Me.columnAlbumImageUrl
        End Function

        Public Function GetAlbumRatingColumn() As Global.System.Data.DataColumn
            Return Me.columnAlbumRating
        End Function

        Public Function GetAlbumSortKeyColumn() As Global.System.Data.DataColumn
            Return Me.columnAlbumSortKey
        End Function

        Public Function GetAlbumPlayCountColumn() As Global.System.Data.DataColumn
            Return Me.columnAlbumPlayCount
        End Function

        Public Function GetRowCount() As Integer
            Return Me.Rows.Count
        End Function

        Public Function GetAlbumRow(ByVal index As Integer) As AlbumRow
            Return CType(Me.Rows(index),AlbumRow)
        End Function

        <Global.System.Runtime.CompilerServices.MethodImplAttribute(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)> _
        Public Sub AddRowChangingHandler(ByVal handler As AlbumRowChangeEventHandler)
            Me.rowChangingHandler = CType(Global.System.Delegate.Combine(Me.rowChangingHandler, handler),AlbumRowChangeEventHandler)
        End Sub

        <Global.System.Runtime.CompilerServices.MethodImplAttribute(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)> _
        Public Sub RemoveRowChangingHandler(ByVal handler As AlbumRowChangeEventHandler)
            Me.rowChangingHandler = CType(Global.System.Delegate.Remove(Me.rowChangingHandler, handler),AlbumRowChangeEventHandler)
        End Sub

        <Global.System.Runtime.CompilerServices.MethodImplAttribute(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)> _
        Public Sub AddRowChangedHandler(ByVal handler As AlbumRowChangeEventHandler)
            Me.rowChangedHandler = CType(Global.System.Delegate.Combine(Me.rowChangedHandler, handler),AlbumRowChangeEventHandler)
        End Sub

        <Global.System.Runtime.CompilerServices.MethodImplAttribute(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)> _
        Public Sub RemoveRowChangedHandler(ByVal handler As AlbumRowChangeEventHandler)
            Me.rowChangedHandler = CType(Global.System.Delegate.Remove(Me.rowChangedHandler, handler),AlbumRowChangeEventHandler)
        End Sub

        <Global.System.Runtime.CompilerServices.MethodImplAttribute(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)> _
        Public Sub AddRowDeletingHandler(ByVal handler As AlbumRowChangeEventHandler)
            Me.rowDeletingHandler = CType(Global.System.Delegate.Combine(Me.rowDeletingHandler, handler),AlbumRowChangeEventHandler)
        End Sub

        <Global.System.Runtime.CompilerServices.MethodImplAttribute(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)> _
        Public Sub RemoveRowDeletingHandler(ByVal handler As AlbumRowChangeEventHandler)
            Me.rowDeletingHandler = CType(Global.System.Delegate.Remove(Me.rowDeletingHandler, handler),AlbumRowChangeEventHandler)
        End Sub

        <Global.System.Runtime.CompilerServices.MethodImplAttribute(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)> _
        Public Sub AddRowDeletedHandler(ByVal handler As AlbumRowChangeEventHandler)
            Me.rowDeletedHandler = CType(Global.System.Delegate.Combine(Me.rowDeletedHandler, handler),AlbumRowChangeEventHandler)
        End Sub

        <Global.System.Runtime.CompilerServices.MethodImplAttribute(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)> _
        Public Sub RemoveRowDeletedHandler(ByVal handler As AlbumRowChangeEventHandler)
            Me.rowDeletedHandler = CType(Global.System.Delegate.Remove(Me.rowDeletedHandler, handler),AlbumRowChangeEventHandler)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddAlbumRow(ByVal row As AlbumRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddAlbumRow(ByVal albumId As String, ByVal albumTitle As String, ByVal albumArtist As String, ByVal albumYear As String, ByVal albumGenre As String, ByVal albumTrackCount As String, ByVal albumDuration As String, ByVal albumImageUrl As String, ByVal albumRating As String, ByVal albumSortKey As String, ByVal albumPlayCount As String) As AlbumRow
            Dim rowAlbumRow As AlbumRow = CType(Me.NewRow,AlbumRow)
            Dim columnValuesArray() As Object = New Object() {albumId, albumTitle, albumArtist, albumYear, albumGenre, albumTrackCount, albumDuration, albumImageUrl, albumRating, albumSortKey, albumPlayCount}
            rowAlbumRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowAlbumRow)
            Return rowAlbumRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As AlbumTable = CType(MyBase.Clone,AlbumTable)
            cln.BindColumns()
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New AlbumTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub BindColumns()
            Me.columnAlbumId = MyBase.Columns("ArtistID")
            Me.columnAlbumTitle = MyBase.Columns("Name")
            Me.columnAlbumArtist = MyBase.Columns("ArtistImageUrl")
            Me.columnAlbumYear = MyBase.Columns("RelativeImageUrl")
            Me.columnAlbumGenre = MyBase.Columns("description")
            Me.columnAlbumTrackCount = MyBase.Columns("CountryOfOrigin")
            Me.columnAlbumDuration = MyBase.Columns("PopularityRank")
            Me.columnAlbumImageUrl = MyBase.Columns("Hometown")
            Me.columnAlbumRating = MyBase.Columns("BirthCity")
            Me.columnAlbumSortKey = MyBase.Columns("MbrId")
            Me.columnAlbumPlayCount = MyBase.Columns("Id")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            Me.columnAlbumId = New Global.System.Data.DataColumn("ArtistID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAlbumId)
            Me.columnAlbumTitle = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAlbumTitle)
            Me.columnAlbumArtist = New Global.System.Data.DataColumn("ArtistImageUrl", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAlbumArtist)
            Me.columnAlbumYear = New Global.System.Data.DataColumn("RelativeImageUrl", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAlbumYear)
            Me.columnAlbumGenre = New Global.System.Data.DataColumn("description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAlbumGenre)
            Me.columnAlbumTrackCount = New Global.System.Data.DataColumn("CountryOfOrigin", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAlbumTrackCount)
            Me.columnAlbumDuration = New Global.System.Data.DataColumn("PopularityRank", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAlbumDuration)
            Me.columnAlbumImageUrl = New Global.System.Data.DataColumn("Hometown", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAlbumImageUrl)
            Me.columnAlbumRating = New Global.System.Data.DataColumn("BirthCity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAlbumRating)
            Me.columnAlbumSortKey = New Global.System.Data.DataColumn("MbrId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAlbumSortKey)
            Me.columnAlbumPlayCount = New Global.System.Data.DataColumn("Id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAlbumPlayCount)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewAlbumRow() As AlbumRow
            Return CType(Me.NewRow,AlbumRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AlbumRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(AlbumRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.rowChangedHandler) Is Nothing) Then
                Dim handler As AlbumRowChangeEventHandler = Me.rowChangedHandler
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New AlbumRowChangeEvent(CType(e.Row,AlbumRow), e.Action))
                End If
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.rowChangingHandler) Is Nothing) Then
                Dim handler As AlbumRowChangeEventHandler = Me.rowChangingHandler
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New AlbumRowChangeEvent(CType(e.Row,AlbumRow), e.Action))
                End If
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.rowDeletedHandler) Is Nothing) Then
                Dim handler As AlbumRowChangeEventHandler = Me.rowDeletedHandler
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New AlbumRowChangeEvent(CType(e.Row,AlbumRow), e.Action))
                End If
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.rowDeletingHandler) Is Nothing) Then
                Dim handler As AlbumRowChangeEventHandler = Me.rowDeletingHandler
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New AlbumRowChangeEvent(CType(e.Row,AlbumRow), e.Action))
                End If
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveAlbumRow(ByVal row As AlbumRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsArtistAlbumResults = New dsArtistAlbumResults()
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
            attribute2.FixedValue = "rrDataTable"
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
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public NotInheritable Class AlbumRow
        Inherits Global.System.Data.DataRow

        Private tableAlbum As AlbumTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAlbum = CType(Me.Table,AlbumTable)
        End Sub

        Public Function GetAlbumId() As String
            Try 
                Return CType(Me(Me.tableAlbum.GetAlbumIdColumn()),String)
            Catch e As Global.System.InvalidCastException
                Throw New Global.System.Data.StrongTypingException("The value for column 'ArtistID' in table 'rr' is DBNull.", e)
            End Try
        End Function

        Public Sub SetAlbumId(ByVal value As String)
            Me(Me.tableAlbum.GetAlbumIdColumn()) = value
        End Sub

        Public Function GetAlbumTitle() As String
            Try 
                Return CType(Me(Me.tableAlbum.GetAlbumTitleColumn()),String)
            Catch e As Global.System.InvalidCastException
                Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'rr' is DBNull.", e)
            End Try
        End Function

        Public Sub SetAlbumTitle(ByVal value As String)
            Me(Me.tableAlbum.GetAlbumTitleColumn()) = value
        End Sub

        Public Function GetAlbumArtist() As String
            Try 
                Return CType(Me(Me.tableAlbum.GetAlbumArtistColumn()),String)
            Catch e As Global.System.InvalidCastException
                Throw New Global.System.Data.StrongTypingException("The value for column 'ArtistImageUrl' in table 'rr' is DBNull.", e)
            End Try
        End Function

        Public Sub SetAlbumArtist(ByVal value As String)
            Me(Me.tableAlbum.GetAlbumArtistColumn()) = value
        End Sub

        Public Function GetAlbumYear() As String
            Try 
                Return CType(Me(Me.tableAlbum.GetAlbumYearColumn()),String)
            Catch e As Global.System.InvalidCastException
                Throw New Global.System.Data.StrongTypingException("The value for column 'RelativeImageUrl' in table 'rr' is DBNull.", e)
            End Try
        End Function

        Public Sub SetAlbumYear(ByVal value As String)
            Me(Me.tableAlbum.GetAlbumYearColumn()) = value
        End Sub

        Public Function GetAlbumGenre() As String
            Try 
                Return CType(Me(Me.tableAlbum.GetAlbumGenreColumn()),String)
            Catch e As Global.System.InvalidCastException
                Throw New Global.System.Data.StrongTypingException("The value for column 'description' in table 'rr' is DBNull.", e)
            End Try
        End Function

        Public Sub SetAlbumGenre(ByVal value As String)
            Me(Me.tableAlbum.GetAlbumGenreColumn()) = value
        End Sub

        Public Function GetAlbumTrackCount() As String
            Try 
                Return CType(Me(Me.tableAlbum.GetAlbumTrackCountColumn()),String)
            Catch e As Global.System.InvalidCastException
                Throw New Global.System.Data.StrongTypingException("The value for column 'CountryOfOrigin' in table 'rr' is DBNull.", e)
            End Try
        End Function

        Public Sub SetAlbumTrackCount(ByVal value As String)
            Me(Me.tableAlbum.GetAlbumTrackCountColumn()) = value
        End Sub

        Public Function GetAlbumDuration() As String
            Try 
                Return CType(Me(Me.tableAlbum.GetAlbumDurationColumn()),String)
            Catch e As Global.System.InvalidCastException
                Throw New Global.System.Data.StrongTypingException("The value for column 'PopularityRank' in table 'rr' is DBNull.", e)
            End Try
        End Function

        Public Sub SetAlbumDuration(ByVal value As String)
            Me(Me.tableAlbum.GetAlbumDurationColumn()) = value
        End Sub

        Public Function GetAlbumImageUrl() As String
            Try 
                Return CType(Me(Me.tableAlbum.GetAlbumImageUrlColumn()),String)
            Catch e As Global.System.InvalidCastException
                Throw New Global.System.Data.StrongTypingException("The value for column 'Hometown' in table 'rr' is DBNull.", e)
            End Try
        End Function

        Public Sub SetAlbumImageUrl(ByVal value As String)
            Me(Me.tableAlbum.GetAlbumImageUrlColumn()) = value
        End Sub

        Public Function GetAlbumRating() As String
            Try 
                Return CType(Me(Me.tableAlbum.GetAlbumRatingColumn()),String)
            Catch e As Global.System.InvalidCastException
                Throw New Global.System.Data.StrongTypingException("The value for column 'BirthCity' in table 'rr' is DBNull.", e)
            End Try
        End Function

        Public Sub SetAlbumRating(ByVal value As String)
            Me(Me.tableAlbum.GetAlbumRatingColumn()) = value
        End Sub

        Public Function GetAlbumSortKey() As String
            Try 
                Return CType(Me(Me.tableAlbum.GetAlbumSortKeyColumn()),String)
            Catch e As Global.System.InvalidCastException
                Throw New Global.System.Data.StrongTypingException("The value for column 'MbrId' in table 'rr' is DBNull.", e)
            End Try
        End Function

        Public Sub SetAlbumSortKey(ByVal value As String)
            Me(Me.tableAlbum.GetAlbumSortKeyColumn()) = value
        End Sub

        Public Function GetAlbumPlayCount() As String
            Try 
                Return CType(Me(Me.tableAlbum.GetAlbumPlayCountColumn()),String)
            Catch e As Global.System.InvalidCastException
                Throw New Global.System.Data.StrongTypingException("The value for column 'Id' in table 'rr' is DBNull.", e)
            End Try
        End Function

        Public Sub SetAlbumPlayCount(ByVal value As String)
            Me(Me.tableAlbum.GetAlbumPlayCountColumn()) = value
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAlbumIdNull() As Boolean
            Return Me.IsNull(Me.tableAlbum.GetAlbumIdColumn())
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAlbumIdNull()
            Me(Me.tableAlbum.GetAlbumIdColumn()) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAlbumTitleNull() As Boolean
            Return Me.IsNull(Me.tableAlbum.GetAlbumTitleColumn())
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAlbumTitleNull()
            Me(Me.tableAlbum.GetAlbumTitleColumn()) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAlbumArtistNull() As Boolean
            Return Me.IsNull(Me.tableAlbum.GetAlbumArtistColumn())
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAlbumArtistNull()
            Me(Me.tableAlbum.GetAlbumArtistColumn()) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAlbumYearNull() As Boolean
            Return Me.IsNull(Me.tableAlbum.GetAlbumYearColumn())
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAlbumYearNull()
            Me(Me.tableAlbum.GetAlbumYearColumn()) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAlbumGenreNull() As Boolean
            Return Me.IsNull(Me.tableAlbum.GetAlbumGenreColumn())
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAlbumGenreNull()
            Me(Me.tableAlbum.GetAlbumGenreColumn()) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAlbumTrackCountNull() As Boolean
            Return Me.IsNull(Me.tableAlbum.GetAlbumTrackCountColumn())
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAlbumTrackCountNull()
            Me(Me.tableAlbum.GetAlbumTrackCountColumn()) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAlbumDurationNull() As Boolean
            Return Me.IsNull(Me.tableAlbum.GetAlbumDurationColumn())
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAlbumDurationNull()
            Me(Me.tableAlbum.GetAlbumDurationColumn()) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAlbumImageUrlNull() As Boolean
            Return Me.IsNull(Me.tableAlbum.GetAlbumImageUrlColumn())
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAlbumImageUrlNull()
            Me(Me.tableAlbum.GetAlbumImageUrlColumn()) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAlbumRatingNull() As Boolean
            Return Me.IsNull(Me.tableAlbum.GetAlbumRatingColumn())
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAlbumRatingNull()
            Me(Me.tableAlbum.GetAlbumRatingColumn()) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAlbumSortKeyNull() As Boolean
            Return Me.IsNull(Me.tableAlbum.GetAlbumSortKeyColumn())
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAlbumSortKeyNull()
            Me(Me.tableAlbum.GetAlbumSortKeyColumn()) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAlbumPlayCountNull() As Boolean
            Return Me.IsNull(Me.tableAlbum.GetAlbumPlayCountColumn())
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAlbumPlayCountNull()
            Me(Me.tableAlbum.GetAlbumPlayCountColumn()) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public NotInheritable Class AlbumRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As AlbumRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As AlbumRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public Function GetAlbumRow() As AlbumRow
            Return Me.eventRow
        End Function

        Public Function GetRowAction() As Global.System.Data.DataRowAction
            Return Me.eventAction
        End Function
    End Class
End Class
End Namespace
