' Defines the data records and completion payloads used for calls to a SOAP lyrics service in the
' urn:LyricWiki namespace. SongResult and SOTDResult are plain field-backed records that XML
' serialization fills from SOAP messages, and none of their properties validate anything. Each
' CompletedEventArgs class receives the raw results array of one finished asynchronous call, along
' with its error, its cancel flag and the caller's state, and its properties read fixed slots of
' that array. Every getter first calls RaiseExceptionIfNecessary, so reading a value after a
' failed or cancelled call throws instead of returning data. Option Strict Off lets the CType
' calls below use Visual Basic's looser runtime conversions on Object values.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wikia.lyrics
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.SoapTypeAttribute([Namespace]:="urn:LyricWiki")>  _
    Public Class SongResult
        
        ''' <summary>
        ''' Backing field for artist; it stays Nothing until the serializer or a caller sets it, and
        ''' nothing here trims or checks the value.
        ''' </summary>
        Private artistField As String
        
        Private songField As String
        
        '''<remarks/>
        Public Property artist() As String
            Get
                Return Me.artistField
            End Get
            Set
                Me.artistField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property song() As String
            Get
                Return Me.songField
            End Get
            Set
                Me.songField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.SoapTypeAttribute([Namespace]:="urn:LyricWiki")>  _
    Public Class SOTDResult
        
        ''' <summary>
        ''' The five fields of SOTDResult are independent, so setting one never touches another, and
        ''' a partly filled message leaves the rest as Nothing.
        ''' </summary>
        Private artistField As String
        
        Private songField As String
        
        Private nominatedByField As String
        
        Private reasonField As String
        
        ''' <summary>
        ''' Holds the whole lyrics text as one String; no length limit or line handling is applied
        ''' here.
        ''' </summary>
        Private lyricsField As String
        
        '''<remarks/>
        Public Property artist() As String
            Get
                Return Me.artistField
            End Get
            Set
                Me.artistField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property song() As String
            Get
                Return Me.songField
            End Get
            Set
                Me.songField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property nominatedBy() As String
            Get
                Return Me.nominatedByField
            End Get
            Set
                Me.nominatedByField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property reason() As String
            Get
                Return Me.reasonField
            End Get
            Set
                Me.reasonField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property lyrics() As String
            Get
                Return Me.lyricsField
            End Get
            Set
                Me.lyricsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class searchArtistsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the call's reply values by reference: the array is not copied, so later changes to
        ''' it by whoever passed it show up in Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly can build these arguments; the base constructor
        ''' keeps exception, cancelled and userState for RaiseExceptionIfNecessary to check later.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String()
            Get
                ' Throws a TargetInvocationException wrapping the stored exception if the call
                ' failed, or an InvalidOperationException if it was cancelled, so a handler must
                ' check Error and Cancelled first or be ready to catch.
                Me.RaiseExceptionIfNecessary
                ' Slot 0 holds the whole reply; a Nothing slot yields Nothing, and any value that
                ' is not a String array throws InvalidCastException.
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class searchSongsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As SongResult
            Get
                Me.RaiseExceptionIfNecessary
                ' Uses the same single-slot pattern as searchArtistsCompletedEventArgs, but the
                ' reply is one SongResult rather than an array, so an empty search gives Nothing,
                ' not an empty list.
                Return CType(Me.results(0),SongResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class searchAlbumsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String()
            Get
                Me.RaiseExceptionIfNecessary
                ' Uses the same slot-0 String array read as
                ' searchArtistsCompletedEventArgs.Result; a null or short results array throws
                ' here rather than in the constructor.
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class postArtistCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' This reply carries several values, and the array's order decides which property sees
        ''' which value, so the indexes below must match the order in which the caller filled it.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 0 is the Boolean outcome; a Nothing slot converts to False rather than
                ' throwing, and a value that cannot convert throws InvalidCastException.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property artist() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' artist comes from slot 1, so an array with fewer than two elements throws
                ' IndexOutOfRangeException on this read, even when Result worked.
                Return CType(Me.results(1),String)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property message() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' message is slot 2 and the last one for this reply; for the array {True, "X",
                ' "ok"}, Result is True, artist is "X" and message is "ok".
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class postAlbumCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 0 again holds the Boolean outcome, shared with the other post replies, but
                ' this reply is the longest and needs all five slots filled.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property artist() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property album() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' album sits in slot 2, where postArtist keeps its message, so the two argument
                ' types cannot share a results layout.
                Return CType(Me.results(2),String)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property year() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' year is slot 3; CType turns a numeric String such as "1999" into 1999 and
                ' Nothing into 0, but a non-numeric value throws InvalidCastException.
                Return CType(Me.results(3),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property message() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' message moves to slot 4 here, after year, so a full reply looks like {True,
                ' artist, album, year, message}.
                Return CType(Me.results(4),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class postSongCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Same outcome read as the other post replies: False for Nothing, an exception for
                ' anything that cannot convert to Boolean.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property artist() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property song() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' song takes slot 2, which pushes message to slot 3 for this reply.
                Return CType(Me.results(2),String)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property message() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Reading index 2 here, as postArtistCompletedEventArgs does for message, would
                ' return the song name instead of the message.
                Return CType(Me.results(3),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class postSong_flagsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the same four-slot layout as postSongCompletedEventArgs, so both need arrays laid
        ''' out as {outcome, artist, song, message}.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Converts slot 0 exactly as postSongCompletedEventArgs.Result does; nothing in
                ' this class reads any slot beyond index 3.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property artist() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property song() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property message() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Each read repeats RaiseExceptionIfNecessary and nothing is cached between reads,
                ' so even message throws again on every access after a failed call.
                Return CType(Me.results(3),String)
            End Get
        End Property
    End Class
    
End Namespace
