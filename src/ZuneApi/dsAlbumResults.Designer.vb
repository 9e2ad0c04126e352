Option Strict Off
Option Explicit On

Imports Mp3TagExpress
Namespace Global.ZuneApi
    '''<summary>
    '''Represents a strongly typed in-memory cache of data.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
     Global.System.Xml.Serialization.XmlRootAttribute("dsAlbumResults"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Friend NotInheritable Class dsAlbumResults
        Inherits Global.System.Data.DataSet

        Private tableAlbum As AlbumDataTable

        Private tableArtist As ArtistDataTable

        Private tableGenre As GenreDataTable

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
                Me.BindTables(false)
                Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
                AddHandler Me.GetTableCollection().CollectionChanged, schemaChangedHandler1
                AddHandler Me.GetRelationCollection().CollectionChanged, schemaChangedHandler1
                Return
            End If
            Dim strSchema As String = CStr(info.GetValue(StringDecryptor.DecryptString(493769008), GetType(String)))
            If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
                Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
                ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
                If (Not (ds.Tables(StringDecryptor.DecryptString(493858314))) Is Nothing) Then
                    MyBase.Tables.Add(New AlbumDataTable(ds.Tables(StringDecryptor.DecryptString(493858314))))
                End If
                If (Not (ds.Tables(StringDecryptor.DecryptString(493834098))) Is Nothing) Then
                    MyBase.Tables.Add(New ArtistDataTable(ds.Tables(StringDecryptor.DecryptString(493834098))))
                End If
                If (Not (ds.Tables(StringDecryptor.DecryptString(493834714))) Is Nothing) Then
                    MyBase.Tables.Add(New GenreDataTable(ds.Tables(StringDecryptor.DecryptString(493834714))))
                End If
                Me.DataSetName = ds.DataSetName
                Me.Prefix = ds.Prefix
                Me.Namespace = ds.Namespace
                Me.Locale = ds.Locale
                Me.CaseSensitive = ds.CaseSensitive
                Me.EnforceConstraints = ds.EnforceConstraints
                Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
                Me.BindTableFields
            Else
                Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            End If
            Me.GetSerializationData(info, context)
            Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
            AddHandler Me.GetRelationCollection().CollectionChanged, schemaChangedHandler
        End Sub

        Public Function AlbumTable() As AlbumDataTable
            Return Me.tableAlbum
        End Function

        Public Function ArtistTable() As ArtistDataTable
            Return Me.tableArtist
        End Function

        Public Function GenreTable() As GenreDataTable
            Return Me.tableGenre
        End Function

        <Global.System.ComponentModel.BrowsableAttribute(true),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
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
            Dim cln As dsAlbumResults = CType(MyBase.Clone,dsAlbumResults)
            cln.BindTableFields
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
                If (Not (ds.Tables(StringDecryptor.DecryptString(493858314))) Is Nothing) Then
                    MyBase.Tables.Add(New AlbumDataTable(ds.Tables(StringDecryptor.DecryptString(493858314))))
                End If
                If (Not (ds.Tables(StringDecryptor.DecryptString(493834098))) Is Nothing) Then
                    MyBase.Tables.Add(New ArtistDataTable(ds.Tables(StringDecryptor.DecryptString(493834098))))
                End If
                If (Not (ds.Tables(StringDecryptor.DecryptString(493834714))) Is Nothing) Then
                    MyBase.Tables.Add(New GenreDataTable(ds.Tables(StringDecryptor.DecryptString(493834714))))
                End If
                Me.DataSetName = ds.DataSetName
                Me.Prefix = ds.Prefix
                Me.Namespace = ds.Namespace
                Me.Locale = ds.Locale
                Me.CaseSensitive = ds.CaseSensitive
                Me.EnforceConstraints = ds.EnforceConstraints
                Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
                Me.BindTableFields
            Else
                Me.ReadXml(reader)
                Me.BindTableFields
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
        Friend Sub BindTableFields()
            Me.BindTables(true)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub BindTables(ByVal initTable As Boolean)
            Me.tableAlbum = CType(MyBase.Tables(StringDecryptor.DecryptString(493858314)),AlbumDataTable)
            If (initTable = true) Then
                If (Not (Me.tableAlbum) Is Nothing) Then
                    Me.tableAlbum.BindAlbumColumns
                End If
            End If
            Me.tableArtist = CType(MyBase.Tables(StringDecryptor.DecryptString(493834098)),ArtistDataTable)
            If (initTable = true) Then
                If (Not (Me.tableArtist) Is Nothing) Then
                    Me.tableArtist.BindArtistColumns
                End If
            End If
            Me.tableGenre = CType(MyBase.Tables(StringDecryptor.DecryptString(493834714)),GenreDataTable)
            If (initTable = true) Then
                If (Not (Me.tableGenre) Is Nothing) Then
                    Me.tableGenre.BindGenreColumns
                End If
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.DataSetName = StringDecryptor.DecryptString(493859606)
            Me.Prefix = String.Empty
            Me.Namespace = StringDecryptor.DecryptString(493834496)
            Me.EnforceConstraints = true
            Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
            Me.tableAlbum = New AlbumDataTable()
            MyBase.Tables.Add(Me.tableAlbum)
            Me.tableArtist = New ArtistDataTable()
            MyBase.Tables.Add(Me.tableArtist)
            Me.tableGenre = New GenreDataTable()
            MyBase.Tables.Add(Me.tableGenre)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function ShouldSerializeAlbum() As Boolean
            Return false
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function ShouldSerializeArtist() As Boolean
            Return false
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function ShouldSerializeGenre() As Boolean
            Return false
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
            If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
                Me.BindTableFields
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim ds As dsAlbumResults = New dsAlbumResults()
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

        '''<summary>
        '''Row event argument class
        '''</summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public NotInheritable Class GenreRowChangeEvent
            Inherits Global.System.EventArgs

            Private eventRow As GenreRow

            Private eventAction As Global.System.Data.DataRowAction

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub New(ByVal row As GenreRow, ByVal action As Global.System.Data.DataRowAction)
                MyBase.New
                Me.eventRow = row
                Me.eventAction = action
            End Sub

            Public Function Row() As GenreRow
                Return Me.eventRow
            End Function

            Public Function Action() As Global.System.Data.DataRowAction
                Return Me.eventAction
            End Function
        End Class

        '''<summary>
        '''Row event argument class
        '''</summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public NotInheritable Class ArtistRowChangeEvent
            Inherits Global.System.EventArgs

            Private eventRow As ArtistRow

            Private eventAction As Global.System.Data.DataRowAction

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub New(ByVal row As ArtistRow, ByVal action As Global.System.Data.DataRowAction)
                MyBase.New
                Me.eventRow = row
                Me.eventAction = action
            End Sub

            Public Function Row() As ArtistRow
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
        Public NotInheritable Class AlbumRow
            Inherits Global.System.Data.DataRow

            Private tableAlbum As AlbumDataTable

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableAlbum = CType(Me.Table,AlbumDataTable)
            End Sub

            Public Function GetValue1() As Boolean
                Try 
                    Return CBool(Me(Me.tableAlbum.Value1Column()))
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringDecryptor.DecryptString(493858574), e)
                End Try
            End Function

            Public Sub SetValue1(ByVal value As Boolean)
                Me(Me.tableAlbum.Value1Column()) = value
            End Sub

            Public Function GetValue2() As String
                Try 
                    Return CStr(Me(Me.tableAlbum.Value2Column()))
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringDecryptor.DecryptString(493858674), e)
                End Try
            End Function

            Public Sub SetValue2(ByVal value As String)
                Me(Me.tableAlbum.Value2Column()) = value
            End Sub

            Public Function GetValue3() As String
                Try 
                    Return CStr(Me(Me.tableAlbum.Value3Column()))
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringDecryptor.DecryptString(493857975), e)
                End Try
            End Function

            Public Sub SetValue3(ByVal value As String)
                Me(Me.tableAlbum.Value3Column()) = value
            End Sub

            Public Function GetValue4() As String
                Try 
                    Return CStr(Me(Me.tableAlbum.Value4Column()))
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringDecryptor.DecryptString(493858038), e)
                End Try
            End Function

            Public Sub SetValue4(ByVal value As String)
                Me(Me.tableAlbum.Value4Column()) = value
            End Sub

            Public Function GetValue5() As String
                Try 
                    Return CStr(Me(Me.tableAlbum.Value5Column()))
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringDecryptor.DecryptString(493857848), e)
                End Try
            End Function

            Public Sub SetValue5(ByVal value As String)
                Me(Me.tableAlbum.Value5Column()) = value
            End Sub

            Public Function GetValue6() As String
                Try 
                    Return CStr(Me(Me.tableAlbum.Value6Column()))
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringDecryptor.DecryptString(493857895), e)
                End Try
            End Function

            Public Sub SetValue6(ByVal value As String)
                Me(Me.tableAlbum.Value6Column()) = value
            End Sub

            Public Function GetValue7() As String
                Try 
                    Return CStr(Me(Me.tableAlbum.Value7Column()))
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringDecryptor.DecryptString(493858218), e)
                End Try
            End Function

            Public Sub SetValue7(ByVal value As String)
                Me(Me.tableAlbum.Value7Column()) = value
            End Sub

            Public Function GetValue8() As String
                Try 
                    Return CStr(Me(Me.tableAlbum.Value8Column()))
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringDecryptor.DecryptString(493858065), e)
                End Try
            End Function

            Public Sub SetValue8(ByVal value As String)
                Me(Me.tableAlbum.Value8Column()) = value
            End Sub

            Public Function GetValue9() As String
                Try 
                    Return CStr(Me(Me.tableAlbum.Value9Column()))
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringDecryptor.DecryptString(493858136), e)
                End Try
            End Function

            Public Sub SetValue9(ByVal value As String)
                Me(Me.tableAlbum.Value9Column()) = value
            End Sub

            Public Function GetValue10() As String
                Try 
                    Return CStr(Me(Me.tableAlbum.Value10Column()))
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringDecryptor.DecryptString(493859459), e)
                End Try
            End Function

            Public Sub SetValue10(ByVal value As String)
                Me(Me.tableAlbum.Value10Column()) = value
            End Sub

            Public Function GetValue11() As String
                Try 
                    Return CStr(Me(Me.tableAlbum.Value11Column()))
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringDecryptor.DecryptString(493859528), e)
                End Try
            End Function

            Public Sub SetValue11(ByVal value As String)
                Me(Me.tableAlbum.Value11Column()) = value
            End Sub

            Public Function GetValue12() As String
                Try 
                    Return CStr(Me(Me.tableAlbum.Value12Column()))
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringDecryptor.DecryptString(493859379), e)
                End Try
            End Function

            Public Sub SetValue12(ByVal value As String)
                Me(Me.tableAlbum.Value12Column()) = value
            End Sub

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsValue1Null() As Boolean
                Return Me.IsNull(Me.tableAlbum.Value1Column())
            End Function

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetValue1Null()
                Me(Me.tableAlbum.Value1Column()) = Global.System.Convert.DBNull
            End Sub

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsValue2Null() As Boolean
                Return Me.IsNull(Me.tableAlbum.Value2Column())
            End Function

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetValue2Null()
                Me(Me.tableAlbum.Value2Column()) = Global.System.Convert.DBNull
            End Sub

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsValue3Null() As Boolean
                Return Me.IsNull(Me.tableAlbum.Value3Column())
            End Function

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetValue3Null()
                Me(Me.tableAlbum.Value3Column()) = Global.System.Convert.DBNull
            End Sub

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsValue4Null() As Boolean
                Return Me.IsNull(Me.tableAlbum.Value4Column())
            End Function

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetValue4Null()
                Me(Me.tableAlbum.Value4Column()) = Global.System.Convert.DBNull
            End Sub

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsValue5Null() As Boolean
                Return Me.IsNull(Me.tableAlbum.Value5Column())
            End Function

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetValue5Null()
                Me(Me.tableAlbum.Value5Column()) = Global.System.Convert.DBNull
            End Sub

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsValue6Null() As Boolean
                Return Me.IsNull(Me.tableAlbum.Value6Column())
            End Function

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetValue6Null()
                Me(Me.tableAlbum.Value6Column()) = Global.System.Convert.DBNull
            End Sub

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsValue7Null() As Boolean
                Return Me.IsNull(Me.tableAlbum.Value7Column())
            End Function

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetValue7Null()
                Me(Me.tableAlbum.Value7Column()) = Global.System.Convert.DBNull
            End Sub

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsValue8Null() As Boolean
                Return Me.IsNull(Me.tableAlbum.Value8Column())
            End Function

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetValue8Null()
                Me(Me.tableAlbum.Value8Column()) = Global.System.Convert.DBNull
            End Sub

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsValue9Null() As Boolean
                Return Me.IsNull(Me.tableAlbum.Value9Column())
            End Function

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetValue9Null()
                Me(Me.tableAlbum.Value9Column()) = Global.System.Convert.DBNull
            End Sub

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsValue10Null() As Boolean
                Return Me.IsNull(Me.tableAlbum.Value10Column())
            End Function

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetValue10Null()
                Me(Me.tableAlbum.Value10Column()) = Global.System.Convert.DBNull
            End Sub

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsValue11Null() As Boolean
                Return Me.IsNull(Me.tableAlbum.Value11Column())
            End Function

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetValue11Null()
                Me(Me.tableAlbum.Value11Column()) = Global.System.Convert.DBNull
            End Sub

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsValue12Null() As Boolean
                Return Me.IsNull(Me.tableAlbum.Value12Column())
            End Function

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetValue12Null()
                Me(Me.tableAlbum.Value12Column()) = Global.System.Convert.DBNull
            End Sub
        End Class

        '''<summary>
        '''Represents the strongly named DataTable class.
        '''</summary>
        <Global.System.Serializable(),  _
         Global.System.Reflection.DefaultMember("Item"),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
         Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
        Partial Public NotInheritable Class ArtistDataTable
            Inherits Global.System.Data.DataTable
            Implements Global.System.Collections.IEnumerable

            Private columnValue1 As Global.System.Data.DataColumn

            Private columnValue2 As Global.System.Data.DataColumn

            Private columnValue3 As Global.System.Data.DataColumn

            Private columnValue4 As Global.System.Data.DataColumn

            Private artistRowChangingHandler As ArtistRowChangeEventHandler

            Private artistRowChangedHandler As ArtistRowChangeEventHandler

            Private artistRowDeletingHandler As ArtistRowChangeEventHandler

            Private artistRowDeletedHandler As ArtistRowChangeEventHandler

            Public Function Value1Column() As Global.System.Data.DataColumn
                Return Me.columnValue1
            End Function

            Public Function Value2Column() As Global.System.Data.DataColumn
                Return Me.columnValue2
            End Function

            Public Function Value3Column() As Global.System.Data.DataColumn
                Return Me.columnValue3
            End Function

            Public Function Value4Column() As Global.System.Data.DataColumn
                Return Me.columnValue4
            End Function

            Public Function ArtistCount() As Integer
                Return Me.Rows.Count
            End Function

            Public Function GetArtistRow(ByVal index As Integer) As ArtistRow
                Return CType(Me.Rows(index),ArtistRow)
            End Function

            <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
            Public Sub AddArtistRowChanging(ByVal handler As ArtistRowChangeEventHandler)
                Me.artistRowChangingHandler = CType(Global.System.Delegate.Combine(Me.artistRowChangingHandler, handler),ArtistRowChangeEventHandler)
            End Sub

            <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
            Public Sub RemoveArtistRowChanging(ByVal handler As ArtistRowChangeEventHandler)
                Me.artistRowChangingHandler = CType(Global.System.Delegate.Remove(Me.artistRowChangingHandler, handler),ArtistRowChangeEventHandler)
            End Sub

            <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
            Public Sub AddArtistRowChanged(ByVal handler As ArtistRowChangeEventHandler)
                Me.artistRowChangedHandler = CType(Global.System.Delegate.Combine(Me.artistRowChangedHandler, handler),ArtistRowChangeEventHandler)
            End Sub

            <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
            Public Sub RemoveArtistRowChanged(ByVal handler As ArtistRowChangeEventHandler)
                Me.artistRowChangedHandler = CType(Global.System.Delegate.Remove(Me.artistRowChangedHandler, handler),ArtistRowChangeEventHandler)
            End Sub

            <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
            Public Sub AddArtistRowDeleting(ByVal handler As ArtistRowChangeEventHandler)
                Me.artistRowDeletingHandler = CType(Global.System.Delegate.Combine(Me.artistRowDeletingHandler, handler),ArtistRowChangeEventHandler)
            End Sub

            <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
            Public Sub RemoveArtistRowDeleting(ByVal handler As ArtistRowChangeEventHandler)
                Me.artistRowDeletingHandler = CType(Global.System.Delegate.Remove(Me.artistRowDeletingHandler, handler),ArtistRowChangeEventHandler)
            End Sub

            <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
            Public Sub AddArtistRowDeleted(ByVal handler As ArtistRowChangeEventHandler)
                Me.artistRowDeletedHandler = CType(Global.System.Delegate.Combine(Me.artistRowDeletedHandler, handler),ArtistRowChangeEventHandler)
            End Sub

            <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
            Public Sub RemoveArtistRowDeleted(ByVal handler As ArtistRowChangeEventHandler)
                Me.artistRowDeletedHandler = CType(Global.System.Delegate.Remove(Me.artistRowDeletedHandler, handler),ArtistRowChangeEventHandler)
            End Sub

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Overloads Sub AddArtistRow(ByVal row As ArtistRow)
                Me.Rows.Add(row)
            End Sub

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Overloads Function AddArtistRow(ByVal value1 As String, ByVal value2 As String, ByVal value3 As String, ByVal value4 As String) As ArtistRow
                Dim rowArtistRow As ArtistRow = CType(Me.NewRow,ArtistRow)
                Dim columnValuesArray() As Object = New Object() {value1, value2, value3, value4}
                rowArtistRow.ItemArray = columnValuesArray
                Me.Rows.Add(rowArtistRow)
                Return rowArtistRow
            End Function

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
                Return Me.Rows.GetEnumerator
            End Function

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Overrides Function Clone() As Global.System.Data.DataTable
                Dim cln As ArtistDataTable = CType(MyBase.Clone,ArtistDataTable)
                cln.BindArtistColumns
                Return cln
            End Function

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New ArtistDataTable()
            End Function

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Friend Sub BindArtistColumns()
                Me.columnValue1 = MyBase.Columns(StringDecryptor.DecryptString(493834108))
                Me.columnValue2 = MyBase.Columns(StringDecryptor.DecryptString(493833363))
                Me.columnValue3 = MyBase.Columns(StringDecryptor.DecryptString(493833355))
                Me.columnValue4 = MyBase.Columns(StringDecryptor.DecryptString(493858489))
            End Sub

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Private Sub InitClass()
                Me.columnValue1 = New Global.System.Data.DataColumn(StringDecryptor.DecryptString(493834108), GetType(String), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnValue1)
                Me.columnValue2 = New Global.System.Data.DataColumn(StringDecryptor.DecryptString(493833363), GetType(String), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnValue2)
                Me.columnValue3 = New Global.System.Data.DataColumn(StringDecryptor.DecryptString(493833355), GetType(String), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnValue3)
                Me.columnValue4 = New Global.System.Data.DataColumn(StringDecryptor.DecryptString(493858489), GetType(String), Nothing, Global.System.Data.MappingType.Element)
                Me.columnValue4.ExtendedProperties.Add(StringDecryptor.DecryptString(493856070), StringDecryptor.DecryptString(493858472))
                Me.columnValue4.ExtendedProperties.Add(StringDecryptor.DecryptString(493857409), StringDecryptor.DecryptString(493858489))
                MyBase.Columns.Add(Me.columnValue4)
                Me.ExtendedProperties.Add(StringDecryptor.DecryptString(493833402), StringDecryptor.DecryptString(493833429))
                Me.ExtendedProperties.Add(StringDecryptor.DecryptString(493833417), StringDecryptor.DecryptString(493834098))
            End Sub

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function NewArtistRow() As ArtistRow
                Return CType(Me.NewRow,ArtistRow)
            End Function

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New ArtistRow(builder)
            End Function

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Function [GetRowType]() As Global.System.Type
                Return GetType(ArtistRow)
            End Function

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
                MyBase.OnRowChanged(e)
                If (Not (Me.artistRowChangedHandler) Is Nothing) Then
                    Dim handler As ArtistRowChangeEventHandler = Me.artistRowChangedHandler
                    If (Not (handler) Is Nothing) Then
                        handler.Invoke(Me, New ArtistRowChangeEvent(CType(e.Row,ArtistRow), e.Action))
                    End If
                End If
            End Sub

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
                MyBase.OnRowChanging(e)
                If (Not (Me.artistRowChangingHandler) Is Nothing) Then
                    Dim handler As ArtistRowChangeEventHandler = Me.artistRowChangingHandler
                    If (Not (handler) Is Nothing) Then
                        handler.Invoke(Me, New ArtistRowChangeEvent(CType(e.Row,ArtistRow), e.Action))
                    End If
                End If
            End Sub

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
                MyBase.OnRowDeleted(e)
                If (Not (Me.artistRowDeletedHandler) Is Nothing) Then
                    Dim handler As ArtistRowChangeEventHandler = Me.artistRowDeletedHandler
                    If (Not (handler) Is Nothing) Then
                        handler.Invoke(Me, New ArtistRowChangeEvent(CType(e.Row,ArtistRow), e.Action))
                    End If
                End If
            End Sub

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
                MyBase.OnRowDeleting(e)
                If (Not (Me.artistRowDeletingHandler) Is Nothing) Then
                    Dim handler As ArtistRowChangeEventHandler = Me.artistRowDeletingHandler
                    If (Not (handler) Is Nothing) Then
                        handler.Invoke(Me, New ArtistRowChangeEvent(CType(e.Row,ArtistRow), e.Action))
                    End If
                End If
            End Sub

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub RemoveArtistRow(ByVal row As ArtistRow)
                Me.Rows.Remove(row)
            End Sub

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Shared Function GetArtistSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
                Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
                Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
                Dim ds As dsAlbumResults = New dsAlbumResults()
                Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
                any1.Namespace = StringDecryptor.DecryptString(493767838)
                any1.MinOccurs = New Decimal(0)
                any1.MaxOccurs = Decimal.MaxValue
                any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
                sequence.Items.Add(any1)
                Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
                any2.Namespace = StringDecryptor.DecryptString(493767847)
                any2.MinOccurs = New Decimal(1)
                any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
                sequence.Items.Add(any2)
                Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
                attribute1.Name = StringDecryptor.DecryptString(493767927)
                attribute1.FixedValue = ds.Namespace
                type.Attributes.Add(attribute1)
                Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
                attribute2.Name = StringDecryptor.DecryptString(493767911)
                attribute2.FixedValue = StringDecryptor.DecryptString(493833451)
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

            Private tableGenre As GenreDataTable

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableGenre = CType(Me.Table,GenreDataTable)
            End Sub

            Public Function GetValue1() As String
                Try 
                    Return CStr(Me(Me.tableGenre.Value1Column()))
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringDecryptor.DecryptString(493859449), e)
                End Try
            End Function

            Public Sub SetValue1(ByVal value As String)
                Me(Me.tableGenre.Value1Column()) = value
            End Sub

            Public Function GetValue2() As String
                Try 
                    Return CStr(Me(Me.tableGenre.Value2Column()))
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringDecryptor.DecryptString(493859753), e)
                End Try
            End Function

            Public Sub SetValue2(ByVal value As String)
                Me(Me.tableGenre.Value2Column()) = value
            End Sub

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsValue1Null() As Boolean
                Return Me.IsNull(Me.tableGenre.Value1Column())
            End Function

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetValue1Null()
                Me(Me.tableGenre.Value1Column()) = Global.System.Convert.DBNull
            End Sub

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsValue2Null() As Boolean
                Return Me.IsNull(Me.tableGenre.Value2Column())
            End Function

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetValue2Null()
                Me(Me.tableGenre.Value2Column()) = Global.System.Convert.DBNull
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

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub New(ByVal row As AlbumRow, ByVal action As Global.System.Data.DataRowAction)
                MyBase.New
                Me.eventRow = row
                Me.eventAction = action
            End Sub

            Public Function Row() As AlbumRow
                Return Me.eventRow
            End Function

            Public Function Action() As Global.System.Data.DataRowAction
                Return Me.eventAction
            End Function
        End Class

        '''<summary>
        '''Represents the strongly named DataTable class.
        '''</summary>
        <Global.System.Serializable(),  _
         Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
         Global.System.Reflection.DefaultMember("Item")>  _
        Partial Public NotInheritable Class GenreDataTable
            Inherits Global.System.Data.DataTable
            Implements Global.System.Collections.IEnumerable

            Private columnValue1 As Global.System.Data.DataColumn

            Private columnValue2 As Global.System.Data.DataColumn

            Private genreRowChangingHandler As GenreRowChangeEventHandler

            Private genreRowChangedHandler As GenreRowChangeEventHandler

            Private genreRowDeletingHandler As GenreRowChangeEventHandler

            Private genreRowDeletedHandler As GenreRowChangeEventHandler

            Public Function Value1Column() As Global.System.Data.DataColumn
                Return Me.columnValue1
            End Function

            Public Function Value2Column() As Global.System.Data.DataColumn
                Return Me.columnValue2
            End Function

            Public Function GenreCount() As Integer
                Return Me.Rows.Count
            End Function

            Public Function GetGenreRow(ByVal index As Integer) As GenreRow
                Return CType(Me.Rows(index),GenreRow)
            End Function

            <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
            Public Sub AddGenreRowChanging(ByVal handler As GenreRowChangeEventHandler)
                Me.genreRowChangingHandler = CType(Global.System.Delegate.Combine(Me.genreRowChangingHandler, handler),GenreRowChangeEventHandler)
            End Sub

            <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
            Public Sub RemoveGenreRowChanging(ByVal handler As GenreRowChangeEventHandler)
                Me.genreRowChangingHandler = CType(Global.System.Delegate.Remove(Me.genreRowChangingHandler, handler),GenreRowChangeEventHandler)
            End Sub

            <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
            Public Sub AddGenreRowChanged(ByVal handler As GenreRowChangeEventHandler)
                Me.genreRowChangedHandler = CType(Global.System.Delegate.Combine(Me.genreRowChangedHandler, handler),GenreRowChangeEventHandler)
            End Sub

            <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
            Public Sub RemoveGenreRowChanged(ByVal handler As GenreRowChangeEventHandler)
                Me.genreRowChangedHandler = CType(Global.System.Delegate.Remove(Me.genreRowChangedHandler, handler),GenreRowChangeEventHandler)
            End Sub

            <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
            Public Sub AddGenreRowDeleting(ByVal handler As GenreRowChangeEventHandler)
                Me.genreRowDeletingHandler = CType(Global.System.Delegate.Combine(Me.genreRowDeletingHandler, handler),GenreRowChangeEventHandler)
            End Sub

            <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
            Public Sub RemoveGenreRowDeleting(ByVal handler As GenreRowChangeEventHandler)
                Me.genreRowDeletingHandler = CType(Global.System.Delegate.Remove(Me.genreRowDeletingHandler, handler),GenreRowChangeEventHandler)
            End Sub

            <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
            Public Sub AddGenreRowDeleted(ByVal handler As GenreRowChangeEventHandler)
                Me.genreRowDeletedHandler = CType(Global.System.Delegate.Combine(Me.genreRowDeletedHandler, handler),GenreRowChangeEventHandler)
            End Sub

            <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
            Public Sub RemoveGenreRowDeleted(ByVal handler As GenreRowChangeEventHandler)
                Me.genreRowDeletedHandler = CType(Global.System.Delegate.Remove(Me.genreRowDeletedHandler, handler),GenreRowChangeEventHandler)
            End Sub

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Overloads Sub AddGenreRow(ByVal row As GenreRow)
                Me.Rows.Add(row)
            End Sub

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Overloads Function AddGenreRow(ByVal value1 As String, ByVal value2 As String) As GenreRow
                Dim rowGenreRow As GenreRow = CType(Me.NewRow,GenreRow)
                Dim columnValuesArray() As Object = New Object() {value1, value2}
                rowGenreRow.ItemArray = columnValuesArray
                Me.Rows.Add(rowGenreRow)
                Return rowGenreRow
            End Function

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
                Return Me.Rows.GetEnumerator
            End Function

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Overrides Function Clone() As Global.System.Data.DataTable
                Dim cln As GenreDataTable = CType(MyBase.Clone,GenreDataTable)
                cln.BindGenreColumns
                Return cln
            End Function

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New GenreDataTable()
            End Function

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Friend Sub BindGenreColumns()
                Me.columnValue1 = MyBase.Columns(StringDecryptor.DecryptString(493854334))
                Me.columnValue2 = MyBase.Columns(StringDecryptor.DecryptString(493858489))
            End Sub

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Private Sub InitClass()
                Me.columnValue1 = New Global.System.Data.DataColumn(StringDecryptor.DecryptString(493854334), GetType(String), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnValue1)
                Me.columnValue2 = New Global.System.Data.DataColumn(StringDecryptor.DecryptString(493858489), GetType(String), Nothing, Global.System.Data.MappingType.Element)
                Me.columnValue2.ExtendedProperties.Add(StringDecryptor.DecryptString(493856070), StringDecryptor.DecryptString(493858472))
                Me.columnValue2.ExtendedProperties.Add(StringDecryptor.DecryptString(493857409), StringDecryptor.DecryptString(493858489))
                MyBase.Columns.Add(Me.columnValue2)
            End Sub

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function NewGenreRow() As GenreRow
                Return CType(Me.NewRow,GenreRow)
            End Function

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New GenreRow(builder)
            End Function

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Function [GetRowType]() As Global.System.Type
                Return GetType(GenreRow)
            End Function

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
                MyBase.OnRowChanged(e)
                If (Not (Me.genreRowChangedHandler) Is Nothing) Then
                    Dim handler As GenreRowChangeEventHandler = Me.genreRowChangedHandler
                    If (Not (handler) Is Nothing) Then
                        handler.Invoke(Me, New GenreRowChangeEvent(CType(e.Row,GenreRow), e.Action))
                    End If
                End If
            End Sub

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
                MyBase.OnRowChanging(e)
                If (Not (Me.genreRowChangingHandler) Is Nothing) Then
                    Dim handler As GenreRowChangeEventHandler = Me.genreRowChangingHandler
                    If (Not (handler) Is Nothing) Then
                        handler.Invoke(Me, New GenreRowChangeEvent(CType(e.Row,GenreRow), e.Action))
                    End If
                End If
            End Sub

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
                MyBase.OnRowDeleted(e)
                If (Not (Me.genreRowDeletedHandler) Is Nothing) Then
                    Dim handler As GenreRowChangeEventHandler = Me.genreRowDeletedHandler
                    If (Not (handler) Is Nothing) Then
                        handler.Invoke(Me, New GenreRowChangeEvent(CType(e.Row,GenreRow), e.Action))
                    End If
                End If
            End Sub

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
                MyBase.OnRowDeleting(e)
                If (Not (Me.genreRowDeletingHandler) Is Nothing) Then
                    Dim handler As GenreRowChangeEventHandler = Me.genreRowDeletingHandler
                    If (Not (handler) Is Nothing) Then
                        handler.Invoke(Me, New GenreRowChangeEvent(CType(e.Row,GenreRow), e.Action))
                    End If
                End If
            End Sub

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub RemoveGenreRow(ByVal row As GenreRow)
                Me.Rows.Remove(row)
            End Sub

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Shared Function GetGenreSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
                Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
                Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
                Dim ds As dsAlbumResults = New dsAlbumResults()
                Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
                any1.Namespace = StringDecryptor.DecryptString(493767838)
                any1.MinOccurs = New Decimal(0)
                any1.MaxOccurs = Decimal.MaxValue
                any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
                sequence.Items.Add(any1)
                Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
                any2.Namespace = StringDecryptor.DecryptString(493767847)
                any2.MinOccurs = New Decimal(1)
                any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
                sequence.Items.Add(any2)
                Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
                attribute1.Name = StringDecryptor.DecryptString(493767927)
                attribute1.FixedValue = ds.Namespace
                type.Attributes.Add(attribute1)
                Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
                attribute2.Name = StringDecryptor.DecryptString(493767911)
                attribute2.FixedValue = StringDecryptor.DecryptString(493834703)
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
        '''Represents the strongly named DataTable class.
        '''</summary>
        <Global.System.Serializable(),  _
         Global.System.Reflection.DefaultMember("Item"),  _
         Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Partial Public NotInheritable Class AlbumDataTable
            Inherits Global.System.Data.DataTable
            Implements Global.System.Collections.IEnumerable

            Private columnValue1 As Global.System.Data.DataColumn

            Private columnValue2 As Global.System.Data.DataColumn

            Private columnValue3 As Global.System.Data.DataColumn

            Private columnValue4 As Global.System.Data.DataColumn

            Private columnValue5 As Global.System.Data.DataColumn

            Private columnValue6 As Global.System.Data.DataColumn

            Private columnValue7 As Global.System.Data.DataColumn

            Private columnValue8 As Global.System.Data.DataColumn

            Private columnValue9 As Global.System.Data.DataColumn

            Private columnValue10 As Global.System.Data.DataColumn

            Private columnValue11 As Global.System.Data.DataColumn

            Private columnValue12 As Global.System.Data.DataColumn

            Private albumRowChangingHandler As AlbumRowChangeEventHandler

            Private albumRowChangedHandler As AlbumRowChangeEventHandler

            Private albumRowDeletingHandler As AlbumRowChangeEventHandler

            Private albumRowDeletedHandler As AlbumRowChangeEventHandler

            Public Function Value1Column() As Global.System.Data.DataColumn
                Return Me.columnValue1
            End Function

            Public Function Value2Column() As Global.System.Data.DataColumn
                Return Me.columnValue2
            End Function

            Public Function Value3Column() As Global.System.Data.DataColumn
                Return Me.columnValue3
            End Function

            Public Function Value4Column() As Global.System.Data.DataColumn
                Return Me.columnValue4
            End Function

            Public Function Value5Column() As Global.System.Data.DataColumn
                Return Me.columnValue5
            End Function

            Public Function Value6Column() As Global.System.Data.DataColumn
                Return Me.columnValue6
            End Function

            Public Function Value7Column() As Global.System.Data.DataColumn
                Return Me.columnValue7
            End Function

            Public Function Value8Column() As Global.System.Data.DataColumn
                Return Me.columnValue8
            End Function

            Public Function Value9Column() As Global.System.Data.DataColumn
                Return Me.columnValue9
            End Function

            Public Function Value10Column() As Global.System.Data.DataColumn
                Return Me.columnValue10
            End Function

            Public Function Value11Column() As Global.System.Data.DataColumn
                Return Me.columnValue11
            End Function

            Public Function Value12Column() As Global.System.Data.DataColumn
                Return Me.columnValue12
            End Function

            Public Function AlbumCount() As Integer
                Return Me.Rows.Count
            End Function

            Public Function GetAlbumRow(ByVal index As Integer) As AlbumRow
                Return CType(Me.Rows(index),AlbumRow)
            End Function

            <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
            Public Sub AddAlbumRowChanging(ByVal handler As AlbumRowChangeEventHandler)
                Me.albumRowChangingHandler = CType(Global.System.Delegate.Combine(Me.albumRowChangingHandler, handler),AlbumRowChangeEventHandler)
            End Sub

            <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
            Public Sub RemoveAlbumRowChanging(ByVal handler As AlbumRowChangeEventHandler)
                Me.albumRowChangingHandler = CType(Global.System.Delegate.Remove(Me.albumRowChangingHandler, handler),AlbumRowChangeEventHandler)
            End Sub

            <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
            Public Sub AddAlbumRowChanged(ByVal handler As AlbumRowChangeEventHandler)
                Me.albumRowChangedHandler = CType(Global.System.Delegate.Combine(Me.albumRowChangedHandler, handler),AlbumRowChangeEventHandler)
            End Sub

            <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
            Public Sub RemoveAlbumRowChanged(ByVal handler As AlbumRowChangeEventHandler)
                Me.albumRowChangedHandler = CType(Global.System.Delegate.Remove(Me.albumRowChangedHandler, handler),AlbumRowChangeEventHandler)
            End Sub

            <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
            Public Sub AddAlbumRowDeleting(ByVal handler As AlbumRowChangeEventHandler)
                Me.albumRowDeletingHandler = CType(Global.System.Delegate.Combine(Me.albumRowDeletingHandler, handler),AlbumRowChangeEventHandler)
            End Sub

            <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
            Public Sub RemoveAlbumRowDeleting(ByVal handler As AlbumRowChangeEventHandler)
                Me.albumRowDeletingHandler = CType(Global.System.Delegate.Remove(Me.albumRowDeletingHandler, handler),AlbumRowChangeEventHandler)
            End Sub

            <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
            Public Sub AddAlbumRowDeleted(ByVal handler As AlbumRowChangeEventHandler)
                Me.albumRowDeletedHandler = CType(Global.System.Delegate.Combine(Me.albumRowDeletedHandler, handler),AlbumRowChangeEventHandler)
            End Sub

            <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
            Public Sub RemoveAlbumRowDeleted(ByVal handler As AlbumRowChangeEventHandler)
                Me.albumRowDeletedHandler = CType(Global.System.Delegate.Remove(Me.albumRowDeletedHandler, handler),AlbumRowChangeEventHandler)
            End Sub

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Overloads Sub AddAlbumRow(ByVal row As AlbumRow)
                Me.Rows.Add(row)
            End Sub

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Overloads Function AddAlbumRow( _
                        ByVal value1 As Boolean,  _
                        ByVal value2 As String,  _
                        ByVal value3 As String,  _
                        ByVal value4 As String,  _
                        ByVal value5 As String,  _
                        ByVal value6 As String,  _
                        ByVal value7 As String,  _
                        ByVal value8 As String,  _
                        ByVal value9 As String,  _
                        ByVal value10 As String,  _
                        ByVal value11 As String,  _
                        ByVal value12 As String) As AlbumRow
                Dim rowAlbumRow As AlbumRow = CType(Me.NewRow,AlbumRow)
                Dim columnValuesArray() As Object = New Object() {value1, value2, value3, value4, value5, value6, value7, value8, value9, value10, value11, value12}
                rowAlbumRow.ItemArray = columnValuesArray
                Me.Rows.Add(rowAlbumRow)
                Return rowAlbumRow
            End Function

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
                Return Me.Rows.GetEnumerator
            End Function

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Overrides Function Clone() As Global.System.Data.DataTable
                Dim cln As AlbumDataTable = CType(MyBase.Clone,AlbumDataTable)
                cln.BindAlbumColumns
                Return cln
            End Function

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New AlbumDataTable()
            End Function

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Friend Sub BindAlbumColumns()
                Me.columnValue1 = MyBase.Columns(StringDecryptor.DecryptString(493833701))
                Me.columnValue2 = MyBase.Columns(StringDecryptor.DecryptString(493833493))
                Me.columnValue3 = MyBase.Columns(StringDecryptor.DecryptString(493831999))
                Me.columnValue4 = MyBase.Columns(StringDecryptor.DecryptString(493833478))
                Me.columnValue5 = MyBase.Columns(StringDecryptor.DecryptString(493833524))
                Me.columnValue6 = MyBase.Columns(StringDecryptor.DecryptString(493833519))
                Me.columnValue7 = MyBase.Columns(StringDecryptor.DecryptString(493833566))
                Me.columnValue8 = MyBase.Columns(StringDecryptor.DecryptString(493833585))
                Me.columnValue9 = MyBase.Columns(StringDecryptor.DecryptString(493833572))
                Me.columnValue10 = MyBase.Columns(StringDecryptor.DecryptString(493834907))
                Me.columnValue11 = MyBase.Columns(StringDecryptor.DecryptString(493834892))
                Me.columnValue12 = MyBase.Columns(StringDecryptor.DecryptString(493854334))
            End Sub

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Private Sub InitClass()
                Me.columnValue1 = New Global.System.Data.DataColumn(StringDecryptor.DecryptString(493833701), GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnValue1)
                Me.columnValue2 = New Global.System.Data.DataColumn(StringDecryptor.DecryptString(493833493), GetType(String), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnValue2)
                Me.columnValue3 = New Global.System.Data.DataColumn(StringDecryptor.DecryptString(493831999), GetType(String), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnValue3)
                Me.columnValue4 = New Global.System.Data.DataColumn(StringDecryptor.DecryptString(493833478), GetType(String), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnValue4)
                Me.columnValue5 = New Global.System.Data.DataColumn(StringDecryptor.DecryptString(493833524), GetType(String), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnValue5)
                Me.columnValue6 = New Global.System.Data.DataColumn(StringDecryptor.DecryptString(493833519), GetType(String), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnValue6)
                Me.columnValue7 = New Global.System.Data.DataColumn(StringDecryptor.DecryptString(493833566), GetType(String), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnValue7)
                Me.columnValue8 = New Global.System.Data.DataColumn(StringDecryptor.DecryptString(493833585), GetType(String), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnValue8)
                Me.columnValue9 = New Global.System.Data.DataColumn(StringDecryptor.DecryptString(493833572), GetType(String), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnValue9)
                Me.columnValue10 = New Global.System.Data.DataColumn(StringDecryptor.DecryptString(493834907), GetType(String), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnValue10)
                Me.columnValue11 = New Global.System.Data.DataColumn(StringDecryptor.DecryptString(493834892), GetType(String), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnValue11)
                Me.columnValue12 = New Global.System.Data.DataColumn(StringDecryptor.DecryptString(493854334), GetType(String), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnValue12)
                Me.ExtendedProperties.Add(StringDecryptor.DecryptString(493858357), StringDecryptor.DecryptString(493858384))
                Me.ExtendedProperties.Add(StringDecryptor.DecryptString(493858368), StringDecryptor.DecryptString(493858403))
                Me.ExtendedProperties.Add(StringDecryptor.DecryptString(493858712), StringDecryptor.DecryptString(493858751))
                Me.ExtendedProperties.Add(StringDecryptor.DecryptString(493858781), StringDecryptor.DecryptString(493834915))
                Me.ExtendedProperties.Add(StringDecryptor.DecryptString(493858814), StringDecryptor.DecryptString(493833722))
                Me.ExtendedProperties.Add(StringDecryptor.DecryptString(493833402), StringDecryptor.DecryptString(493858584))
                Me.ExtendedProperties.Add(StringDecryptor.DecryptString(493833417), StringDecryptor.DecryptString(493858314))
            End Sub

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function NewAlbumRow() As AlbumRow
                Return CType(Me.NewRow,AlbumRow)
            End Function

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New AlbumRow(builder)
            End Function

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Function [GetRowType]() As Global.System.Type
                Return GetType(AlbumRow)
            End Function

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
                MyBase.OnRowChanged(e)
                If (Not (Me.albumRowChangedHandler) Is Nothing) Then
                    Dim handler As AlbumRowChangeEventHandler = Me.albumRowChangedHandler
                    If (Not (handler) Is Nothing) Then
                        handler.Invoke(Me, New AlbumRowChangeEvent(CType(e.Row,AlbumRow), e.Action))
                    End If
                End If
            End Sub

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
                MyBase.OnRowChanging(e)
                If (Not (Me.albumRowChangingHandler) Is Nothing) Then
                    Dim handler As AlbumRowChangeEventHandler = Me.albumRowChangingHandler
                    If (Not (handler) Is Nothing) Then
                        handler.Invoke(Me, New AlbumRowChangeEvent(CType(e.Row,AlbumRow), e.Action))
                    End If
                End If
            End Sub

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
                MyBase.OnRowDeleted(e)
                If (Not (Me.albumRowDeletedHandler) Is Nothing) Then
                    Dim handler As AlbumRowChangeEventHandler = Me.albumRowDeletedHandler
                    If (Not (handler) Is Nothing) Then
                        handler.Invoke(Me, New AlbumRowChangeEvent(CType(e.Row,AlbumRow), e.Action))
                    End If
                End If
            End Sub

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
                MyBase.OnRowDeleting(e)
                If (Not (Me.albumRowDeletingHandler) Is Nothing) Then
                    Dim handler As AlbumRowChangeEventHandler = Me.albumRowDeletingHandler
                    If (Not (handler) Is Nothing) Then
                        handler.Invoke(Me, New AlbumRowChangeEvent(CType(e.Row,AlbumRow), e.Action))
                    End If
                End If
            End Sub

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub RemoveAlbumRow(ByVal row As AlbumRow)
                Me.Rows.Remove(row)
            End Sub

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Shared Function GetAlbumSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
                Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
                Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
                Dim ds As dsAlbumResults = New dsAlbumResults()
                Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
                any1.Namespace = StringDecryptor.DecryptString(493767838)
                any1.MinOccurs = New Decimal(0)
                any1.MaxOccurs = Decimal.MaxValue
                any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
                sequence.Items.Add(any1)
                Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
                any2.Namespace = StringDecryptor.DecryptString(493767847)
                any2.MinOccurs = New Decimal(1)
                any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
                sequence.Items.Add(any2)
                Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
                attribute1.Name = StringDecryptor.DecryptString(493767927)
                attribute1.FixedValue = ds.Namespace
                type.Attributes.Add(attribute1)
                Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
                attribute2.Name = StringDecryptor.DecryptString(493767911)
                attribute2.FixedValue = StringDecryptor.DecryptString(493834915)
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

            Private tableArtist As ArtistDataTable

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableArtist = CType(Me.Table,ArtistDataTable)
            End Sub

            Public Function GetValue1() As String
                Try 
                    Return CStr(Me(Me.tableArtist.Value1Column()))
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringDecryptor.DecryptString(493833219), e)
                End Try
            End Function

            Public Sub SetValue1(ByVal value As String)
                Me(Me.tableArtist.Value1Column()) = value
            End Sub

            Public Function GetValue2() As String
                Try 
                    Return CStr(Me(Me.tableArtist.Value2Column()))
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringDecryptor.DecryptString(493833285), e)
                End Try
            End Function

            Public Sub SetValue2(ByVal value As String)
                Me(Me.tableArtist.Value2Column()) = value
            End Sub

            Public Function GetValue3() As String
                Try 
                    Return CStr(Me(Me.tableArtist.Value3Column()))
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringDecryptor.DecryptString(493833648), e)
                End Try
            End Function

            Public Sub SetValue3(ByVal value As String)
                Me(Me.tableArtist.Value3Column()) = value
            End Sub

            Public Function GetValue4() As String
                Try 
                    Return CStr(Me(Me.tableArtist.Value4Column()))
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringDecryptor.DecryptString(493858496), e)
                End Try
            End Function

            Public Sub SetValue4(ByVal value As String)
                Me(Me.tableArtist.Value4Column()) = value
            End Sub

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsValue1Null() As Boolean
                Return Me.IsNull(Me.tableArtist.Value1Column())
            End Function

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetValue1Null()
                Me(Me.tableArtist.Value1Column()) = Global.System.Convert.DBNull
            End Sub

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsValue2Null() As Boolean
                Return Me.IsNull(Me.tableArtist.Value2Column())
            End Function

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetValue2Null()
                Me(Me.tableArtist.Value2Column()) = Global.System.Convert.DBNull
            End Sub

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsValue3Null() As Boolean
                Return Me.IsNull(Me.tableArtist.Value3Column())
            End Function

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetValue3Null()
                Me(Me.tableArtist.Value3Column()) = Global.System.Convert.DBNull
            End Sub

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsValue4Null() As Boolean
                Return Me.IsNull(Me.tableArtist.Value4Column())
            End Function

            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetValue4Null()
                Me(Me.tableArtist.Value4Column()) = Global.System.Convert.DBNull
            End Sub
        End Class

        Public Delegate Sub GenreRowChangeEventHandler(ByVal sender As Object, ByVal e As GenreRowChangeEvent)

        Public Delegate Sub ArtistRowChangeEventHandler(ByVal sender As Object, ByVal e As ArtistRowChangeEvent)

        Public Delegate Sub AlbumRowChangeEventHandler(ByVal sender As Object, ByVal e As AlbumRowChangeEvent)
    End Class
End Namespace
