' Wraps a SOAP-RPC web service in the urn:LyricWiki namespace as a client class derived from
' SoapHttpClientProtocol, offering lookups, searches and posts of artist, album and song data.
' Each operation comes in three parts: a blocking function that calls Invoke and unpacks the
' returned object array, a pair of Async overloads that call InvokeAsync with a completion
' delegate created on first use, and a private handler that wraps the InvokeCompletedEventArgs in
' a typed event-args object and raises the matching Completed event. The Url and
' UseDefaultCredentials properties hide the base ones and share one flag. Through that flag,
' default credentials switched on for a localhost endpoint are switched off again when the address
' moves to another host, unless the caller chose the credential setting themselves.
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wikia.lyrics
    
    ''' <summary>
    ''' The binding name and the urn:LyricWiki namespace here, and on each method attribute below,
    ''' must match the service description for the SOAP messages to be accepted. DebuggerStepThrough
    ''' makes the debugger step over this class's code.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="LyricWikiBinding", [Namespace]:="urn:LyricWiki")>  _
    Public Class LyricWiki
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each of these OperationCompleted fields holds the callback handed to InvokeAsync for one
        ''' operation. It stays Nothing until that operation's first async call and is reused on
        ''' every later call.
        ''' </summary>
        Private checkSongExistsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private searchArtistsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private searchAlbumsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private searchSongsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getSOTDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getSongOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getSongResultOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getArtistOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getAlbumOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getHometownOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getTopSongsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private postArtistOperationCompleted As System.Threading.SendOrPostCallback
        
        Private postAlbumOperationCompleted As System.Threading.SendOrPostCallback
        
        Private postSongOperationCompleted As System.Threading.SendOrPostCallback
        
        Private postSong_flagsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only when the constructor itself switched on default credentials for a localhost
        ''' URL. It becomes true for a non-local starting URL or for any assignment through the
        ''' UseDefaultCredentials property. The Url setter reads it to decide whether it may switch
        ''' the credentials off again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' The endpoint address comes from application settings, so changing the service
            ' location needs no code change. The assignment goes through the shadowed Url setter
            ' below.
            Me.Url = Global.Mp3TagExpress.My.MySettings.Default.Mp3TagExpress_com_wikia_lyrics_LyricWiki
            ' For example, a settings URL with host localhost and port 8080 passes the check (8080
            ' >= 1024), so default credentials are switched on. The flag is left false so that a
            ' later move to a remote host can undo this.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local starting URL, the flag is set true at once, so later Url changes
                ' never alter UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows only hides the base property. Code that sets Url through a
        ''' SoapHttpClientProtocol-typed reference reaches the base property directly and skips the
        ''' credential check below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the current address is a localhost one, the
                ' credentials were switched on by the constructor rather than by the caller, and
                ' the new address is not local. Otherwise default credentials picked for a local
                ' endpoint would stay on for a remote one.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes to MyBase rather than Me so that the explicit-set flag is not
                    ' turned true. A later move back to localhost does not switch the credentials
                    ' back on.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The address is stored only after the check, because the check must read the old
                ' value from MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any assignment marks the choice as the caller's, including setting false. From
                ' then on the Url setter leaves UseDefaultCredentials untouched.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event checkSongExistsCompleted As checkSongExistsCompletedEventHandler
        
        '''<remarks/>
        Public Event searchArtistsCompleted As searchArtistsCompletedEventHandler
        
        '''<remarks/>
        Public Event searchAlbumsCompleted As searchAlbumsCompletedEventHandler
        
        '''<remarks/>
        Public Event searchSongsCompleted As searchSongsCompletedEventHandler
        
        '''<remarks/>
        Public Event getSOTDCompleted As getSOTDCompletedEventHandler
        
        '''<remarks/>
        Public Event getSongCompleted As getSongCompletedEventHandler
        
        '''<remarks/>
        Public Event getSongResultCompleted As getSongResultCompletedEventHandler
        
        '''<remarks/>
        Public Event getArtistCompleted As getArtistCompletedEventHandler
        
        '''<remarks/>
        Public Event getAlbumCompleted As getAlbumCompletedEventHandler
        
        '''<remarks/>
        Public Event getHometownCompleted As getHometownCompletedEventHandler
        
        '''<remarks/>
        Public Event getTopSongsCompleted As getTopSongsCompletedEventHandler
        
        '''<remarks/>
        Public Event postArtistCompleted As postArtistCompletedEventHandler
        
        '''<remarks/>
        Public Event postAlbumCompleted As postAlbumCompletedEventHandler
        
        '''<remarks/>
        Public Event postSongCompleted As postSongCompletedEventHandler
        
        '''<remarks/>
        Public Event postSong_flagsCompleted As postSong_flagsCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:LyricWiki#checkSongExists", RequestNamespace:="urn:LyricWiki", ResponseNamespace:="urn:LyricWiki")>  _
        Public Function checkSongExists(ByVal artist As String, ByVal song As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Boolean
            ' Invoke sends the array as the RPC parameters in the order of this function's
            ' parameters and returns an array whose element 0 is the return value. A SOAP fault or
            ' transport error surfaces as an exception from Invoke, not as a False result.
            Dim results() As Object = Me.Invoke("checkSongExists", New Object() {artist, song})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub checkSongExistsAsync(ByVal artist As String, ByVal song As String)
            ' Passing Nothing as userState means the Completed event carries no caller token, and
            ' CancelAsync has no distinct object to single out this call.
            Me.checkSongExistsAsync(artist, song, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub checkSongExistsAsync(ByVal artist As String, ByVal song As String, ByVal userState As Object)
            ' The delegate is created once per instance and reused, so repeated async calls do not
            ' allocate a new callback each time.
            If (Me.checkSongExistsOperationCompleted Is Nothing) Then
                Me.checkSongExistsOperationCompleted = AddressOf Me.OncheckSongExistsOperationCompleted
            End If
            ' InvokeAsync returns at once. Under the event-based async pattern, the callback runs
            ' on the synchronization context captured when the call was made, such as the UI
            ' thread in a forms application.
            Me.InvokeAsync("checkSongExists", New Object() {artist, song}, Me.checkSongExistsOperationCompleted, userState)
        End Sub
        
        Private Sub OncheckSongExistsOperationCompleted(ByVal arg As Object)
            ' This tests the hidden field Visual Basic declares behind the
            ' checkSongExistsCompleted event. If no handler is attached, the result is discarded,
            ' and so is any error.
            If (Not (Me.checkSongExistsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through unchanged. Handlers
                ' should check Error and Cancelled before reading the result from the typed args.
                RaiseEvent checkSongExistsCompleted(Me, New checkSongExistsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:LyricWiki#searchArtists", RequestNamespace:="urn:LyricWiki", ResponseNamespace:="urn:LyricWiki")>  _
        Public Function searchArtists(ByVal searchString As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String()
            Dim results() As Object = Me.Invoke("searchArtists", New Object() {searchString})
            ' The result is the first element cast to a string array. If the service returns no
            ' array, the cast yields Nothing rather than an empty array.
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Overloads Sub searchArtistsAsync(ByVal searchString As String)
            Me.searchArtistsAsync(searchString, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub searchArtistsAsync(ByVal searchString As String, ByVal userState As Object)
            If (Me.searchArtistsOperationCompleted Is Nothing) Then
                Me.searchArtistsOperationCompleted = AddressOf Me.OnsearchArtistsOperationCompleted
            End If
            Me.InvokeAsync("searchArtists", New Object() {searchString}, Me.searchArtistsOperationCompleted, userState)
        End Sub
        
        Private Sub OnsearchArtistsOperationCompleted(ByVal arg As Object)
            If (Not (Me.searchArtistsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent searchArtistsCompleted(Me, New searchArtistsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:LyricWiki#searchAlbums", RequestNamespace:="urn:LyricWiki", ResponseNamespace:="urn:LyricWiki")>  _
        Public Function searchAlbums(ByVal artist As String, ByVal album As String, ByVal year As Integer) As <System.Xml.Serialization.SoapElementAttribute("return")> String()
            ' The year goes out as an integer RPC parameter next to the two strings. The array
            ' order must follow this function's parameter order.
            Dim results() As Object = Me.Invoke("searchAlbums", New Object() {artist, album, year})
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Overloads Sub searchAlbumsAsync(ByVal artist As String, ByVal album As String, ByVal year As Integer)
            Me.searchAlbumsAsync(artist, album, year, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub searchAlbumsAsync(ByVal artist As String, ByVal album As String, ByVal year As Integer, ByVal userState As Object)
            If (Me.searchAlbumsOperationCompleted Is Nothing) Then
                Me.searchAlbumsOperationCompleted = AddressOf Me.OnsearchAlbumsOperationCompleted
            End If
            Me.InvokeAsync("searchAlbums", New Object() {artist, album, year}, Me.searchAlbumsOperationCompleted, userState)
        End Sub
        
        Private Sub OnsearchAlbumsOperationCompleted(ByVal arg As Object)
            If (Not (Me.searchAlbumsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent searchAlbumsCompleted(Me, New searchAlbumsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:LyricWiki#searchSongs", RequestNamespace:="urn:LyricWiki", ResponseNamespace:="urn:LyricWiki")>  _
        Public Function searchSongs(ByVal artist As String, ByVal song As String) As <System.Xml.Serialization.SoapElementAttribute("return")> SongResult
            ' The whole first result element is cast to SongResult, whose fields come from XML
            ' serialization of the response.
            Dim results() As Object = Me.Invoke("searchSongs", New Object() {artist, song})
            Return CType(results(0),SongResult)
        End Function
        
        '''<remarks/>
        Public Overloads Sub searchSongsAsync(ByVal artist As String, ByVal song As String)
            Me.searchSongsAsync(artist, song, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub searchSongsAsync(ByVal artist As String, ByVal song As String, ByVal userState As Object)
            If (Me.searchSongsOperationCompleted Is Nothing) Then
                Me.searchSongsOperationCompleted = AddressOf Me.OnsearchSongsOperationCompleted
            End If
            Me.InvokeAsync("searchSongs", New Object() {artist, song}, Me.searchSongsOperationCompleted, userState)
        End Sub
        
        Private Sub OnsearchSongsOperationCompleted(ByVal arg As Object)
            If (Not (Me.searchSongsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent searchSongsCompleted(Me, New searchSongsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:LyricWiki#getSOTD", RequestNamespace:="urn:LyricWiki", ResponseNamespace:="urn:LyricWiki")>  _
        Public Function getSOTD() As <System.Xml.Serialization.SoapElementAttribute("return")> SOTDResult
            ' New Object(-1) {} builds an array with upper bound -1, which is length 0, so the
            ' call sends no parameters at all.
            Dim results() As Object = Me.Invoke("getSOTD", New Object(-1) {})
            Return CType(results(0),SOTDResult)
        End Function
        
        '''<remarks/>
        Public Overloads Sub getSOTDAsync()
            Me.getSOTDAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub getSOTDAsync(ByVal userState As Object)
            If (Me.getSOTDOperationCompleted Is Nothing) Then
                Me.getSOTDOperationCompleted = AddressOf Me.OngetSOTDOperationCompleted
            End If
            ' The async form sends the same empty parameter array. Only the userState
            ' distinguishes one pending call from another.
            Me.InvokeAsync("getSOTD", New Object(-1) {}, Me.getSOTDOperationCompleted, userState)
        End Sub
        
        Private Sub OngetSOTDOperationCompleted(ByVal arg As Object)
            If (Not (Me.getSOTDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getSOTDCompleted(Me, New getSOTDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:LyricWiki#getSong", RequestNamespace:="urn:LyricWiki", ResponseNamespace:="urn:LyricWiki")>  _
        Public Function getSong(ByVal artist As String, ByVal song As String) As <System.Xml.Serialization.SoapElementAttribute("return")> LyricsResult
            ' The return element is named "return", unlike getSongResult below, which maps the
            ' element "songResult" into the same LyricsResult type.
            Dim results() As Object = Me.Invoke("getSong", New Object() {artist, song})
            Return CType(results(0),LyricsResult)
        End Function
        
        '''<remarks/>
        Public Overloads Sub getSongAsync(ByVal artist As String, ByVal song As String)
            Me.getSongAsync(artist, song, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub getSongAsync(ByVal artist As String, ByVal song As String, ByVal userState As Object)
            If (Me.getSongOperationCompleted Is Nothing) Then
                Me.getSongOperationCompleted = AddressOf Me.OngetSongOperationCompleted
            End If
            Me.InvokeAsync("getSong", New Object() {artist, song}, Me.getSongOperationCompleted, userState)
        End Sub
        
        Private Sub OngetSongOperationCompleted(ByVal arg As Object)
            If (Not (Me.getSongCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getSongCompleted(Me, New getSongCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:LyricWiki#getSongResult", RequestNamespace:="urn:LyricWiki", ResponseNamespace:="urn:LyricWiki")>  _
        Public Function getSongResult(ByVal artist As String, ByVal song As String) As <System.Xml.Serialization.SoapElementAttribute("songResult")> LyricsResult
            ' Apart from the response element name set by the SoapElement attribute, this is
            ' called the same way as getSong.
            Dim results() As Object = Me.Invoke("getSongResult", New Object() {artist, song})
            Return CType(results(0),LyricsResult)
        End Function
        
        '''<remarks/>
        Public Overloads Sub getSongResultAsync(ByVal artist As String, ByVal song As String)
            Me.getSongResultAsync(artist, song, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub getSongResultAsync(ByVal artist As String, ByVal song As String, ByVal userState As Object)
            If (Me.getSongResultOperationCompleted Is Nothing) Then
                Me.getSongResultOperationCompleted = AddressOf Me.OngetSongResultOperationCompleted
            End If
            Me.InvokeAsync("getSongResult", New Object() {artist, song}, Me.getSongResultOperationCompleted, userState)
        End Sub
        
        Private Sub OngetSongResultOperationCompleted(ByVal arg As Object)
            If (Not (Me.getSongResultCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getSongResultCompleted(Me, New getSongResultCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:LyricWiki#getArtist", RequestNamespace:="urn:LyricWiki", ResponseNamespace:="urn:LyricWiki")>  _
        Public Function getArtist(ByRef artist As String) As <System.Xml.Serialization.SoapElementAttribute("albums")> String()
            ' Because artist is ByRef, the response array holds the return value at index 0 and
            ' the returned artist value at index 1. The caller's variable is overwritten with
            ' whatever the service sends back.
            Dim results() As Object = Me.Invoke("getArtist", New Object() {artist})
            artist = CType(results(1),String)
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Overloads Sub getArtistAsync(ByVal artist As String)
            Me.getArtistAsync(artist, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub getArtistAsync(ByVal artist As String, ByVal userState As Object)
            If (Me.getArtistOperationCompleted Is Nothing) Then
                Me.getArtistOperationCompleted = AddressOf Me.OngetArtistOperationCompleted
            End If
            ' The async form takes artist by value, so no caller variable is updated. The returned
            ' artist value travels only in the Results array given to getArtistCompletedEventArgs.
            Me.InvokeAsync("getArtist", New Object() {artist}, Me.getArtistOperationCompleted, userState)
        End Sub
        
        Private Sub OngetArtistOperationCompleted(ByVal arg As Object)
            If (Not (Me.getArtistCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getArtistCompleted(Me, New getArtistCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:LyricWiki#getAlbum", RequestNamespace:="urn:LyricWiki", ResponseNamespace:="urn:LyricWiki")>  _
        Public Function getAlbum(ByRef artist As String, ByRef album As String, ByRef year As Integer, ByRef imgUrl As String, ByRef url As String, ByRef songs() As String) As <System.Xml.Serialization.SoapElementAttribute("amazonLink")> String
            ' Only artist, album and year are sent. imgUrl, url and songs are output-only ByRef
            ' parameters whose incoming values are ignored. Results index 0 is the return string
            ' and indexes 1 to 6 follow the ByRef parameters in declaration order.
            Dim results() As Object = Me.Invoke("getAlbum", New Object() {artist, album, year})
            artist = CType(results(1),String)
            album = CType(results(2),String)
            ' A year the service changes in its response replaces the caller's value, so the
            ' caller's variable may differ after the call from what was sent.
            year = CType(results(3),Integer)
            imgUrl = CType(results(4),String)
            ' Inside this function the parameter named url hides the class's Url property, because
            ' Visual Basic names are case-insensitive. Code added here must write Me.Url to reach
            ' the endpoint address.
            url = CType(results(5),String)
            songs = CType(results(6),String())
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub getAlbumAsync(ByVal artist As String, ByVal album As String, ByVal year As Integer)
            Me.getAlbumAsync(artist, album, year, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub getAlbumAsync(ByVal artist As String, ByVal album As String, ByVal year As Integer, ByVal userState As Object)
            If (Me.getAlbumOperationCompleted Is Nothing) Then
                Me.getAlbumOperationCompleted = AddressOf Me.OngetAlbumOperationCompleted
            End If
            ' As with getArtist, the async form cannot fill the output parameters. All six
            ' returned values are in the event args' Results array at the same indexes as above.
            Me.InvokeAsync("getAlbum", New Object() {artist, album, year}, Me.getAlbumOperationCompleted, userState)
        End Sub
        
        Private Sub OngetAlbumOperationCompleted(ByVal arg As Object)
            If (Not (Me.getAlbumCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getAlbumCompleted(Me, New getAlbumCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:LyricWiki#getHometown", RequestNamespace:="urn:LyricWiki", ResponseNamespace:="urn:LyricWiki")>  _
        Public Function getHometown(ByVal artist As String, ByRef state As String, ByRef hometown As String) As <System.Xml.Serialization.SoapElementAttribute("country")> String
            ' Only the artist is sent. State and hometown are filled from results 1 and 2, and the
            ' country element at index 0 is the function's return value.
            Dim results() As Object = Me.Invoke("getHometown", New Object() {artist})
            state = CType(results(1),String)
            hometown = CType(results(2),String)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub getHometownAsync(ByVal artist As String)
            Me.getHometownAsync(artist, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub getHometownAsync(ByVal artist As String, ByVal userState As Object)
            If (Me.getHometownOperationCompleted Is Nothing) Then
                Me.getHometownOperationCompleted = AddressOf Me.OngetHometownOperationCompleted
            End If
            Me.InvokeAsync("getHometown", New Object() {artist}, Me.getHometownOperationCompleted, userState)
        End Sub
        
        Private Sub OngetHometownOperationCompleted(ByVal arg As Object)
            If (Not (Me.getHometownCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getHometownCompleted(Me, New getHometownCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:LyricWiki#getTopSongs", RequestNamespace:="urn:LyricWiki", ResponseNamespace:="urn:LyricWiki")>  _
        Public Function getTopSongs(ByVal limit As String) As <System.Xml.Serialization.SoapElementAttribute("topSongs")> String()
            ' The limit goes out as a string parameter, not a number, so the caller formats it.
            Dim results() As Object = Me.Invoke("getTopSongs", New Object() {limit})
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Overloads Sub getTopSongsAsync(ByVal limit As String)
            Me.getTopSongsAsync(limit, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub getTopSongsAsync(ByVal limit As String, ByVal userState As Object)
            If (Me.getTopSongsOperationCompleted Is Nothing) Then
                Me.getTopSongsOperationCompleted = AddressOf Me.OngetTopSongsOperationCompleted
            End If
            Me.InvokeAsync("getTopSongs", New Object() {limit}, Me.getTopSongsOperationCompleted, userState)
        End Sub
        
        Private Sub OngetTopSongsOperationCompleted(ByVal arg As Object)
            If (Not (Me.getTopSongsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getTopSongsCompleted(Me, New getTopSongsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:LyricWiki#postArtist", RequestNamespace:="urn:LyricWiki", ResponseNamespace:="urn:LyricWiki")>  _
        Public Function postArtist(ByVal overwriteIfExists As Boolean, ByRef artist As String, ByVal albums() As String, ByRef message As String) As <System.Xml.Serialization.SoapElementAttribute("dataUsed")> Boolean
            ' Results index 1 replaces the caller's artist and index 2 fills message. The Boolean
            ' return is read from the dataUsed element at index 0.
            Dim results() As Object = Me.Invoke("postArtist", New Object() {overwriteIfExists, artist, albums})
            artist = CType(results(1),String)
            message = CType(results(2),String)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub postArtistAsync(ByVal overwriteIfExists As Boolean, ByVal artist As String, ByVal albums() As String)
            Me.postArtistAsync(overwriteIfExists, artist, albums, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub postArtistAsync(ByVal overwriteIfExists As Boolean, ByVal artist As String, ByVal albums() As String, ByVal userState As Object)
            If (Me.postArtistOperationCompleted Is Nothing) Then
                Me.postArtistOperationCompleted = AddressOf Me.OnpostArtistOperationCompleted
            End If
            Me.InvokeAsync("postArtist", New Object() {overwriteIfExists, artist, albums}, Me.postArtistOperationCompleted, userState)
        End Sub
        
        Private Sub OnpostArtistOperationCompleted(ByVal arg As Object)
            If (Not (Me.postArtistCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent postArtistCompleted(Me, New postArtistCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:LyricWiki#postAlbum", RequestNamespace:="urn:LyricWiki", ResponseNamespace:="urn:LyricWiki")>  _
        Public Function postAlbum(ByVal overwriteIfExists As Boolean, ByRef artist As String, ByRef album As String, ByRef year As Integer, ByVal asin As String, ByVal songs() As String, ByRef message As String) As <System.Xml.Serialization.SoapElementAttribute("dataUsed")> Boolean
            ' asin and songs are input-only. Artist, album and year may all be replaced from
            ' results 1 to 3, and message comes from index 4.
            Dim results() As Object = Me.Invoke("postAlbum", New Object() {overwriteIfExists, artist, album, year, asin, songs})
            artist = CType(results(1),String)
            album = CType(results(2),String)
            year = CType(results(3),Integer)
            message = CType(results(4),String)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub postAlbumAsync(ByVal overwriteIfExists As Boolean, ByVal artist As String, ByVal album As String, ByVal year As Integer, ByVal asin As String, ByVal songs() As String)
            Me.postAlbumAsync(overwriteIfExists, artist, album, year, asin, songs, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub postAlbumAsync(ByVal overwriteIfExists As Boolean, ByVal artist As String, ByVal album As String, ByVal year As Integer, ByVal asin As String, ByVal songs() As String, ByVal userState As Object)
            If (Me.postAlbumOperationCompleted Is Nothing) Then
                Me.postAlbumOperationCompleted = AddressOf Me.OnpostAlbumOperationCompleted
            End If
            Me.InvokeAsync("postAlbum", New Object() {overwriteIfExists, artist, album, year, asin, songs}, Me.postAlbumOperationCompleted, userState)
        End Sub
        
        Private Sub OnpostAlbumOperationCompleted(ByVal arg As Object)
            If (Not (Me.postAlbumCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent postAlbumCompleted(Me, New postAlbumCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:LyricWiki#postSong", RequestNamespace:="urn:LyricWiki", ResponseNamespace:="urn:LyricWiki")>  _
        Public Function postSong(ByVal overwriteIfExists As Boolean, ByRef artist As String, ByRef song As String, ByVal lyrics As String, ByVal language As String, ByVal onAlbums() As String, ByRef message As String) As <System.Xml.Serialization.SoapElementAttribute("dataUsed")> Boolean
            ' The send order here is lyrics, language, onAlbums. Returned artist and song replace
            ' the caller's values, and message is output-only at index 3.
            Dim results() As Object = Me.Invoke("postSong", New Object() {overwriteIfExists, artist, song, lyrics, language, onAlbums})
            artist = CType(results(1),String)
            song = CType(results(2),String)
            message = CType(results(3),String)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub postSongAsync(ByVal overwriteIfExists As Boolean, ByVal artist As String, ByVal song As String, ByVal lyrics As String, ByVal language As String, ByVal onAlbums() As String)
            Me.postSongAsync(overwriteIfExists, artist, song, lyrics, language, onAlbums, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub postSongAsync(ByVal overwriteIfExists As Boolean, ByVal artist As String, ByVal song As String, ByVal lyrics As String, ByVal language As String, ByVal onAlbums() As String, ByVal userState As Object)
            If (Me.postSongOperationCompleted Is Nothing) Then
                Me.postSongOperationCompleted = AddressOf Me.OnpostSongOperationCompleted
            End If
            Me.InvokeAsync("postSong", New Object() {overwriteIfExists, artist, song, lyrics, language, onAlbums}, Me.postSongOperationCompleted, userState)
        End Sub
        
        Private Sub OnpostSongOperationCompleted(ByVal arg As Object)
            If (Not (Me.postSongCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent postSongCompleted(Me, New postSongCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:LyricWiki#postSong_flags", RequestNamespace:="urn:LyricWiki", ResponseNamespace:="urn:LyricWiki")>  _
        Public Function postSong_flags(ByVal overwriteIfExists As Boolean, ByRef artist As String, ByRef song As String, ByVal lyrics As String, ByVal onAlbums() As String, ByVal flags As String, ByVal language As String, ByRef message As String) As <System.Xml.Serialization.SoapElementAttribute("dataUsed")> Boolean
            ' The send order here is lyrics, onAlbums, flags, language, unlike postSong. The array
            ' must follow this function's declared input parameter order, because Invoke maps the
            ' elements to parameters by position.
            Dim results() As Object = Me.Invoke("postSong_flags", New Object() {overwriteIfExists, artist, song, lyrics, onAlbums, flags, language})
            artist = CType(results(1),String)
            song = CType(results(2),String)
            message = CType(results(3),String)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub postSong_flagsAsync(ByVal overwriteIfExists As Boolean, ByVal artist As String, ByVal song As String, ByVal lyrics As String, ByVal onAlbums() As String, ByVal flags As String, ByVal language As String)
            Me.postSong_flagsAsync(overwriteIfExists, artist, song, lyrics, onAlbums, flags, language, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub postSong_flagsAsync(ByVal overwriteIfExists As Boolean, ByVal artist As String, ByVal song As String, ByVal lyrics As String, ByVal onAlbums() As String, ByVal flags As String, ByVal language As String, ByVal userState As Object)
            If (Me.postSong_flagsOperationCompleted Is Nothing) Then
                Me.postSong_flagsOperationCompleted = AddressOf Me.OnpostSong_flagsOperationCompleted
            End If
            ' The async array uses the same order as the blocking call. Swapping flags and
            ' language here would send each value under the other's parameter name.
            Me.InvokeAsync("postSong_flags", New Object() {overwriteIfExists, artist, song, lyrics, onAlbums, flags, language}, Me.postSong_flagsOperationCompleted, userState)
        End Sub
        
        Private Sub OnpostSong_flagsOperationCompleted(ByVal arg As Object)
            If (Not (Me.postSong_flagsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent postSong_flagsCompleted(Me, New postSong_flagsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' This cancels the pending async call that was started with the same userState object.
            ' Calls started with a Nothing userState share that token.
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' New Uri throws UriFormatException for a relative or malformed string, so both
            ' property setters and the constructor need an absolute address.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
