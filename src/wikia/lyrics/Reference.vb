' Defines the result types used by a SOAP client for a lyrics web service. Each CompletedEventArgs
' class keeps the object array produced by one asynchronous call, and the base class keeps that
' call's error, cancellation flag and user state. Each property first calls
' RaiseExceptionIfNecessary and then casts one fixed position of the array. As a result, a failed
' or cancelled call throws on every property read instead of returning partial data. LyricsResult
' is a plain data class that is serialized as a SOAP-encoded type.
Namespace wikia.lyrics

    ''' <summary>
    ''' Completion data for checkSongExists; the only value is a Boolean at position 0.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Class checkSongExistsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Holds the call's values in the positions the properties read; the properties never check
        ''' its length, so a shorter array makes a property throw IndexOutOfRangeException.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend means only code in this assembly can build these objects; the exception,
        ''' cancellation flag and user state go to AsyncCompletedEventArgs.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                ' Throws InvalidOperationException if the call was cancelled, or
                ' TargetInvocationException wrapping Error if it failed, before the results array
                ' is read.
                Me.RaiseExceptionIfNecessary()
                ' A Nothing entry converts to False rather than throwing.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion data for getAlbum, with seven positions: Result at 0, then artist, album, year,
    ''' imgUrl, url and songs at 1 through 6.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class getAlbumCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property

        Public ReadOnly Property artist() As String
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(1), String)
            End Get
        End Property

        Public ReadOnly Property album() As String
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(2), String)
            End Get
        End Property

        ''' <summary>
        ''' CType converts a Nothing entry to 0, and converts a numeric string at run time.
        ''' </summary>
        Public ReadOnly Property year() As Integer
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(3), Integer)
            End Get
        End Property

        Public ReadOnly Property imgUrl() As String
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(4), String)
            End Get
        End Property

        Public ReadOnly Property url() As String
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(5), String)
            End Get
        End Property

        Public ReadOnly Property songs() As String()
            Get
                Me.RaiseExceptionIfNecessary()
                ' The stored array is returned as is, so changes made by the caller are visible to
                ' later reads of this property.
                Return CType(Me.results(6), String())
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion data for getArtist: a string array at position 0 and the artist name at position
    ''' 1.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Class getArtistCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String()
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String())
            End Get
        End Property

        Public ReadOnly Property artist() As String
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(1), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion data for getHometown, with three strings: Result, state and hometown at positions
    ''' 0, 1 and 2.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Class getHometownCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property

        Public ReadOnly Property state() As String
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(1), String)
            End Get
        End Property

        Public ReadOnly Property hometown() As String
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(2), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion data for getSong; position 0 is cast to LyricsResult, and the cast fails with
    ''' InvalidCastException if it holds another type.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Class getSongCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As LyricsResult
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), LyricsResult)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same layout as getSongCompletedEventArgs, with a single LyricsResult at position 0, for the
    ''' getSongResult operation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class getSongResultCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As LyricsResult
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), LyricsResult)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion data for getSOTD; its single result at position 0 is cast to SOTDResult.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class getSOTDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As SOTDResult
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), SOTDResult)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion data for getTopSongs; a string array at position 0 is returned without copying.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class getTopSongsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String()
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String())
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The SoapType attribute ties this class to the urn:LyricWiki namespace when XML serialization
    ''' uses SOAP encoding; Serializable also allows binary serialization of its four string fields.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.Xml.Serialization.SoapTypeAttribute([Namespace]:="urn:LyricWiki")> _
    Public Class LyricsResult

        ''' <summary>
        ''' Backing fields for the four properties below; none is initialized, so each reads Nothing
        ''' until it is set.
        ''' </summary>
        Private artistField As String

        Private songField As String

        Private lyricsField As String

        Private urlField As String

        ''' <summary>
        ''' Getters and setters store values without validation, so Nothing and empty strings pass
        ''' through unchanged.
        ''' </summary>
        Public Property artist() As String
            Get
                Return Me.artistField
            End Get
            Set(ByVal value As String)
                Me.artistField = value
            End Set
        End Property

        Public Property song() As String
            Get
                Return Me.songField
            End Get
            Set(ByVal value As String)
                Me.songField = value
            End Set
        End Property

        Public Property lyrics() As String
            Get
                Return Me.lyricsField
            End Get
            Set(ByVal value As String)
                Me.lyricsField = value
            End Set
        End Property

        Public Property url() As String
            Get
                Return Me.urlField
            End Get
            Set(ByVal value As String)
                Me.urlField = value
            End Set
        End Property
    End Class

End Namespace
