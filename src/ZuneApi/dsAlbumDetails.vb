' Holds album, detail and track data in memory as a DataSet of three tables whose columns are all
' strings (29, 2 and 10 columns), with a typed row class, an event-argument class and a delegate
' for each table. Columns are created, and tables and columns are looked up, by names obtained
' from StringDecryptor.DecryptString keys, and each key is reused wherever that object is created
' and later found again. The dataset caches its tables in fields and each table caches its
' columns, so RefreshTableBindings or BindColumns must run again whenever deserialization, Clone
' or removal replaces them. Rows read and write through those cached columns, and the shared
' schema-provider methods place the dataset schema into an XmlSchemaSet.
Option Strict Off
Option Explicit On

Imports Mp3TagExpress
Namespace Global.ZuneApi
    
    ''' <summary>
    ''' Serializable works together with the protected serialization constructor below.
    ''' XmlSchemaProviderAttribute makes XmlSerializer call the shared GetTypedDataSetSchema for
    ''' this type's schema instead of reflecting over its members, and XmlRootAttribute fixes the
    ''' root element name XmlSerializer uses. NotInheritable means the overrides in this class are
    ''' the final behaviour.
    ''' </summary>
    <Serializable(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     System.ComponentModel.ToolboxItem(true),  _
     System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
     System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
     System.Xml.Serialization.XmlRootAttribute("dsAlbumDetails")>  _
    Friend NotInheritable Class dsAlbumDetails
        Inherits System.Data.DataSet
        
        ''' <summary>
        ''' Cached reference to the album table inside Tables, so callers and rows avoid a lookup by
        ''' name. InitClass fills it and BindTables re-reads it. It is Nothing when Tables holds no
        ''' table under the album key, for example after that table was removed or when a
        ''' deserialized stream did not contain it.
        ''' </summary>
        Private tableAlbum As AlbumTable
        
        ''' <summary>
        ''' Cached detail table, kept in step with Tables by the same rules as tableAlbum.
        ''' </summary>
        Private tableDetail As DetailTable
        
        ''' <summary>
        ''' Cached track table. BindTables re-reads it after every rebuild of Tables; without that
        ''' it would keep pointing at a table that is no longer in this dataset.
        ''' </summary>
        Private tableTrack As TrackTable
        
        ''' <summary>
        ''' Backing store for the SchemaSerializationMode override. It starts at IncludeSchema, so
        ''' unless a caller changes it the schema is serialized together with the data. The
        ''' deserializing constructor and ReadXmlSerializable check for that mode to decide whether
        ''' to rebuild typed tables from a temporary copy.
        ''' </summary>
        Private _schemaSerializationMode As System.Data.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.BeginInit
            Me.InitClass
            ' One delegate instance serves both collections, so removing a table and removing a
            ' relation both lead to the same rebinding.
            Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
            Me.EndInit
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context, false)
            ' In binary payloads the tables have already been restored by the base constructor, so
            ' only the cached table fields are pointed at them. The False argument means
            ' BindColumns is not run on those tables here.
            If (Me.IsBinarySerialized(info, context) = true) Then
                Me.BindTables(false)
                Dim schemaChangedHandler1 As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
                AddHandler Me.GetTables().CollectionChanged, schemaChangedHandler1
                AddHandler Me.GetRelations().CollectionChanged, schemaChangedHandler1
                ' Return ends the binary path early, so the stored schema string below is never
                ' read for binary payloads.
                Return
            End If
            ' The schema text is stored in the SerializationInfo under a name from a
            ' StringDecryptor.DecryptString key. GetValue throws SerializationException if no
            ' entry with that name exists.
            Dim strSchema As String = CType(info.GetValue(StringDecryptor.DecryptString(493769008), GetType(String)),String)
            ' IncludeSchema payloads are rebuilt through a temporary untyped DataSet so that each
            ' table can be wrapped in its typed class. Any other mode reads the schema straight
            ' into this instance.
            If (Me.DetermineSchemaSerializationMode(info, context) = System.Data.SchemaSerializationMode.IncludeSchema) Then
                Dim ds As System.Data.DataSet = New System.Data.DataSet()
                ' ReadXmlSchema only creates tables and columns from the schema text; no rows
                ' exist in the temporary dataset at this point.
                ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
                ' A table is wrapped only if the stored schema defines it under the same key that
                ' BindTables later uses. A missing table is skipped without error, and its cached
                ' field then ends up Nothing. The typed constructor taking a DataTable receives
                ' the untyped table from the temporary dataset.
                If (Not (ds.Tables(StringDecryptor.DecryptString(493852970))) Is Nothing) Then
                    MyBase.Tables.Add(New AlbumTable(ds.Tables(StringDecryptor.DecryptString(493852970))))
                End If
                If (Not (ds.Tables(StringDecryptor.DecryptString(493856013))) Is Nothing) Then
                    MyBase.Tables.Add(New DetailTable(ds.Tables(StringDecryptor.DecryptString(493856013))))
                End If
                If (Not (ds.Tables(StringDecryptor.DecryptString(493853054))) Is Nothing) Then
                    MyBase.Tables.Add(New TrackTable(ds.Tables(StringDecryptor.DecryptString(493853054))))
                End If
                ' Dataset-level settings are copied explicitly. The Merge below brings in tables,
                ' columns and rows, not the temporary dataset's own name, prefix, namespace,
                ' locale, case rule or constraint switch.
                Me.DataSetName = ds.DataSetName
                Me.Prefix = ds.Prefix
                Me.Namespace = ds.Namespace
                Me.Locale = ds.Locale
                Me.CaseSensitive = ds.CaseSensitive
                Me.EnforceConstraints = ds.EnforceConstraints
                ' With preserveChanges False and MissingSchemaAction.Add, anything in the
                ' temporary dataset that this instance lacks, such as a column the typed tables do
                ' not define, is added rather than dropped.
                Me.Merge(ds, false, System.Data.MissingSchemaAction.Add)
                ' The typed tables were added through MyBase.Tables without touching the cached
                ' fields. This call binds the fields and each table's columns; without it
                ' tableAlbum and the others would stay Nothing.
                Me.RefreshTableBindings
            Else
                ' For payloads whose mode is not IncludeSchema, the schema text is read directly
                ' into this dataset instead of through a temporary copy.
                Me.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            End If
            ' Loads the rows from the SerializationInfo. It must follow the schema steps above,
            ' because rows can only be placed into tables and columns that already exist.
            Me.GetSerializationData(info, context)
            ' Handlers are attached last, after all tables exist, the same as in the parameterless
            ' constructor, so that later removals keep the cached fields current.
            Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
            AddHandler Me.GetRelations().CollectionChanged, schemaChangedHandler
        End Sub
        
        ''' <summary>
        ''' Returns the cached album table rather than looking it up again. After a removal, or
        ''' after a deserialization that lacked this table, the result is Nothing, so callers must
        ''' check it before use.
        ''' </summary>
        Public Function GetAlbumTable() As AlbumTable
            Return Me.tableAlbum
        End Function
        
        ''' <summary>
        ''' Returns the cached detail table; it is Nothing in the same cases as GetAlbumTable.
        ''' </summary>
        Public Function GetDetailTable() As DetailTable
            Return Me.tableDetail
        End Function
        
        ''' <summary>
        ''' Returns the cached track table, which BindTables refreshes whenever Tables is rebuilt or
        ''' a table is removed.
        ''' </summary>
        Public Function GetTrackTable() As TrackTable
            Return Me.tableTrack
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Visible),  _
         System.ComponentModel.BrowsableAttribute(true)>  _
        Public Overrides Property SchemaSerializationMode() As System.Data.SchemaSerializationMode
            Get
                Return Me._schemaSerializationMode
            End Get
            Set
                Me._schemaSerializationMode = value
            End Set
        End Property
        
        ''' <summary>
        ''' Exposes the base Tables collection; the deserializing constructor attaches SchemaChanged
        ''' through it.
        ''' </summary>
        Public Function GetTables() As System.Data.DataTableCollection
            Return MyBase.Tables
        End Function
        
        ''' <summary>
        ''' Exposes the base Relations collection; the deserializing constructor attaches
        ''' SchemaChanged to it through this method.
        ''' </summary>
        Public Function GetRelations() As System.Data.DataRelationCollection
            Return MyBase.Relations
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub InitializeDerivedDataSet()
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As System.Data.DataSet
            Dim cln As dsAlbumDetails = CType(MyBase.Clone,dsAlbumDetails)
            cln.RefreshTableBindings
            cln.SchemaSerializationMode = Me.SchemaSerializationMode
            Return cln
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function ShouldSerializeTables() As Boolean
            Return false
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function ShouldSerializeRelations() As Boolean
            Return false
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub ReadXmlSerializable(ByVal reader As System.Xml.XmlReader)
            If (Me.DetermineSchemaSerializationMode(reader) = System.Data.SchemaSerializationMode.IncludeSchema) Then
                ' Reset must come before the typed tables are added again, because adding a table
                ' whose name already exists in Tables throws DuplicateNameException.
                Me.Reset
                Dim ds As System.Data.DataSet = New System.Data.DataSet()
                ' ReadXml on the temporary dataset reads both the inline schema and the rows, so
                ' the Merge below carries data as well as structure.
                ds.ReadXml(reader)
                If (Not (ds.Tables(StringDecryptor.DecryptString(493852970))) Is Nothing) Then
                    MyBase.Tables.Add(New AlbumTable(ds.Tables(StringDecryptor.DecryptString(493852970))))
                End If
                If (Not (ds.Tables(StringDecryptor.DecryptString(493856013))) Is Nothing) Then
                    MyBase.Tables.Add(New DetailTable(ds.Tables(StringDecryptor.DecryptString(493856013))))
                End If
                If (Not (ds.Tables(StringDecryptor.DecryptString(493853054))) Is Nothing) Then
                    MyBase.Tables.Add(New TrackTable(ds.Tables(StringDecryptor.DecryptString(493853054))))
                End If
                Me.DataSetName = ds.DataSetName
                Me.Prefix = ds.Prefix
                Me.Namespace = ds.Namespace
                Me.Locale = ds.Locale
                Me.CaseSensitive = ds.CaseSensitive
                Me.EnforceConstraints = ds.EnforceConstraints
                ' Merge moves the rows into the typed tables just added and adds any extra schema
                ' items those tables lack.
                Me.Merge(ds, false, System.Data.MissingSchemaAction.Add)
                ' The typed tables entered Tables without touching the cached fields, so they and
                ' their columns are rebound here.
                Me.RefreshTableBindings
            Else
                ' ReadXml into this dataset can add tables and columns, so RefreshTableBindings
                ' follows to bring the cached fields back in step with Tables.
                Me.ReadXml(reader)
                Me.RefreshTableBindings
            End If
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetSchemaSerializable() As System.Xml.Schema.XmlSchema
            Dim stream As System.IO.MemoryStream = New System.IO.MemoryStream()
            ' Passing Nothing as the encoding makes XmlTextWriter write UTF-8.
            Me.WriteXmlSchema(New System.Xml.XmlTextWriter(stream, Nothing))
            ' Rewinds the stream to the start; the writer left the position at the end, where a
            ' reader would find no content.
            stream.Position = 0
            ' Nothing as the validation handler means schema errors surface as exceptions from
            ' XmlSchema.Read.
            Return System.Xml.Schema.XmlSchema.Read(New System.Xml.XmlTextReader(stream), Nothing)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub RefreshTableBindings()
            Me.BindTables(true)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub BindTables(ByVal initTable As Boolean)
            ' Example: after Tables.Remove on the album table, this lookup returns Nothing,
            ' tableAlbum becomes Nothing, and BindColumns is skipped for it.
            Me.tableAlbum = CType(MyBase.Tables(StringDecryptor.DecryptString(493852970)),AlbumTable)
            If (initTable = true) Then
                If (Not (Me.tableAlbum) Is Nothing) Then
                    Me.tableAlbum.BindColumns
                End If
            End If
            Me.tableDetail = CType(MyBase.Tables(StringDecryptor.DecryptString(493856013)),DetailTable)
            If (initTable = true) Then
                If (Not (Me.tableDetail) Is Nothing) Then
                    Me.tableDetail.BindColumns
                End If
            End If
            Me.tableTrack = CType(MyBase.Tables(StringDecryptor.DecryptString(493853054)),TrackTable)
            If (initTable = true) Then
                If (Not (Me.tableTrack) Is Nothing) Then
                    Me.tableTrack.BindColumns
                End If
            End If
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            ' DataSetName and Namespace become the root element name and namespace of the XML this
            ' dataset writes. GetTypedDataSetSchema also reuses the namespace for its xs:any.
            Me.DataSetName = StringDecryptor.DecryptString(493857146)
            Me.Prefix = String.Empty
            Me.Namespace = StringDecryptor.DecryptString(493857133)
            ' With EnforceConstraints True, the base checks any constraints on the tables while
            ' rows change.
            Me.EnforceConstraints = true
            Me.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
            ' Tables are added in the order album, detail, track, which fixes their index in
            ' Tables. Each field is assigned before Add, so the cache matches Tables from the
            ' start.
            Me.tableAlbum = New AlbumTable()
            MyBase.Tables.Add(Me.tableAlbum)
            Me.tableDetail = New DetailTable()
            MyBase.Tables.Add(Me.tableDetail)
            Me.tableTrack = New TrackTable()
            MyBase.Tables.Add(Me.tableTrack)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function ShouldSerializeAlbumTable() As Boolean
            Return false
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function ShouldSerializeDetailTable() As Boolean
            Return false
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function ShouldSerializeTrackTable() As Boolean
            Return false
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub SchemaChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
            If (e.Action = System.ComponentModel.CollectionChangeAction.Remove) Then
                Me.RefreshTableBindings
            End If
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedDataSetSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
            Dim ds As dsAlbumDetails = New dsAlbumDetails()
            Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
            Dim any As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any.Namespace = ds.Namespace
            sequence.Items.Add(any)
            type.Particle = sequence
            ' Serializes the temporary instance's schema; this is the schema compared against
            ' below and possibly added.
            Dim dsSchema As System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' Only schemas already registered under the same target namespace are candidates. If
            ' there are none, the comparison is skipped and the schema is added at once.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As System.IO.MemoryStream = New System.IO.MemoryStream()
                Dim s2 As System.IO.MemoryStream = New System.IO.MemoryStream()
                Try 
                    Dim schema As System.Xml.Schema.XmlSchema = Nothing
                    ' The dataset schema's bytes are written once into s1, while s2 is reused for
                    ' every candidate.
                    dsSchema.Write(s1)
                    Dim schemas As System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,System.Xml.Schema.XmlSchema)
                        ' SetLength(0) empties s2 before each candidate, so bytes from a longer
                        ' earlier candidate cannot linger at its end.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' A candidate with a different byte length is skipped without comparing
                        ' contents; only candidates of equal length reach the byte loop.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' Reads byte pairs until s1 is exhausted or a pair differs. AndAlso
                            ' tests the end first, so nothing is read past it. Example: two
                            ' 120-byte schemas that differ at byte 40 stop with s1.Position at 41,
                            ' so the check below fails and the next candidate is tried.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' Reaching the end of s1 counts as a match. The schema is treated as
                            ' already in xs, and the type is returned without adding it again.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' Both streams are closed on every exit, including the early Return inside the
                    ' loop.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Reached when xs had no schema for this namespace or when no candidate passed the
            ' comparison; the dataset schema is added before the type is returned.
            xs.Add(dsSchema)
            Return type
        End Function
        
        ''' <summary>
        ''' Typed row of the detail table, holding two string values. Each read casts the value and
        ''' turns a DBNull failure into StrongTypingException, and each value also has a null test
        ''' and a null setter. DetailTable.NewRowFromBuilder creates the instances through the
        ''' Friend constructor, which takes a DataRowBuilder.
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public NotInheritable Class DetailRow
            Inherits System.Data.DataRow
            
            ''' <summary>
            ''' Owning table, cast once at construction so that the accessors reach the cached
            ''' columns without casting Table on every call.
            ''' </summary>
            Private tableDetail As DetailTable
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
                MyBase.New(rb)
                ' CType throws InvalidCastException if the row's table is not a DetailTable.
                ' DetailTable.NewRowFromBuilder is the path that passes a builder from a
                ' DetailTable.
                Me.tableDetail = CType(Me.Table,DetailTable)
            End Sub
            
            ''' <summary>
            ''' Reads the first detail value. A DBNull, for example after SetColumn01Null, cannot be
            ''' converted to String, so the resulting InvalidCastException is rewrapped as
            ''' StrongTypingException. Calling IsColumn01Null first avoids the exception.
            ''' </summary>
            Public Function GetColumn01() As String
                Try 
                    ' Indexes the row by the cached DataColumn. If BindColumns found no such
                    ' column, the field is Nothing and this lookup fails before any cast takes
                    ' place.
                    Return CType(Me(Me.tableDetail.GetColumn01Column()),String)
                Catch e As System.InvalidCastException
                    ' The message text comes from a StringDecryptor.DecryptString key, and the
                    ' original InvalidCastException is kept as the inner exception.
                    Throw New System.Data.StrongTypingException(StringDecryptor.DecryptString(493857496), e)
                End Try
            End Function
            
            ''' <summary>
            ''' Stores the value through the cached column. For a row already in the table, this
            ''' raises the table's changing and changed events, which reach handlers added with
            ''' AddRowChangingHandler and AddRowChangedHandler.
            ''' </summary>
            Public Sub SetColumn01(ByVal value As String)
                Me(Me.tableDetail.GetColumn01Column()) = value
            End Sub
            
            ''' <summary>
            ''' Second detail value, with the same rule as GetColumn01: DBNull becomes a
            ''' StrongTypingException.
            ''' </summary>
            Public Function GetColumn02() As String
                Try 
                    Return CType(Me(Me.tableDetail.GetColumn02Column()),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException(StringDecryptor.DecryptString(493857291), e)
                End Try
            End Function
            
            ''' <summary>
            ''' Writes the second value. On a row put into edit mode with BeginEdit, the change
            ''' stays pending until EndEdit or CancelEdit.
            ''' </summary>
            Public Sub SetColumn02(ByVal value As String)
                Me(Me.tableDetail.GetColumn02Column()) = value
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsColumn01Null() As Boolean
                Return Me.IsNull(Me.tableDetail.GetColumn01Column())
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetColumn01Null()
                Me(Me.tableDetail.GetColumn01Column()) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsColumn02Null() As Boolean
                Return Me.IsNull(Me.tableDetail.GetColumn02Column())
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetColumn02Null()
                Me(Me.tableDetail.GetColumn02Column()) = System.Convert.DBNull
            End Sub
        End Class
        
        ''' <summary>
        ''' Event data handed to DetailRowChangeEventHandler: the typed row and the DataRowAction
        ''' copied from the base event. Both are fixed at construction and exposed through the Row
        ''' and Action functions rather than through properties.
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public NotInheritable Class DetailRowChangeEventArgs
            Inherits System.EventArgs
            
            Private eventRow As DetailRow
            
            Private eventAction As System.Data.DataRowAction
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub New(ByVal row As DetailRow, ByVal action As System.Data.DataRowAction)
                MyBase.New
                Me.eventRow = row
                Me.eventAction = action
            End Sub
            
            Public Function Row() As DetailRow
                Return Me.eventRow
            End Function
            
            Public Function Action() As System.Data.DataRowAction
                Return Me.eventAction
            End Function
        End Class
        
        ''' <summary>
        ''' Event data for TrackRowChangeEventHandler, built by TrackTable's On… overrides from the
        ''' base event's row and action; the values cannot be changed after construction.
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public NotInheritable Class TrackRowChangeEventArgs
            Inherits System.EventArgs
            
            Private eventRow As TrackRow
            
            Private eventAction As System.Data.DataRowAction
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub New(ByVal row As TrackRow, ByVal action As System.Data.DataRowAction)
                MyBase.New
                Me.eventRow = row
                Me.eventAction = action
            End Sub
            
            Public Function Row() As TrackRow
                Return Me.eventRow
            End Function
            
            Public Function Action() As System.Data.DataRowAction
                Return Me.eventAction
            End Function
        End Class
        
        ''' <summary>
        ''' Event data for AlbumRowChangeEventHandler, built by AlbumTable's On… overrides; Row
        ''' returns the affected AlbumRow and Action returns the base DataRowAction.
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public NotInheritable Class AlbumRowChangeEventArgs
            Inherits System.EventArgs
            
            Private eventRow As AlbumRow
            
            Private eventAction As System.Data.DataRowAction
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub New(ByVal row As AlbumRow, ByVal action As System.Data.DataRowAction)
                MyBase.New
                Me.eventRow = row
                Me.eventAction = action
            End Sub
            
            Public Function Row() As AlbumRow
                Return Me.eventRow
            End Function
            
            Public Function Action() As System.Data.DataRowAction
                Return Me.eventAction
            End Function
        End Class
        
        ''' <summary>
        ''' Typed row of the album table, holding 29 string values. Every getter casts the value and
        ''' turns a DBNull failure into StrongTypingException. Every setter writes through the
        ''' table's cached column, and each column has a null test and a null setter.
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public NotInheritable Class AlbumRow
            Inherits System.Data.DataRow
            
            ''' <summary>
            ''' Owning album table, cast once so that all 29 accessors can reach its cached columns
            ''' directly.
            ''' </summary>
            Private tableAlbum As AlbumTable
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
                MyBase.New(rb)
                ' The cast succeeds because AlbumTable.NewRowFromBuilder passes a builder from an
                ' AlbumTable; a builder from any other table type would make it throw
                ' InvalidCastException.
                Me.tableAlbum = CType(Me.Table,AlbumTable)
            End Sub
            
            ''' <summary>
            ''' Value at Columns index 0 (column01), argument 1 of AddAlbumRow. A DBNull throws
            ''' StrongTypingException, so test IsColumn01Null first.
            ''' </summary>
            Public Function GetColumn01() As String
                Try 
                    Return CType(Me(Me.tableAlbum.GetColumn01Column()),String)
                Catch e As System.InvalidCastException
                    ' The InvalidCastException raised for DBNull is kept as the inner exception,
                    ' and the message is taken from a StringDecryptor.DecryptString key.
                    Throw New System.Data.StrongTypingException(StringDecryptor.DecryptString(493854007), e)
                End Try
            End Function
            
            ''' <summary>
            ''' Writes index 0 through the cached column. On a row already in the table, this raises
            ''' the changing and changed events, and the typed handlers receive Action Change.
            ''' </summary>
            Public Sub SetColumn01(ByVal value As String)
                Me(Me.tableAlbum.GetColumn01Column()) = value
            End Sub
            
            ''' <summary>
            ''' Value at index 1 (column02), argument 2 of AddAlbumRow; DBNull makes it throw
            ''' StrongTypingException.
            ''' </summary>
            Public Function GetColumn02() As String
                Try 
                    Return CType(Me(Me.tableAlbum.GetColumn02Column()),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException(StringDecryptor.DecryptString(493854073), e)
                End Try
            End Function
            
            Public Sub SetColumn02(ByVal value As String)
                Me(Me.tableAlbum.GetColumn02Column()) = value
            End Sub
            
            ''' <summary>
            ''' Value at index 2 (column03), argument 3 of AddAlbumRow; DBNull makes it throw.
            ''' </summary>
            Public Function GetColumn03() As String
                Try 
                    Return CType(Me(Me.tableAlbum.GetColumn03Column()),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException(StringDecryptor.DecryptString(493855393), e)
                End Try
            End Function
            
            Public Sub SetColumn03(ByVal value As String)
                Me(Me.tableAlbum.GetColumn03Column()) = value
            End Sub
            
            ''' <summary>
            ''' Value at index 3 (column04), argument 4 of AddAlbumRow; DBNull makes it throw.
            ''' </summary>
            Public Function GetColumn04() As String
                Try 
                    Return CType(Me(Me.tableAlbum.GetColumn04Column()),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException(StringDecryptor.DecryptString(493855462), e)
                End Try
            End Function
            
            Public Sub SetColumn04(ByVal value As String)
                Me(Me.tableAlbum.GetColumn04Column()) = value
            End Sub
            
            ''' <summary>
            ''' Value at index 4 (column05), argument 5 of AddAlbumRow; DBNull makes it throw.
            ''' </summary>
            Public Function GetColumn05() As String
                Try 
                    Return CType(Me(Me.tableAlbum.GetColumn05Column()),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException(StringDecryptor.DecryptString(493855268), e)
                End Try
            End Function
            
            Public Sub SetColumn05(ByVal value As String)
                Me(Me.tableAlbum.GetColumn05Column()) = value
            End Sub
            
            ''' <summary>
            ''' Value at index 5 (column06), argument 6 of AddAlbumRow; DBNull makes it throw.
            ''' </summary>
            Public Function GetColumn06() As String
                Try 
                    Return CType(Me(Me.tableAlbum.GetColumn06Column()),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException(StringDecryptor.DecryptString(493855342), e)
                End Try
            End Function
            
            Public Sub SetColumn06(ByVal value As String)
                Me(Me.tableAlbum.GetColumn06Column()) = value
            End Sub
            
            ''' <summary>
            ''' Value at index 6 (column07), argument 7 of AddAlbumRow; DBNull makes it throw.
            ''' </summary>
            Public Function GetColumn07() As String
                Try 
                    Return CType(Me(Me.tableAlbum.GetColumn07Column()),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException(StringDecryptor.DecryptString(493855661), e)
                End Try
            End Function
            
            Public Sub SetColumn07(ByVal value As String)
                Me(Me.tableAlbum.GetColumn07Column()) = value
            End Sub
            
            ''' <summary>
            ''' Value at index 7 (column08), argument 8 of AddAlbumRow; DBNull makes it throw.
            ''' </summary>
            Public Function GetColumn08() As String
                Try 
                    Return CType(Me(Me.tableAlbum.GetColumn08Column()),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException(StringDecryptor.DecryptString(493855508), e)
                End Try
            End Function
            
            Public Sub SetColumn08(ByVal value As String)
                Me(Me.tableAlbum.GetColumn08Column()) = value
            End Sub
            
            ''' <summary>
            ''' Value at index 8 (column09), argument 9 of AddAlbumRow; DBNull makes it throw.
            ''' </summary>
            Public Function GetColumn09() As String
                Try 
                    Return CType(Me(Me.tableAlbum.GetColumn09Column()),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException(StringDecryptor.DecryptString(493855552), e)
                End Try
            End Function
            
            Public Sub SetColumn09(ByVal value As String)
                Me(Me.tableAlbum.GetColumn09Column()) = value
            End Sub
            
            ''' <summary>
            ''' Value at index 9 (column10), argument 10 of AddAlbumRow; DBNull makes it throw.
            ''' </summary>
            Public Function GetColumn10() As String
                Try 
                    Return CType(Me(Me.tableAlbum.GetColumn10Column()),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException(StringDecryptor.DecryptString(493854860), e)
                End Try
            End Function
            
            Public Sub SetColumn10(ByVal value As String)
                Me(Me.tableAlbum.GetColumn10Column()) = value
            End Sub
            
            ''' <summary>
            ''' Value at index 10 (column11), argument 11 of AddAlbumRow; DBNull makes it throw.
            ''' </summary>
            Public Function GetColumn11() As String
                Try 
                    Return CType(Me(Me.tableAlbum.GetColumn11Column()),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException(StringDecryptor.DecryptString(493854966), e)
                End Try
            End Function
            
            Public Sub SetColumn11(ByVal value As String)
                Me(Me.tableAlbum.GetColumn11Column()) = value
            End Sub
            
            ''' <summary>
            ''' Value at index 11 (column12), argument 12 of AddAlbumRow; DBNull makes it throw.
            ''' </summary>
            Public Function GetColumn12() As String
                Try 
                    Return CType(Me(Me.tableAlbum.GetColumn12Column()),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException(StringDecryptor.DecryptString(493854782), e)
                End Try
            End Function
            
            Public Sub SetColumn12(ByVal value As String)
                Me(Me.tableAlbum.GetColumn12Column()) = value
            End Sub
            
            ''' <summary>
            ''' Value at index 12 (column13), argument 13 of AddAlbumRow; DBNull makes it throw.
            ''' </summary>
            Public Function GetColumn13() As String
                Try 
                    Return CType(Me(Me.tableAlbum.GetColumn13Column()),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException(StringDecryptor.DecryptString(493854845), e)
                End Try
            End Function
            
            Public Sub SetColumn13(ByVal value As String)
                Me(Me.tableAlbum.GetColumn13Column()) = value
            End Sub
            
            ''' <summary>
            ''' Value at index 13 (column14), argument 14 of AddAlbumRow; DBNull makes it throw.
            ''' </summary>
            Public Function GetColumn14() As String
                Try 
                    Return CType(Me(Me.tableAlbum.GetColumn14Column()),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException(StringDecryptor.DecryptString(493855142), e)
                End Try
            End Function
            
            Public Sub SetColumn14(ByVal value As String)
                Me(Me.tableAlbum.GetColumn14Column()) = value
            End Sub
            
            ''' <summary>
            ''' Value at index 14 (column15), argument 15 of AddAlbumRow; DBNull makes it throw.
            ''' </summary>
            Public Function GetColumn15() As String
                Try 
                    Return CType(Me(Me.tableAlbum.GetColumn15Column()),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException(StringDecryptor.DecryptString(493855209), e)
                End Try
            End Function
            
            Public Sub SetColumn15(ByVal value As String)
                Me(Me.tableAlbum.GetColumn15Column()) = value
            End Sub
            
            ''' <summary>
            ''' Value at index 15 (column16), argument 16 of AddAlbumRow; DBNull makes it throw.
            ''' </summary>
            Public Function GetColumn16() As String
                Try 
                    Return CType(Me(Me.tableAlbum.GetColumn16Column()),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException(StringDecryptor.DecryptString(493855016), e)
                End Try
            End Function
            
            Public Sub SetColumn16(ByVal value As String)
                Me(Me.tableAlbum.GetColumn16Column()) = value
            End Sub
            
            ''' <summary>
            ''' Value at index 16 (column17), argument 17 of AddAlbumRow; DBNull makes it throw.
            ''' </summary>
            Public Function GetColumn17() As String
                Try 
                    Return CType(Me(Me.tableAlbum.GetColumn17Column()),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException(StringDecryptor.DecryptString(493855087), e)
                End Try
            End Function
            
            Public Sub SetColumn17(ByVal value As String)
                Me(Me.tableAlbum.GetColumn17Column()) = value
            End Sub
            
            ''' <summary>
            ''' Value at index 17 (column18), argument 18 of AddAlbumRow; DBNull makes it throw.
            ''' </summary>
            Public Function GetColumn18() As String
                Try 
                    Return CType(Me(Me.tableAlbum.GetColumn18Column()),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException(StringDecryptor.DecryptString(493856429), e)
                End Try
            End Function
            
            Public Sub SetColumn18(ByVal value As String)
                Me(Me.tableAlbum.GetColumn18Column()) = value
            End Sub
            
            ''' <summary>
            ''' Value at index 18 (column19), argument 19 of AddAlbumRow; DBNull makes it throw.
            ''' </summary>
            Public Function GetColumn19() As String
                Try 
                    Return CType(Me(Me.tableAlbum.GetColumn19Column()),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException(StringDecryptor.DecryptString(493856272), e)
                End Try
            End Function
            
            Public Sub SetColumn19(ByVal value As String)
                Me(Me.tableAlbum.GetColumn19Column()) = value
            End Sub
            
            ''' <summary>
            ''' Value at index 19 (column20), argument 20 of AddAlbumRow; DBNull makes it throw.
            ''' </summary>
            Public Function GetColumn20() As String
                Try 
                    Return CType(Me(Me.tableAlbum.GetColumn20Column()),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException(StringDecryptor.DecryptString(493856336), e)
                End Try
            End Function
            
            Public Sub SetColumn20(ByVal value As String)
                Me(Me.tableAlbum.GetColumn20Column()) = value
            End Sub
            
            ''' <summary>
            ''' Value at index 20 (column21), argument 21 of AddAlbumRow; DBNull makes it throw.
            ''' </summary>
            Public Function GetColumn21() As String
                Try 
                    Return CType(Me(Me.tableAlbum.GetColumn21Column()),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException(StringDecryptor.DecryptString(493856656), e)
                End Try
            End Function
            
            Public Sub SetColumn21(ByVal value As String)
                Me(Me.tableAlbum.GetColumn21Column()) = value
            End Sub
            
            ''' <summary>
            ''' Value at index 21 (column22), argument 22 of AddAlbumRow; DBNull makes it throw.
            ''' </summary>
            Public Function GetColumn22() As String
                Try 
                    Return CType(Me(Me.tableAlbum.GetColumn22Column()),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException(StringDecryptor.DecryptString(493856726), e)
                End Try
            End Function
            
            Public Sub SetColumn22(ByVal value As String)
                Me(Me.tableAlbum.GetColumn22Column()) = value
            End Sub
            
            ''' <summary>
            ''' Value at index 22 (column23), argument 23 of AddAlbumRow; DBNull makes it throw.
            ''' </summary>
            Public Function GetColumn23() As String
                Try 
                    Return CType(Me(Me.tableAlbum.GetColumn23Column()),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException(StringDecryptor.DecryptString(493856540), e)
                End Try
            End Function
            
            Public Sub SetColumn23(ByVal value As String)
                Me(Me.tableAlbum.GetColumn23Column()) = value
            End Sub
            
            ''' <summary>
            ''' Value at index 23 (column24), argument 24 of AddAlbumRow; DBNull makes it throw.
            ''' </summary>
            Public Function GetColumn24() As String
                Try 
                    Return CType(Me(Me.tableAlbum.GetColumn24Column()),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException(StringDecryptor.DecryptString(493856589), e)
                End Try
            End Function
            
            Public Sub SetColumn24(ByVal value As String)
                Me(Me.tableAlbum.GetColumn24Column()) = value
            End Sub
            
            ''' <summary>
            ''' Value at index 24 (column25), argument 25 of AddAlbumRow; DBNull makes it throw.
            ''' </summary>
            Public Function GetColumn25() As String
                Try 
                    Return CType(Me(Me.tableAlbum.GetColumn25Column()),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException(StringDecryptor.DecryptString(493855925), e)
                End Try
            End Function
            
            Public Sub SetColumn25(ByVal value As String)
                Me(Me.tableAlbum.GetColumn25Column()) = value
            End Sub
            
            ''' <summary>
            ''' Value at index 25 (column26), argument 26 of AddAlbumRow; DBNull makes it throw.
            ''' </summary>
            Public Function GetColumn26() As String
                Try 
                    Return CType(Me(Me.tableAlbum.GetColumn26Column()),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException(StringDecryptor.DecryptString(493855975), e)
                End Try
            End Function
            
            Public Sub SetColumn26(ByVal value As String)
                Me(Me.tableAlbum.GetColumn26Column()) = value
            End Sub
            
            ''' <summary>
            ''' Value at index 26 (column27), argument 27 of AddAlbumRow; DBNull makes it throw.
            ''' </summary>
            Public Function GetColumn27() As String
                Try 
                    Return CType(Me(Me.tableAlbum.GetColumn27Column()),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException(StringDecryptor.DecryptString(493855827), e)
                End Try
            End Function
            
            Public Sub SetColumn27(ByVal value As String)
                Me(Me.tableAlbum.GetColumn27Column()) = value
            End Sub
            
            ''' <summary>
            ''' Value at index 27 (column28), argument 28 of AddAlbumRow; DBNull makes it throw.
            ''' </summary>
            Public Function GetColumn28() As String
                Try 
                    Return CType(Me(Me.tableAlbum.GetColumn28Column()),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException(StringDecryptor.DecryptString(493856158), e)
                End Try
            End Function
            
            Public Sub SetColumn28(ByVal value As String)
                Me(Me.tableAlbum.GetColumn28Column()) = value
            End Sub
            
            ''' <summary>
            ''' Value at index 28 (column29), the last argument of AddAlbumRow; DBNull makes it
            ''' throw.
            ''' </summary>
            Public Function GetColumn29() As String
                Try 
                    Return CType(Me(Me.tableAlbum.GetColumn29Column()),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException(StringDecryptor.DecryptString(493856196), e)
                End Try
            End Function
            
            ''' <summary>
            ''' Writes the last column. Like every setter here it goes through the cached field, so
            ''' if BindColumns left column29 Nothing the write fails.
            ''' </summary>
            Public Sub SetColumn29(ByVal value As String)
                Me(Me.tableAlbum.GetColumn29Column()) = value
            End Sub
            
            ''' <summary>
            ''' True when column01 holds DBNull. The getter and this test share the same cached
            ''' column, so they always look at the same value.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsColumn01Null() As Boolean
                Return Me.IsNull(Me.tableAlbum.GetColumn01Column())
            End Function
            
            ''' <summary>
            ''' Stores DBNull.Value in column01; afterwards IsColumn01Null is True and GetColumn01
            ''' throws StrongTypingException.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetColumn01Null()
                Me(Me.tableAlbum.GetColumn01Column()) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' DBNull test for index 1; call it before GetColumn02.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsColumn02Null() As Boolean
                Return Me.IsNull(Me.tableAlbum.GetColumn02Column())
            End Function
            
            ''' <summary>
            ''' Clears index 1 to DBNull; on a row already in the table this raises the same change
            ''' events as a setter.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetColumn02Null()
                Me(Me.tableAlbum.GetColumn02Column()) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsColumn03Null() As Boolean
                Return Me.IsNull(Me.tableAlbum.GetColumn03Column())
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetColumn03Null()
                Me(Me.tableAlbum.GetColumn03Column()) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsColumn04Null() As Boolean
                Return Me.IsNull(Me.tableAlbum.GetColumn04Column())
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetColumn04Null()
                Me(Me.tableAlbum.GetColumn04Column()) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsColumn05Null() As Boolean
                Return Me.IsNull(Me.tableAlbum.GetColumn05Column())
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetColumn05Null()
                Me(Me.tableAlbum.GetColumn05Column()) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsColumn06Null() As Boolean
                Return Me.IsNull(Me.tableAlbum.GetColumn06Column())
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetColumn06Null()
                Me(Me.tableAlbum.GetColumn06Column()) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsColumn07Null() As Boolean
                Return Me.IsNull(Me.tableAlbum.GetColumn07Column())
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetColumn07Null()
                Me(Me.tableAlbum.GetColumn07Column()) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsColumn08Null() As Boolean
                Return Me.IsNull(Me.tableAlbum.GetColumn08Column())
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetColumn08Null()
                Me(Me.tableAlbum.GetColumn08Column()) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' DBNull test for index 8 (column09).
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsColumn09Null() As Boolean
                Return Me.IsNull(Me.tableAlbum.GetColumn09Column())
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetColumn09Null()
                Me(Me.tableAlbum.GetColumn09Column()) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsColumn10Null() As Boolean
                Return Me.IsNull(Me.tableAlbum.GetColumn10Column())
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetColumn10Null()
                Me(Me.tableAlbum.GetColumn10Column()) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsColumn11Null() As Boolean
                Return Me.IsNull(Me.tableAlbum.GetColumn11Column())
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetColumn11Null()
                Me(Me.tableAlbum.GetColumn11Column()) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsColumn12Null() As Boolean
                Return Me.IsNull(Me.tableAlbum.GetColumn12Column())
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetColumn12Null()
                Me(Me.tableAlbum.GetColumn12Column()) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsColumn13Null() As Boolean
                Return Me.IsNull(Me.tableAlbum.GetColumn13Column())
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetColumn13Null()
                Me(Me.tableAlbum.GetColumn13Column()) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsColumn14Null() As Boolean
                Return Me.IsNull(Me.tableAlbum.GetColumn14Column())
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetColumn14Null()
                Me(Me.tableAlbum.GetColumn14Column()) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' DBNull test for index 14 (column15).
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsColumn15Null() As Boolean
                Return Me.IsNull(Me.tableAlbum.GetColumn15Column())
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetColumn15Null()
                Me(Me.tableAlbum.GetColumn15Column()) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsColumn16Null() As Boolean
                Return Me.IsNull(Me.tableAlbum.GetColumn16Column())
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetColumn16Null()
                Me(Me.tableAlbum.GetColumn16Column()) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsColumn17Null() As Boolean
                Return Me.IsNull(Me.tableAlbum.GetColumn17Column())
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetColumn17Null()
                Me(Me.tableAlbum.GetColumn17Column()) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsColumn18Null() As Boolean
                Return Me.IsNull(Me.tableAlbum.GetColumn18Column())
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetColumn18Null()
                Me(Me.tableAlbum.GetColumn18Column()) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsColumn19Null() As Boolean
                Return Me.IsNull(Me.tableAlbum.GetColumn19Column())
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetColumn19Null()
                Me(Me.tableAlbum.GetColumn19Column()) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsColumn20Null() As Boolean
                Return Me.IsNull(Me.tableAlbum.GetColumn20Column())
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetColumn20Null()
                Me(Me.tableAlbum.GetColumn20Column()) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsColumn21Null() As Boolean
                Return Me.IsNull(Me.tableAlbum.GetColumn21Column())
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetColumn21Null()
                Me(Me.tableAlbum.GetColumn21Column()) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsColumn22Null() As Boolean
                Return Me.IsNull(Me.tableAlbum.GetColumn22Column())
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetColumn22Null()
                Me(Me.tableAlbum.GetColumn22Column()) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsColumn23Null() As Boolean
                Return Me.IsNull(Me.tableAlbum.GetColumn23Column())
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetColumn23Null()
                Me(Me.tableAlbum.GetColumn23Column()) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsColumn24Null() As Boolean
                Return Me.IsNull(Me.tableAlbum.GetColumn24Column())
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetColumn24Null()
                Me(Me.tableAlbum.GetColumn24Column()) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsColumn25Null() As Boolean
                Return Me.IsNull(Me.tableAlbum.GetColumn25Column())
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetColumn25Null()
                Me(Me.tableAlbum.GetColumn25Column()) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsColumn26Null() As Boolean
                Return Me.IsNull(Me.tableAlbum.GetColumn26Column())
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetColumn26Null()
                Me(Me.tableAlbum.GetColumn26Column()) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsColumn27Null() As Boolean
                Return Me.IsNull(Me.tableAlbum.GetColumn27Column())
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetColumn27Null()
                Me(Me.tableAlbum.GetColumn27Column()) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsColumn28Null() As Boolean
                Return Me.IsNull(Me.tableAlbum.GetColumn28Column())
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetColumn28Null()
                Me(Me.tableAlbum.GetColumn28Column()) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' DBNull test for the last column, index 28.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsColumn29Null() As Boolean
                Return Me.IsNull(Me.tableAlbum.GetColumn29Column())
            End Function
            
            ''' <summary>
            ''' Clears the last column to DBNull; GetColumn29 then throws until a string is stored
            ''' again.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetColumn29Null()
                Me(Me.tableAlbum.GetColumn29Column()) = System.Convert.DBNull
            End Sub
        End Class
        
        <System.Serializable(),  _
         System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Partial Public NotInheritable Class AlbumTable
            Inherits System.Data.DataTable
            Implements System.Collections.IEnumerable
            
            ''' <summary>
            ''' Cached column references, one per album column. InitClass sets them when it creates
            ''' the columns, and BindColumns sets them again after Clone or a rebind; a field is
            ''' Nothing if BindColumns finds no column under its key. column01 is added first, so it
            ''' sits at index 0 of Columns and receives the first AddAlbumRow argument.
            ''' </summary>
            Private column01 As System.Data.DataColumn
            
            Private column02 As System.Data.DataColumn
            
            Private column03 As System.Data.DataColumn
            
            Private column04 As System.Data.DataColumn
            
            Private column05 As System.Data.DataColumn
            
            Private column06 As System.Data.DataColumn
            
            Private column07 As System.Data.DataColumn
            
            Private column08 As System.Data.DataColumn
            
            ''' <summary>
            ''' column09 is the ninth column added, so it sits at index 8 and takes the ninth
            ''' AddAlbumRow argument.
            ''' </summary>
            Private column09 As System.Data.DataColumn
            
            Private column10 As System.Data.DataColumn
            
            Private column11 As System.Data.DataColumn
            
            Private column12 As System.Data.DataColumn
            
            Private column13 As System.Data.DataColumn
            
            Private column14 As System.Data.DataColumn
            
            Private column15 As System.Data.DataColumn
            
            Private column16 As System.Data.DataColumn
            
            Private column17 As System.Data.DataColumn
            
            Private column18 As System.Data.DataColumn
            
            Private column19 As System.Data.DataColumn
            
            ''' <summary>
            ''' column20 sits at index 19 of Columns and takes argument 20.
            ''' </summary>
            Private column20 As System.Data.DataColumn
            
            Private column21 As System.Data.DataColumn
            
            Private column22 As System.Data.DataColumn
            
            Private column23 As System.Data.DataColumn
            
            Private column24 As System.Data.DataColumn
            
            Private column25 As System.Data.DataColumn
            
            Private column26 As System.Data.DataColumn
            
            Private column27 As System.Data.DataColumn
            
            Private column28 As System.Data.DataColumn
            
            ''' <summary>
            ''' Last column, index 28, which receives the 29th AddAlbumRow argument.
            ''' </summary>
            Private column29 As System.Data.DataColumn
            
            ''' <summary>
            ''' Typed subscriber lists, one for each base row event. They start as Nothing, only the
            ''' synchronized Add/Remove methods below change them, and the On… overrides read them.
            ''' </summary>
            Private rowChangingHandler As AlbumRowChangeEventHandler
            
            Private rowChangedHandler As AlbumRowChangeEventHandler
            
            Private rowDeletingHandler As AlbumRowChangeEventHandler
            
            Private rowDeletedHandler As AlbumRowChangeEventHandler
            
            ''' <summary>
            ''' Returns the cached column that AlbumRow uses for every read and write of index 0; it
            ''' is Nothing if BindColumns did not find it.
            ''' </summary>
            Public Function GetColumn01Column() As System.Data.DataColumn
                Return Me.column01
            End Function
            
            Public Function GetColumn02Column() As System.Data.DataColumn
                Return Me.column02
            End Function
            
            Public Function GetColumn03Column() As System.Data.DataColumn
                Return Me.column03
            End Function
            
            Public Function GetColumn04Column() As System.Data.DataColumn
                Return Me.column04
            End Function
            
            Public Function GetColumn05Column() As System.Data.DataColumn
                Return Me.column05
            End Function
            
            Public Function GetColumn06Column() As System.Data.DataColumn
                Return Me.column06
            End Function
            
            Public Function GetColumn07Column() As System.Data.DataColumn
                Return Me.column07
            End Function
            
            Public Function GetColumn08Column() As System.Data.DataColumn
                Return Me.column08
            End Function
            
            Public Function GetColumn09Column() As System.Data.DataColumn
                Return Me.column09
            End Function
            
            Public Function GetColumn10Column() As System.Data.DataColumn
                Return Me.column10
            End Function
            
            Public Function GetColumn11Column() As System.Data.DataColumn
                Return Me.column11
            End Function
            
            Public Function GetColumn12Column() As System.Data.DataColumn
                Return Me.column12
            End Function
            
            Public Function GetColumn13Column() As System.Data.DataColumn
                Return Me.column13
            End Function
            
            Public Function GetColumn14Column() As System.Data.DataColumn
                Return Me.column14
            End Function
            
            Public Function GetColumn15Column() As System.Data.DataColumn
                Return Me.column15
            End Function
            
            Public Function GetColumn16Column() As System.Data.DataColumn
                Return Me.column16
            End Function
            
            Public Function GetColumn17Column() As System.Data.DataColumn
                Return Me.column17
            End Function
            
            Public Function GetColumn18Column() As System.Data.DataColumn
                Return Me.column18
            End Function
            
            Public Function GetColumn19Column() As System.Data.DataColumn
                Return Me.column19
            End Function
            
            Public Function GetColumn20Column() As System.Data.DataColumn
                Return Me.column20
            End Function
            
            Public Function GetColumn21Column() As System.Data.DataColumn
                Return Me.column21
            End Function
            
            Public Function GetColumn22Column() As System.Data.DataColumn
                Return Me.column22
            End Function
            
            Public Function GetColumn23Column() As System.Data.DataColumn
                Return Me.column23
            End Function
            
            Public Function GetColumn24Column() As System.Data.DataColumn
                Return Me.column24
            End Function
            
            Public Function GetColumn25Column() As System.Data.DataColumn
                Return Me.column25
            End Function
            
            Public Function GetColumn26Column() As System.Data.DataColumn
                Return Me.column26
            End Function
            
            Public Function GetColumn27Column() As System.Data.DataColumn
                Return Me.column27
            End Function
            
            Public Function GetColumn28Column() As System.Data.DataColumn
                Return Me.column28
            End Function
            
            Public Function GetColumn29Column() As System.Data.DataColumn
                Return Me.column29
            End Function
            
            ''' <summary>
            ''' Counts every row in Rows. Rows marked Deleted are included, because they stay in the
            ''' collection until their deletion is accepted.
            ''' </summary>
            Public Function GetRowCount() As Integer
                Return Me.Rows.Count
            End Function
            
            ''' <summary>
            ''' Indexed access cast to AlbumRow. An index outside 0 to GetRowCount()-1 makes Rows
            ''' throw IndexOutOfRangeException, and a row marked Deleted is still returned.
            ''' </summary>
            Public Function GetAlbumRow(ByVal index As Integer) As AlbumRow
                Return CType(Me.Rows(index),AlbumRow)
            End Function
            
            ''' <summary>
            ''' MethodImplOptions.Synchronized locks the table instance, so concurrent Add and
            ''' Remove calls cannot lose a subscriber. Delegate.Combine with a Nothing list returns
            ''' the handler itself, and adding the same handler twice makes it run twice.
            ''' </summary>
            <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
            Public Sub AddRowChangingHandler(ByVal handler As AlbumRowChangeEventHandler)
                Me.rowChangingHandler = CType(System.Delegate.Combine(Me.rowChangingHandler, handler),AlbumRowChangeEventHandler)
            End Sub
            
            ''' <summary>
            ''' Delegate.Remove takes out the last occurrence of the handler. Removing a handler
            ''' that was never added leaves the list unchanged, and removing the only one sets the
            ''' field back to Nothing.
            ''' </summary>
            <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
            Public Sub RemoveRowChangingHandler(ByVal handler As AlbumRowChangeEventHandler)
                Me.rowChangingHandler = CType(System.Delegate.Remove(Me.rowChangingHandler, handler),AlbumRowChangeEventHandler)
            End Sub
            
            ''' <summary>
            ''' Adds to the list that OnRowChanged invokes after a change has been applied; it
            ''' follows the same combine rules as AddRowChangingHandler.
            ''' </summary>
            <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
            Public Sub AddRowChangedHandler(ByVal handler As AlbumRowChangeEventHandler)
                Me.rowChangedHandler = CType(System.Delegate.Combine(Me.rowChangedHandler, handler),AlbumRowChangeEventHandler)
            End Sub
            
            <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
            Public Sub RemoveRowChangedHandler(ByVal handler As AlbumRowChangeEventHandler)
                Me.rowChangedHandler = CType(System.Delegate.Remove(Me.rowChangedHandler, handler),AlbumRowChangeEventHandler)
            End Sub
            
            ''' <summary>
            ''' Adds to the list that OnRowDeleting invokes before a row is deleted.
            ''' </summary>
            <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
            Public Sub AddRowDeletingHandler(ByVal handler As AlbumRowChangeEventHandler)
                Me.rowDeletingHandler = CType(System.Delegate.Combine(Me.rowDeletingHandler, handler),AlbumRowChangeEventHandler)
            End Sub
            
            <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
            Public Sub RemoveRowDeletingHandler(ByVal handler As AlbumRowChangeEventHandler)
                Me.rowDeletingHandler = CType(System.Delegate.Remove(Me.rowDeletingHandler, handler),AlbumRowChangeEventHandler)
            End Sub
            
            ''' <summary>
            ''' Adds to the list that OnRowDeleted invokes after a row has been deleted.
            ''' </summary>
            <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
            Public Sub AddRowDeletedHandler(ByVal handler As AlbumRowChangeEventHandler)
                Me.rowDeletedHandler = CType(System.Delegate.Combine(Me.rowDeletedHandler, handler),AlbumRowChangeEventHandler)
            End Sub
            
            <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
            Public Sub RemoveRowDeletedHandler(ByVal handler As AlbumRowChangeEventHandler)
                Me.rowDeletedHandler = CType(System.Delegate.Remove(Me.rowDeletedHandler, handler),AlbumRowChangeEventHandler)
            End Sub
            
            ''' <summary>
            ''' Adds a row built by NewAlbumRow. Rows.Add throws ArgumentException if the row
            ''' already belongs to a table, this one included, and raises the changing and changed
            ''' events with Action Add.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Overloads Sub AddAlbumRow(ByVal row As AlbumRow)
                Me.Rows.Add(row)
            End Sub
            
            ''' <summary>
            ''' Creates, fills and adds a row in one call, and returns it so the caller can keep
            ''' using the typed row.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Overloads Function AddAlbumRow(ByVal column01Value As String, ByVal column02Value As String, ByVal column03Value As String, ByVal column04Value As String, ByVal column05Value As String, ByVal column06Value As String, ByVal column07Value As String, ByVal column08Value As String, ByVal column09Value As String, ByVal column10Value As String, _
                                                  ByVal column11Value As String, ByVal column12Value As String, ByVal column13Value As String, ByVal column14Value As String, ByVal column15Value As String, ByVal column16Value As String, ByVal column17Value As String, ByVal column18Value As String, ByVal column19Value As String, ByVal column20Value As String, _
                                                  ByVal column21Value As String, ByVal column22Value As String, ByVal column23Value As String, ByVal column24Value As String, ByVal column25Value As String, ByVal column26Value As String, ByVal column27Value As String, ByVal column28Value As String, ByVal column29Value As String) As AlbumRow
                ' NewRow goes through NewRowFromBuilder, which is why the cast to AlbumRow
                ' succeeds.
                Dim rowAlbum As AlbumRow = CType(Me.NewRow,AlbumRow)
                ' Values are placed by position: element i goes to Columns(i), so the argument
                ' order must match the column order built in InitClass. For example, column07Value
                ' lands at index 6, which is the column07 field. A Nothing element counts as no
                ' value, which leaves that column at its default.
                Dim columnValuesArray() As Object = New Object() {column01Value, column02Value, column03Value, column04Value, column05Value, column06Value, column07Value, column08Value, column09Value, column10Value, _
                                                                  column11Value, column12Value, column13Value, column14Value, column15Value, column16Value, column17Value, column18Value, column19Value, column20Value, _
                                                                  column21Value, column22Value, column23Value, column24Value, column25Value, column26Value, column27Value, column28Value, column29Value}
                ' ItemArray is assigned before Rows.Add, so the row enters the table with all 29
                ' values already in place.
                rowAlbum.ItemArray = columnValuesArray
                Me.Rows.Add(rowAlbum)
                Return rowAlbum
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
                Return Me.Rows.GetEnumerator
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Overrides Function Clone() As System.Data.DataTable
                ' The base Clone copies the structure into a new table made through
                ' CreateInstance. BindColumns then sets the clone's column fields from the clone's
                ' own Columns by key, so the clone does not refer to this table's columns.
                Dim cln As AlbumTable = CType(MyBase.Clone,AlbumTable)
                cln.BindColumns
                Return cln
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Function CreateInstance() As System.Data.DataTable
                ' Factory the base DataTable uses when it needs a new table of this type, as in
                ' Clone, so that copies stay AlbumTable.
                Return New AlbumTable()
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Friend Sub BindColumns()
                Me.column01 = MyBase.Columns(StringDecryptor.DecryptString(493834108))
                Me.column02 = MyBase.Columns(StringDecryptor.DecryptString(493854590))
                Me.column03 = MyBase.Columns(StringDecryptor.DecryptString(493853843))
                Me.column04 = MyBase.Columns(StringDecryptor.DecryptString(493831999))
                Me.column05 = MyBase.Columns(StringDecryptor.DecryptString(493853853))
                Me.column06 = MyBase.Columns(StringDecryptor.DecryptString(493759280))
                Me.column07 = MyBase.Columns(StringDecryptor.DecryptString(493853012))
                Me.column08 = MyBase.Columns(StringDecryptor.DecryptString(493853836))
                Me.column09 = MyBase.Columns(StringDecryptor.DecryptString(493853861))
                Me.column10 = MyBase.Columns(StringDecryptor.DecryptString(493853918))
                Me.column11 = MyBase.Columns(StringDecryptor.DecryptString(493853901))
                Me.column12 = MyBase.Columns(StringDecryptor.DecryptString(493853922))
                Me.column13 = MyBase.Columns(StringDecryptor.DecryptString(493853000))
                Me.column14 = MyBase.Columns(StringDecryptor.DecryptString(493853934))
                Me.column15 = MyBase.Columns(StringDecryptor.DecryptString(493759277))
                Me.column16 = MyBase.Columns(StringDecryptor.DecryptString(493853726))
                Me.column17 = MyBase.Columns(StringDecryptor.DecryptString(493853706))
                Me.column18 = MyBase.Columns(StringDecryptor.DecryptString(493853749))
                Me.column19 = MyBase.Columns(StringDecryptor.DecryptString(493853733))
                Me.column20 = MyBase.Columns(StringDecryptor.DecryptString(493853778))
                Me.column21 = MyBase.Columns(StringDecryptor.DecryptString(493853791))
                Me.column22 = MyBase.Columns(StringDecryptor.DecryptString(493853770))
                Me.column23 = MyBase.Columns(StringDecryptor.DecryptString(493853821))
                Me.column24 = MyBase.Columns(StringDecryptor.DecryptString(493854107))
                Me.column25 = MyBase.Columns(StringDecryptor.DecryptString(493854088))
                Me.column26 = MyBase.Columns(StringDecryptor.DecryptString(493854119))
                Me.column27 = MyBase.Columns(StringDecryptor.DecryptString(493854168))
                Me.column28 = MyBase.Columns(StringDecryptor.DecryptString(493854192))
                Me.column29 = MyBase.Columns(StringDecryptor.DecryptString(493833478))
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Private Sub InitClass()
                Me.column01 = New System.Data.DataColumn(StringDecryptor.DecryptString(493834108), GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.column01)
                Me.column02 = New System.Data.DataColumn(StringDecryptor.DecryptString(493854590), GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.column02)
                Me.column03 = New System.Data.DataColumn(StringDecryptor.DecryptString(493853843), GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.column03)
                Me.column04 = New System.Data.DataColumn(StringDecryptor.DecryptString(493831999), GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.column04)
                Me.column05 = New System.Data.DataColumn(StringDecryptor.DecryptString(493853853), GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.column05)
                Me.column06 = New System.Data.DataColumn(StringDecryptor.DecryptString(493759280), GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.column06)
                Me.column07 = New System.Data.DataColumn(StringDecryptor.DecryptString(493853012), GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.column07)
                Me.column08 = New System.Data.DataColumn(StringDecryptor.DecryptString(493853836), GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.column08)
                Me.column09 = New System.Data.DataColumn(StringDecryptor.DecryptString(493853861), GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.column09)
                Me.column10 = New System.Data.DataColumn(StringDecryptor.DecryptString(493853918), GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.column10)
                Me.column11 = New System.Data.DataColumn(StringDecryptor.DecryptString(493853901), GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.column11)
                Me.column12 = New System.Data.DataColumn(StringDecryptor.DecryptString(493853922), GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.column12)
                Me.column13 = New System.Data.DataColumn(StringDecryptor.DecryptString(493853000), GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.column13)
                Me.column14 = New System.Data.DataColumn(StringDecryptor.DecryptString(493853934), GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.column14)
                Me.column15 = New System.Data.DataColumn(StringDecryptor.DecryptString(493759277), GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.column15)
                Me.column16 = New System.Data.DataColumn(StringDecryptor.DecryptString(493853726), GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.column16)
                Me.column17 = New System.Data.DataColumn(StringDecryptor.DecryptString(493853706), GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.column17)
                Me.column18 = New System.Data.DataColumn(StringDecryptor.DecryptString(493853749), GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.column18)
                Me.column19 = New System.Data.DataColumn(StringDecryptor.DecryptString(493853733), GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.column19)
                Me.column20 = New System.Data.DataColumn(StringDecryptor.DecryptString(493853778), GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.column20)
                Me.column21 = New System.Data.DataColumn(StringDecryptor.DecryptString(493853791), GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.column21)
                Me.column22 = New System.Data.DataColumn(StringDecryptor.DecryptString(493853770), GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.column22)
                Me.column23 = New System.Data.DataColumn(StringDecryptor.DecryptString(493853821), GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.column23)
                Me.column24 = New System.Data.DataColumn(StringDecryptor.DecryptString(493854107), GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.column24)
                Me.column25 = New System.Data.DataColumn(StringDecryptor.DecryptString(493854088), GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.column25)
                Me.column26 = New System.Data.DataColumn(StringDecryptor.DecryptString(493854119), GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.column26)
                Me.column27 = New System.Data.DataColumn(StringDecryptor.DecryptString(493854168), GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.column27)
                Me.column28 = New System.Data.DataColumn(StringDecryptor.DecryptString(493854192), GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.column28)
                Me.column29 = New System.Data.DataColumn(StringDecryptor.DecryptString(493833478), GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.column29)
                ' Extended properties are stored with the table's schema. The value of the second
                ' one uses the same key that the dataset passes to Tables when it looks up the
                ' album table.
                Me.ExtendedProperties.Add(StringDecryptor.DecryptString(493833402), StringDecryptor.DecryptString(493854187))
                Me.ExtendedProperties.Add(StringDecryptor.DecryptString(493833417), StringDecryptor.DecryptString(493852970))
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function NewAlbumRow() As AlbumRow
                Return CType(Me.NewRow,AlbumRow)
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
                Return New AlbumRow(builder)
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Function GetRowType() As System.Type
                Return GetType(AlbumRow)
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
                MyBase.OnRowChanged(e)
                ' The list is copied to a local before the test, so a concurrent
                ' RemoveRowChangedHandler that empties the field cannot leave a Nothing delegate
                ' to invoke between the check and the call.
                Dim handler As AlbumRowChangeEventHandler = Me.rowChangedHandler
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New AlbumRowChangeEventArgs(CType(e.Row,AlbumRow), e.Action))
                End If
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
                MyBase.OnRowChanging(e)
                Dim handler As AlbumRowChangeEventHandler = Me.rowChangingHandler
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New AlbumRowChangeEventArgs(CType(e.Row,AlbumRow), e.Action))
                End If
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
                MyBase.OnRowDeleted(e)
                Dim handler As AlbumRowChangeEventHandler = Me.rowDeletedHandler
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New AlbumRowChangeEventArgs(CType(e.Row,AlbumRow), e.Action))
                End If
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
                MyBase.OnRowDeleting(e)
                Dim handler As AlbumRowChangeEventHandler = Me.rowDeletingHandler
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New AlbumRowChangeEventArgs(CType(e.Row,AlbumRow), e.Action))
                End If
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub RemoveAlbumRow(ByVal row As AlbumRow)
                Me.Rows.Remove(row)
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Shared Function GetTypedTableSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
                Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
                Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
                ' A temporary dsAlbumDetails supplies the namespace for attribute1 and the schema
                ' compared below.
                Dim ds As dsAlbumDetails = New dsAlbumDetails()
                Dim any1 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
                any1.Namespace = StringDecryptor.DecryptString(493767838)
                any1.MinOccurs = New Decimal(0)
                ' Decimal.MaxValue is how XmlSchemaParticle represents an unbounded maxOccurs.
                any1.MaxOccurs = Decimal.MaxValue
                ' Lax processing validates a matched element only when a schema for it is known,
                ' and accepts it otherwise.
                any1.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
                sequence.Items.Add(any1)
                Dim any2 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
                any2.Namespace = StringDecryptor.DecryptString(493767847)
                ' MinOccurs 1 makes one element from any2's namespace mandatory; MaxOccurs stays
                ' at its default of 1.
                any2.MinOccurs = New Decimal(1)
                any2.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
                sequence.Items.Add(any2)
                Dim attribute1 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
                attribute1.Name = StringDecryptor.DecryptString(493767927)
                attribute1.FixedValue = ds.Namespace
                type.Attributes.Add(attribute1)
                Dim attribute2 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
                attribute2.Name = StringDecryptor.DecryptString(493767911)
                ' Fixed value specific to the album table; TrackTable and DetailTable pass
                ' different keys here.
                attribute2.FixedValue = StringDecryptor.DecryptString(493853983)
                type.Attributes.Add(attribute2)
                type.Particle = sequence
                Dim dsSchema As System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
                ' The dataset schema is added only when no schema already in xs under this target
                ' namespace passes the byte comparison below; the loop and the stream handling are
                ' the same as in GetTypedDataSetSchema.
                If xs.Contains(dsSchema.TargetNamespace) Then
                    Dim s1 As System.IO.MemoryStream = New System.IO.MemoryStream()
                    Dim s2 As System.IO.MemoryStream = New System.IO.MemoryStream()
                    Try 
                        Dim schema As System.Xml.Schema.XmlSchema = Nothing
                        dsSchema.Write(s1)
                        Dim schemas As System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                        Do While schemas.MoveNext
                            schema = CType(schemas.Current,System.Xml.Schema.XmlSchema)
                            ' Empties s2 so that each candidate is compared on its own bytes only.
                            s2.SetLength(0)
                            schema.Write(s2)
                            If (s1.Length = s2.Length) Then
                                s1.Position = 0
                                s2.Position = 0
                                
                                ' Example: two 300-byte schemas that agree throughout leave
                                ' s1.Position at 300, equal to its Length, so the type is returned
                                ' without adding anything.
                                Do While ((s1.Position <> s1.Length)  _
                                            AndAlso (s1.ReadByte = s2.ReadByte))
                                    
                                    
                                Loop
                                If (s1.Position = s1.Length) Then
                                    Return type
                                End If
                            End If
                            
                        Loop
                    Finally
                        ' Both memory streams are closed whether the loop returns early or runs
                        ' through to the end.
                        If (Not (s1) Is Nothing) Then
                            s1.Close
                        End If
                        If (Not (s2) Is Nothing) Then
                            s2.Close
                        End If
                    End Try
                End If
                ' The schema is added when xs had no schema in this namespace or when no candidate
                ' passed.
                xs.Add(dsSchema)
                Return type
            End Function
        End Class
        
        <System.Serializable(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
         System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
        Partial Public NotInheritable Class TrackTable
            Inherits System.Data.DataTable
            Implements System.Collections.IEnumerable
            
            ''' <summary>
            ''' Cached track columns in creation order: column01 is Columns index 0 and the first
            ''' AddTrackRow argument, and column10 is index 9 and the tenth. BindColumns refills
            ''' them after Clone.
            ''' </summary>
            Private column01 As System.Data.DataColumn
            
            Private column02 As System.Data.DataColumn
            
            Private column03 As System.Data.DataColumn
            
            Private column04 As System.Data.DataColumn
            
            Private column05 As System.Data.DataColumn
            
            Private column06 As System.Data.DataColumn
            
            Private column07 As System.Data.DataColumn
            
            Private column08 As System.Data.DataColumn
            
            Private column09 As System.Data.DataColumn
            
            ''' <summary>
            ''' Last track column, index 9.
            ''' </summary>
            Private column10 As System.Data.DataColumn
            
            ''' <summary>
            ''' Typed subscriber lists for the four base row events. They are Nothing until a
            ''' handler is added and are changed only under the instance lock.
            ''' </summary>
            Private rowChangingHandler As TrackRowChangeEventHandler
            
            Private rowChangedHandler As TrackRowChangeEventHandler
            
            Private rowDeletingHandler As TrackRowChangeEventHandler
            
            Private rowDeletedHandler As TrackRowChangeEventHandler
            
            ''' <summary>
            ''' Cached first track column, the one TrackRow.GetColumn01 and SetColumn01 use.
            ''' </summary>
            Public Function GetColumn01Column() As System.Data.DataColumn
                Return Me.column01
            End Function
            
            Public Function GetColumn02Column() As System.Data.DataColumn
                Return Me.column02
            End Function
            
            Public Function GetColumn03Column() As System.Data.DataColumn
                Return Me.column03
            End Function
            
            Public Function GetColumn04Column() As System.Data.DataColumn
                Return Me.column04
            End Function
            
            Public Function GetColumn05Column() As System.Data.DataColumn
                Return Me.column05
            End Function
            
            Public Function GetColumn06Column() As System.Data.DataColumn
                Return Me.column06
            End Function
            
            Public Function GetColumn07Column() As System.Data.DataColumn
                Return Me.column07
            End Function
            
            Public Function GetColumn08Column() As System.Data.DataColumn
                Return Me.column08
            End Function
            
            Public Function GetColumn09Column() As System.Data.DataColumn
                Return Me.column09
            End Function
            
            ''' <summary>
            ''' Cached tenth column; it is Nothing if BindColumns did not find its key.
            ''' </summary>
            Public Function GetColumn10Column() As System.Data.DataColumn
                Return Me.column10
            End Function
            
            ''' <summary>
            ''' Includes rows marked Deleted, since they stay in Rows until their deletion is
            ''' accepted.
            ''' </summary>
            Public Function GetRowCount() As Integer
                Return Me.Rows.Count
            End Function
            
            ''' <summary>
            ''' Cast access by index; an index outside 0 to GetRowCount()-1 throws
            ''' IndexOutOfRangeException.
            ''' </summary>
            Public Function GetTrackRow(ByVal index As Integer) As TrackRow
                Return CType(Me.Rows(index),TrackRow)
            End Function
            
            ''' <summary>
            ''' Synchronized on the table instance. Combine with a Nothing list yields the handler
            ''' itself, and duplicates are kept and run once per addition.
            ''' </summary>
            <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
            Public Sub AddRowChangingHandler(ByVal handler As TrackRowChangeEventHandler)
                Me.rowChangingHandler = CType(System.Delegate.Combine(Me.rowChangingHandler, handler),TrackRowChangeEventHandler)
            End Sub
            
            ''' <summary>
            ''' Removes the last occurrence of the handler; when the list becomes empty the field
            ''' returns to Nothing and OnRowChanging invokes nothing.
            ''' </summary>
            <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
            Public Sub RemoveRowChangingHandler(ByVal handler As TrackRowChangeEventHandler)
                Me.rowChangingHandler = CType(System.Delegate.Remove(Me.rowChangingHandler, handler),TrackRowChangeEventHandler)
            End Sub
            
            ''' <summary>
            ''' Subscribes to the typed changed event under the same combine rules.
            ''' </summary>
            <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
            Public Sub AddRowChangedHandler(ByVal handler As TrackRowChangeEventHandler)
                Me.rowChangedHandler = CType(System.Delegate.Combine(Me.rowChangedHandler, handler),TrackRowChangeEventHandler)
            End Sub
            
            <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
            Public Sub RemoveRowChangedHandler(ByVal handler As TrackRowChangeEventHandler)
                Me.rowChangedHandler = CType(System.Delegate.Remove(Me.rowChangedHandler, handler),TrackRowChangeEventHandler)
            End Sub
            
            ''' <summary>
            ''' Subscribes to the typed deleting event, which OnRowDeleting raises after the base
            ''' event.
            ''' </summary>
            <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
            Public Sub AddRowDeletingHandler(ByVal handler As TrackRowChangeEventHandler)
                Me.rowDeletingHandler = CType(System.Delegate.Combine(Me.rowDeletingHandler, handler),TrackRowChangeEventHandler)
            End Sub
            
            <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
            Public Sub RemoveRowDeletingHandler(ByVal handler As TrackRowChangeEventHandler)
                Me.rowDeletingHandler = CType(System.Delegate.Remove(Me.rowDeletingHandler, handler),TrackRowChangeEventHandler)
            End Sub
            
            ''' <summary>
            ''' Subscribes to the typed deleted event, which OnRowDeleted raises.
            ''' </summary>
            <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
            Public Sub AddRowDeletedHandler(ByVal handler As TrackRowChangeEventHandler)
                Me.rowDeletedHandler = CType(System.Delegate.Combine(Me.rowDeletedHandler, handler),TrackRowChangeEventHandler)
            End Sub
            
            <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
            Public Sub RemoveRowDeletedHandler(ByVal handler As TrackRowChangeEventHandler)
                Me.rowDeletedHandler = CType(System.Delegate.Remove(Me.rowDeletedHandler, handler),TrackRowChangeEventHandler)
            End Sub
            
            ''' <summary>
            ''' Adds a row created by NewTrackRow; a row that already belongs to a table makes
            ''' Rows.Add throw ArgumentException.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Overloads Sub AddTrackRow(ByVal row As TrackRow)
                Me.Rows.Add(row)
            End Sub
            
            ''' <summary>
            ''' Creates, fills and adds a track row in one call, then returns it.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Overloads Function AddTrackRow(ByVal column01Value As String, ByVal column02Value As String, ByVal column03Value As String, ByVal column04Value As String, ByVal column05Value As String, ByVal column06Value As String, ByVal column07Value As String, ByVal column08Value As String, ByVal column09Value As String, ByVal column10Value As String) As TrackRow
                Dim rowTrack As TrackRow = CType(Me.NewRow,TrackRow)
                ' Values map by position to the ten columns in InitClass order. For example,
                ' column04Value, the fourth argument, lands at index 3, which is the column04
                ' field. A Nothing element leaves its column at the default.
                Dim columnValuesArray() As Object = New Object() {column01Value, column02Value, column03Value, column04Value, column05Value, column06Value, column07Value, column08Value, column09Value, column10Value}
                ' All ten values are set before the row joins the table.
                rowTrack.ItemArray = columnValuesArray
                Me.Rows.Add(rowTrack)
                Return rowTrack
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
                Return Me.Rows.GetEnumerator
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Overrides Function Clone() As System.Data.DataTable
                ' The clone gets its own columns from the base Clone, and BindColumns then points
                ' the clone's fields at them by key.
                Dim cln As TrackTable = CType(MyBase.Clone,TrackTable)
                cln.BindColumns
                Return cln
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Function CreateInstance() As System.Data.DataTable
                ' Used by the base whenever it needs a new empty TrackTable, so that copies keep
                ' the typed class.
                Return New TrackTable()
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Friend Sub BindColumns()
                Me.column01 = MyBase.Columns(StringDecryptor.DecryptString(493857394))
                Me.column02 = MyBase.Columns(StringDecryptor.DecryptString(493857381))
                Me.column03 = MyBase.Columns(StringDecryptor.DecryptString(493853034))
                Me.column04 = MyBase.Columns(StringDecryptor.DecryptString(493759280))
                Me.column05 = MyBase.Columns(StringDecryptor.DecryptString(493759292))
                Me.column06 = MyBase.Columns(StringDecryptor.DecryptString(493854107))
                Me.column07 = MyBase.Columns(StringDecryptor.DecryptString(493857685))
                Me.column08 = MyBase.Columns(StringDecryptor.DecryptString(493758608))
                Me.column09 = MyBase.Columns(StringDecryptor.DecryptString(493857668))
                Me.column10 = MyBase.Columns(StringDecryptor.DecryptString(493857723))
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Private Sub InitClass()
                Me.column01 = New System.Data.DataColumn(StringDecryptor.DecryptString(493857394), GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.column01)
                Me.column02 = New System.Data.DataColumn(StringDecryptor.DecryptString(493857381), GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.column02)
                Me.column03 = New System.Data.DataColumn(StringDecryptor.DecryptString(493853034), GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.column03)
                Me.column04 = New System.Data.DataColumn(StringDecryptor.DecryptString(493759280), GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.column04)
                Me.column05 = New System.Data.DataColumn(StringDecryptor.DecryptString(493759292), GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.column05)
                Me.column06 = New System.Data.DataColumn(StringDecryptor.DecryptString(493854107), GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.column06)
                Me.column07 = New System.Data.DataColumn(StringDecryptor.DecryptString(493857685), GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.column07)
                Me.column08 = New System.Data.DataColumn(StringDecryptor.DecryptString(493758608), GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.column08)
                Me.column09 = New System.Data.DataColumn(StringDecryptor.DecryptString(493857668), GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.column09)
                Me.column10 = New System.Data.DataColumn(StringDecryptor.DecryptString(493857723), GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.column10)
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function NewTrackRow() As TrackRow
                Return CType(Me.NewRow,TrackRow)
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
                Return New TrackRow(builder)
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Function GetRowType() As System.Type
                Return GetType(TrackRow)
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
                MyBase.OnRowChanged(e)
                Dim handler As TrackRowChangeEventHandler = Me.rowChangedHandler
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New TrackRowChangeEventArgs(CType(e.Row,TrackRow), e.Action))
                End If
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
                MyBase.OnRowChanging(e)
                Dim handler As TrackRowChangeEventHandler = Me.rowChangingHandler
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New TrackRowChangeEventArgs(CType(e.Row,TrackRow), e.Action))
                End If
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
                MyBase.OnRowDeleted(e)
                Dim handler As TrackRowChangeEventHandler = Me.rowDeletedHandler
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New TrackRowChangeEventArgs(CType(e.Row,TrackRow), e.Action))
                End If
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
                MyBase.OnRowDeleting(e)
                Dim handler As TrackRowChangeEventHandler = Me.rowDeletingHandler
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New TrackRowChangeEventArgs(CType(e.Row,TrackRow), e.Action))
                End If
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub RemoveTrackRow(ByVal row As TrackRow)
                Me.Rows.Remove(row)
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Shared Function GetTypedTableSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
                Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
                Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
                ' The temporary dataset supplies the namespace and the schema; each call builds a
                ' full default dsAlbumDetails.
                Dim ds As dsAlbumDetails = New dsAlbumDetails()
                Dim any1 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
                any1.Namespace = StringDecryptor.DecryptString(493767838)
                any1.MinOccurs = New Decimal(0)
                any1.MaxOccurs = Decimal.MaxValue
                any1.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
                sequence.Items.Add(any1)
                Dim any2 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
                any2.Namespace = StringDecryptor.DecryptString(493767847)
                any2.MinOccurs = New Decimal(1)
                any2.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
                sequence.Items.Add(any2)
                Dim attribute1 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
                attribute1.Name = StringDecryptor.DecryptString(493767927)
                attribute1.FixedValue = ds.Namespace
                type.Attributes.Add(attribute1)
                Dim attribute2 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
                attribute2.Name = StringDecryptor.DecryptString(493767911)
                ' Fixed value specific to the track table.
                attribute2.FixedValue = StringDecryptor.DecryptString(493857702)
                type.Attributes.Add(attribute2)
                type.Particle = sequence
                Dim dsSchema As System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
                ' Candidates are the schemas already in xs under the dataset's target namespace.
                If xs.Contains(dsSchema.TargetNamespace) Then
                    Dim s1 As System.IO.MemoryStream = New System.IO.MemoryStream()
                    Dim s2 As System.IO.MemoryStream = New System.IO.MemoryStream()
                    Try 
                        Dim schema As System.Xml.Schema.XmlSchema = Nothing
                        dsSchema.Write(s1)
                        Dim schemas As System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                        Do While schemas.MoveNext
                            schema = CType(schemas.Current,System.Xml.Schema.XmlSchema)
                            s2.SetLength(0)
                            schema.Write(s2)
                            If (s1.Length = s2.Length) Then
                                s1.Position = 0
                                s2.Position = 0
                                
                                ' Compares byte pairs until the end of s1 or the first differing
                                ' pair; reaching the end of s1 counts as a match and returns the
                                ' type at once.
                                Do While ((s1.Position <> s1.Length)  _
                                            AndAlso (s1.ReadByte = s2.ReadByte))
                                    
                                    
                                Loop
                                If (s1.Position = s1.Length) Then
                                    Return type
                                End If
                            End If
                            
                        Loop
                    Finally
                        ' Both streams are closed on every exit.
                        If (Not (s1) Is Nothing) Then
                            s1.Close
                        End If
                        If (Not (s2) Is Nothing) Then
                            s2.Close
                        End If
                    End Try
                End If
                ' Adds the dataset schema when no candidate passed or none existed.
                xs.Add(dsSchema)
                Return type
            End Function
        End Class
        
        <System.Serializable(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
         System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
        Partial Public NotInheritable Class DetailTable
            Inherits System.Data.DataTable
            Implements System.Collections.IEnumerable
            
            ''' <summary>
            ''' Cached detail columns: column01 is index 0 and the first AddDetailRow argument, and
            ''' column02 is index 1 and the second.
            ''' </summary>
            Private column01 As System.Data.DataColumn
            
            Private column02 As System.Data.DataColumn
            
            ''' <summary>
            ''' Typed subscriber lists for the detail table's four row events, Nothing until
            ''' something subscribes.
            ''' </summary>
            Private rowChangingHandler As DetailRowChangeEventHandler
            
            Private rowChangedHandler As DetailRowChangeEventHandler
            
            Private rowDeletingHandler As DetailRowChangeEventHandler
            
            Private rowDeletedHandler As DetailRowChangeEventHandler
            
            ''' <summary>
            ''' Column used by DetailRow.GetColumn01 and SetColumn01.
            ''' </summary>
            Public Function GetColumn01Column() As System.Data.DataColumn
                Return Me.column01
            End Function
            
            ''' <summary>
            ''' Column used by DetailRow.GetColumn02 and SetColumn02; it carries two extended
            ''' properties set in InitClass.
            ''' </summary>
            Public Function GetColumn02Column() As System.Data.DataColumn
                Return Me.column02
            End Function
            
            ''' <summary>
            ''' Row count including rows marked Deleted.
            ''' </summary>
            Public Function GetRowCount() As Integer
                Return Me.Rows.Count
            End Function
            
            ''' <summary>
            ''' Cast access by index; it throws IndexOutOfRangeException outside 0 to
            ''' GetRowCount()-1.
            ''' </summary>
            Public Function GetDetailRow(ByVal index As Integer) As DetailRow
                Return CType(Me.Rows(index),DetailRow)
            End Function
            
            ''' <summary>
            ''' Synchronized combine; a Nothing list plus one handler yields that handler, and
            ''' adding it twice makes it run twice.
            ''' </summary>
            <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
            Public Sub AddRowChangingHandler(ByVal handler As DetailRowChangeEventHandler)
                Me.rowChangingHandler = CType(System.Delegate.Combine(Me.rowChangingHandler, handler),DetailRowChangeEventHandler)
            End Sub
            
            ''' <summary>
            ''' Removes the last occurrence; removing a handler that was never added changes
            ''' nothing.
            ''' </summary>
            <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
            Public Sub RemoveRowChangingHandler(ByVal handler As DetailRowChangeEventHandler)
                Me.rowChangingHandler = CType(System.Delegate.Remove(Me.rowChangingHandler, handler),DetailRowChangeEventHandler)
            End Sub
            
            ''' <summary>
            ''' Subscribes to the typed changed event under the same rules.
            ''' </summary>
            <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
            Public Sub AddRowChangedHandler(ByVal handler As DetailRowChangeEventHandler)
                Me.rowChangedHandler = CType(System.Delegate.Combine(Me.rowChangedHandler, handler),DetailRowChangeEventHandler)
            End Sub
            
            <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
            Public Sub RemoveRowChangedHandler(ByVal handler As DetailRowChangeEventHandler)
                Me.rowChangedHandler = CType(System.Delegate.Remove(Me.rowChangedHandler, handler),DetailRowChangeEventHandler)
            End Sub
            
            ''' <summary>
            ''' Subscribes to the typed deleting event.
            ''' </summary>
            <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
            Public Sub AddRowDeletingHandler(ByVal handler As DetailRowChangeEventHandler)
                Me.rowDeletingHandler = CType(System.Delegate.Combine(Me.rowDeletingHandler, handler),DetailRowChangeEventHandler)
            End Sub
            
            <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
            Public Sub RemoveRowDeletingHandler(ByVal handler As DetailRowChangeEventHandler)
                Me.rowDeletingHandler = CType(System.Delegate.Remove(Me.rowDeletingHandler, handler),DetailRowChangeEventHandler)
            End Sub
            
            ''' <summary>
            ''' Subscribes to the typed deleted event.
            ''' </summary>
            <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
            Public Sub AddRowDeletedHandler(ByVal handler As DetailRowChangeEventHandler)
                Me.rowDeletedHandler = CType(System.Delegate.Combine(Me.rowDeletedHandler, handler),DetailRowChangeEventHandler)
            End Sub
            
            <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
            Public Sub RemoveRowDeletedHandler(ByVal handler As DetailRowChangeEventHandler)
                Me.rowDeletedHandler = CType(System.Delegate.Remove(Me.rowDeletedHandler, handler),DetailRowChangeEventHandler)
            End Sub
            
            ''' <summary>
            ''' Adds a row from NewDetailRow; a row already in a table makes Rows.Add throw
            ''' ArgumentException.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Overloads Sub AddDetailRow(ByVal row As DetailRow)
                Me.Rows.Add(row)
            End Sub
            
            ''' <summary>
            ''' Creates, fills and adds a detail row in one call, then returns it.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Overloads Function AddDetailRow(ByVal column01Value As String, ByVal column02Value As String) As DetailRow
                Dim rowDetail As DetailRow = CType(Me.NewRow,DetailRow)
                ' Element 0 goes to column01 and element 1 to column02; a Nothing element leaves
                ' that column at its default.
                Dim columnValuesArray() As Object = New Object() {column01Value, column02Value}
                rowDetail.ItemArray = columnValuesArray
                Me.Rows.Add(rowDetail)
                Return rowDetail
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
                Return Me.Rows.GetEnumerator
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Overrides Function Clone() As System.Data.DataTable
                ' Rebinds the clone's two column fields to the clone's own columns by key.
                Dim cln As DetailTable = CType(MyBase.Clone,DetailTable)
                cln.BindColumns
                Return cln
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Function CreateInstance() As System.Data.DataTable
                ' Factory the base uses for new DetailTable instances, such as in Clone.
                Return New DetailTable()
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Friend Sub BindColumns()
                Me.column01 = MyBase.Columns(StringDecryptor.DecryptString(493856060))
                Me.column02 = MyBase.Columns(StringDecryptor.DecryptString(493856087))
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Private Sub InitClass()
                Me.column01 = New System.Data.DataColumn(StringDecryptor.DecryptString(493856060), GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.column01)
                Me.column02 = New System.Data.DataColumn(StringDecryptor.DecryptString(493856087), GetType(String), Nothing, System.Data.MappingType.Element)
                Me.column02.ExtendedProperties.Add(StringDecryptor.DecryptString(493856070), StringDecryptor.DecryptString(493856105))
                ' The value of this extended property uses the same key as column02's own name.
                Me.column02.ExtendedProperties.Add(StringDecryptor.DecryptString(493857409), StringDecryptor.DecryptString(493856087))
                MyBase.Columns.Add(Me.column02)
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function NewDetailRow() As DetailRow
                Return CType(Me.NewRow,DetailRow)
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
                Return New DetailRow(builder)
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Function GetRowType() As System.Type
                Return GetType(DetailRow)
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
                MyBase.OnRowChanged(e)
                Dim handler As DetailRowChangeEventHandler = Me.rowChangedHandler
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New DetailRowChangeEventArgs(CType(e.Row,DetailRow), e.Action))
                End If
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
                MyBase.OnRowChanging(e)
                Dim handler As DetailRowChangeEventHandler = Me.rowChangingHandler
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New DetailRowChangeEventArgs(CType(e.Row,DetailRow), e.Action))
                End If
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
                MyBase.OnRowDeleted(e)
                Dim handler As DetailRowChangeEventHandler = Me.rowDeletedHandler
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New DetailRowChangeEventArgs(CType(e.Row,DetailRow), e.Action))
                End If
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
                MyBase.OnRowDeleting(e)
                Dim handler As DetailRowChangeEventHandler = Me.rowDeletingHandler
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New DetailRowChangeEventArgs(CType(e.Row,DetailRow), e.Action))
                End If
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub RemoveDetailRow(ByVal row As DetailRow)
                Me.Rows.Remove(row)
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Shared Function GetTypedTableSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
                Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
                Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
                Dim ds As dsAlbumDetails = New dsAlbumDetails()
                Dim any1 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
                any1.Namespace = StringDecryptor.DecryptString(493767838)
                any1.MinOccurs = New Decimal(0)
                any1.MaxOccurs = Decimal.MaxValue
                any1.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
                sequence.Items.Add(any1)
                Dim any2 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
                any2.Namespace = StringDecryptor.DecryptString(493767847)
                any2.MinOccurs = New Decimal(1)
                any2.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
                sequence.Items.Add(any2)
                Dim attribute1 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
                attribute1.Name = StringDecryptor.DecryptString(493767927)
                attribute1.FixedValue = ds.Namespace
                type.Attributes.Add(attribute1)
                Dim attribute2 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
                attribute2.Name = StringDecryptor.DecryptString(493767911)
                ' Fixed value specific to the detail table.
                attribute2.FixedValue = StringDecryptor.DecryptString(493857442)
                type.Attributes.Add(attribute2)
                type.Particle = sequence
                Dim dsSchema As System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
                ' Schemas already in xs for this namespace are compared before anything is added.
                If xs.Contains(dsSchema.TargetNamespace) Then
                    Dim s1 As System.IO.MemoryStream = New System.IO.MemoryStream()
                    Dim s2 As System.IO.MemoryStream = New System.IO.MemoryStream()
                    Try 
                        Dim schema As System.Xml.Schema.XmlSchema = Nothing
                        dsSchema.Write(s1)
                        Dim schemas As System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                        Do While schemas.MoveNext
                            schema = CType(schemas.Current,System.Xml.Schema.XmlSchema)
                            s2.SetLength(0)
                            schema.Write(s2)
                            If (s1.Length = s2.Length) Then
                                s1.Position = 0
                                s2.Position = 0
                                
                                ' Stops at the first differing byte pair or at the end of s1, and
                                ' reaching the end counts as a match.
                                Do While ((s1.Position <> s1.Length)  _
                                            AndAlso (s1.ReadByte = s2.ReadByte))
                                    
                                    
                                Loop
                                If (s1.Position = s1.Length) Then
                                    Return type
                                End If
                            End If
                            
                        Loop
                    Finally
                        ' Closing both streams in Finally covers the early Return as well.
                        If (Not (s1) Is Nothing) Then
                            s1.Close
                        End If
                        If (Not (s2) Is Nothing) Then
                            s2.Close
                        End If
                    End Try
                End If
                ' Adds the dataset schema when no candidate passed or none existed.
                xs.Add(dsSchema)
                Return type
            End Function
        End Class
        
        ''' <summary>
        ''' Typed row of the track table, holding ten string values, with the same pattern as
        ''' AlbumRow and DetailRow: a cast that turns a DBNull into StrongTypingException, setters
        ''' through the cached columns, and a null test and null setter per column.
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public NotInheritable Class TrackRow
            Inherits System.Data.DataRow
            
            ''' <summary>
            ''' Owning track table, cast once at construction.
            ''' </summary>
            Private tableTrack As TrackTable
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
                MyBase.New(rb)
                ' The cast holds because TrackTable.NewRowFromBuilder passes a builder from a
                ' TrackTable.
                Me.tableTrack = CType(Me.Table,TrackTable)
            End Sub
            
            ''' <summary>
            ''' Value at index 0 (column01), argument 1 of AddTrackRow. DBNull throws
            ''' StrongTypingException, so test IsColumn01Null first.
            ''' </summary>
            Public Function GetColumn01() As String
                Try 
                    Return CType(Me(Me.tableTrack.GetColumn01Column()),String)
                Catch e As System.InvalidCastException
                    ' The message comes from a StringDecryptor.DecryptString key, and the original
                    ' cast failure is kept as the inner exception.
                    Throw New System.Data.StrongTypingException(StringDecryptor.DecryptString(493857753), e)
                End Try
            End Function
            
            ''' <summary>
            ''' Writes index 0; for a row already in the table, the typed changing and changed
            ''' handlers receive Action Change.
            ''' </summary>
            Public Sub SetColumn01(ByVal value As String)
                Me(Me.tableTrack.GetColumn01Column()) = value
            End Sub
            
            ''' <summary>
            ''' Value at index 1 (column02), argument 2 of AddTrackRow; DBNull makes it throw.
            ''' </summary>
            Public Function GetColumn02() As String
                Try 
                    Return CType(Me(Me.tableTrack.GetColumn02Column()),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException(StringDecryptor.DecryptString(493857537), e)
                End Try
            End Function
            
            Public Sub SetColumn02(ByVal value As String)
                Me(Me.tableTrack.GetColumn02Column()) = value
            End Sub
            
            ''' <summary>
            ''' Value at index 2 (column03), argument 3 of AddTrackRow; DBNull makes it throw.
            ''' </summary>
            Public Function GetColumn03() As String
                Try 
                    Return CType(Me(Me.tableTrack.GetColumn03Column()),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException(StringDecryptor.DecryptString(493857606), e)
                End Try
            End Function
            
            Public Sub SetColumn03(ByVal value As String)
                Me(Me.tableTrack.GetColumn03Column()) = value
            End Sub
            
            ''' <summary>
            ''' Value at index 3 (column04), argument 4 of AddTrackRow; DBNull makes it throw.
            ''' </summary>
            Public Function GetColumn04() As String
                Try 
                    Return CType(Me(Me.tableTrack.GetColumn04Column()),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException(StringDecryptor.DecryptString(493856900), e)
                End Try
            End Function
            
            Public Sub SetColumn04(ByVal value As String)
                Me(Me.tableTrack.GetColumn04Column()) = value
            End Sub
            
            ''' <summary>
            ''' Value at index 4 (column05), argument 5 of AddTrackRow; DBNull makes it throw.
            ''' </summary>
            Public Function GetColumn05() As String
                Try 
                    Return CType(Me(Me.tableTrack.GetColumn05Column()),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException(StringDecryptor.DecryptString(493856965), e)
                End Try
            End Function
            
            Public Sub SetColumn05(ByVal value As String)
                Me(Me.tableTrack.GetColumn05Column()) = value
            End Sub
            
            ''' <summary>
            ''' Value at index 5 (column06), argument 6 of AddTrackRow; DBNull makes it throw.
            ''' </summary>
            Public Function GetColumn06() As String
                Try 
                    Return CType(Me(Me.tableTrack.GetColumn06Column()),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException(StringDecryptor.DecryptString(493856779), e)
                End Try
            End Function
            
            Public Sub SetColumn06(ByVal value As String)
                Me(Me.tableTrack.GetColumn06Column()) = value
            End Sub
            
            ''' <summary>
            ''' Value at index 6 (column07), argument 7 of AddTrackRow; DBNull makes it throw.
            ''' </summary>
            Public Function GetColumn07() As String
                Try 
                    Return CType(Me(Me.tableTrack.GetColumn07Column()),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException(StringDecryptor.DecryptString(493856845), e)
                End Try
            End Function
            
            Public Sub SetColumn07(ByVal value As String)
                Me(Me.tableTrack.GetColumn07Column()) = value
            End Sub
            
            ''' <summary>
            ''' Value at index 7 (column08), argument 8 of AddTrackRow; DBNull makes it throw.
            ''' </summary>
            Public Function GetColumn08() As String
                Try 
                    Return CType(Me(Me.tableTrack.GetColumn08Column()),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException(StringDecryptor.DecryptString(493857201), e)
                End Try
            End Function
            
            Public Sub SetColumn08(ByVal value As String)
                Me(Me.tableTrack.GetColumn08Column()) = value
            End Sub
            
            ''' <summary>
            ''' Value at index 8 (column09), argument 9 of AddTrackRow; DBNull makes it throw.
            ''' </summary>
            Public Function GetColumn09() As String
                Try 
                    Return CType(Me(Me.tableTrack.GetColumn09Column()),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException(StringDecryptor.DecryptString(493857270), e)
                End Try
            End Function
            
            Public Sub SetColumn09(ByVal value As String)
                Me(Me.tableTrack.GetColumn09Column()) = value
            End Sub
            
            ''' <summary>
            ''' Value at index 9 (column10), the last argument of AddTrackRow; DBNull makes it
            ''' throw.
            ''' </summary>
            Public Function GetColumn10() As String
                Try 
                    Return CType(Me(Me.tableTrack.GetColumn10Column()),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException(StringDecryptor.DecryptString(493857082), e)
                End Try
            End Function
            
            Public Sub SetColumn10(ByVal value As String)
                Me(Me.tableTrack.GetColumn10Column()) = value
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsColumn01Null() As Boolean
                Return Me.IsNull(Me.tableTrack.GetColumn01Column())
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetColumn01Null()
                Me(Me.tableTrack.GetColumn01Column()) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsColumn02Null() As Boolean
                Return Me.IsNull(Me.tableTrack.GetColumn02Column())
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetColumn02Null()
                Me(Me.tableTrack.GetColumn02Column()) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsColumn03Null() As Boolean
                Return Me.IsNull(Me.tableTrack.GetColumn03Column())
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetColumn03Null()
                Me(Me.tableTrack.GetColumn03Column()) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsColumn04Null() As Boolean
                Return Me.IsNull(Me.tableTrack.GetColumn04Column())
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetColumn04Null()
                Me(Me.tableTrack.GetColumn04Column()) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsColumn05Null() As Boolean
                Return Me.IsNull(Me.tableTrack.GetColumn05Column())
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetColumn05Null()
                Me(Me.tableTrack.GetColumn05Column()) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsColumn06Null() As Boolean
                Return Me.IsNull(Me.tableTrack.GetColumn06Column())
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetColumn06Null()
                Me(Me.tableTrack.GetColumn06Column()) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsColumn07Null() As Boolean
                Return Me.IsNull(Me.tableTrack.GetColumn07Column())
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetColumn07Null()
                Me(Me.tableTrack.GetColumn07Column()) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsColumn08Null() As Boolean
                Return Me.IsNull(Me.tableTrack.GetColumn08Column())
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetColumn08Null()
                Me(Me.tableTrack.GetColumn08Column()) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsColumn09Null() As Boolean
                Return Me.IsNull(Me.tableTrack.GetColumn09Column())
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetColumn09Null()
                Me(Me.tableTrack.GetColumn09Column()) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsColumn10Null() As Boolean
                Return Me.IsNull(Me.tableTrack.GetColumn10Column())
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetColumn10Null()
                Me(Me.tableTrack.GetColumn10Column()) = System.Convert.DBNull
            End Sub
        End Class
        
        ''' <summary>
        ''' Signature of the typed album handlers that AlbumTable stores and invokes from its On…
        ''' overrides; the sender is the table.
        ''' </summary>
        Public Delegate Sub AlbumRowChangeEventHandler(ByVal sender As Object, ByVal e As AlbumRowChangeEventArgs)
        
        ''' <summary>
        ''' Signature of the typed track handlers; the sender is the TrackTable that raised the
        ''' event.
        ''' </summary>
        Public Delegate Sub TrackRowChangeEventHandler(ByVal sender As Object, ByVal e As TrackRowChangeEventArgs)
        
        ''' <summary>
        ''' Signature of the typed detail handlers; the sender is the DetailTable that raised the
        ''' event.
        ''' </summary>
        Public Delegate Sub DetailRowChangeEventHandler(ByVal sender As Object, ByVal e As DetailRowChangeEventArgs)
    End Class
End Namespace
