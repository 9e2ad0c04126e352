Public NotInheritable Class FileDownloader
    Public Event StatusChanged As StatusChangedHandler
    Public Event ProgressChanged As ProgressCallback

    Private _url As String = String.Empty
    Private _fileName As String = String.Empty
    Private _referer As String = String.Empty
    Private _aborted As Boolean = False
    Private _curPosition As DownloadState = DownloadState.Unknown
    Private _size As Long = 0
    Private _transferred As Long = 0
    Private _isComplete As Boolean = False
    Private _errorMessage As String = String.Empty
    Private _aCancelDownload As Boolean = False

    Public Enum DownloadState
        Unknown = 0
        Connecting = 1
        ConnectedDownloading = 2
        ReadingBuffer = 3
        Complete = 4
        [Error] = 5
        Closed = 6
    End Enum

    Public Delegate Sub ProgressCallback(ByVal sender As FileDownloader)
    Public Delegate Sub StatusChangedHandler(ByVal sender As FileDownloader, ByVal newState As DownloadState)

    ''' <summary>
    ''' Both arguments must be non-empty, or InvalidOperationException is thrown.
    ''' </summary>
    Public Sub New(ByVal url As String, ByVal fileName As String)
        If url = String.Empty Then
            Throw New InvalidOperationException(StringDecryptor.DecryptString(493758376))
        End If

        If fileName = String.Empty Then
            Throw New InvalidOperationException(StringDecryptor.DecryptString(493758410))
        End If

        _url = url
        _fileName = fileName
    End Sub

    Public Sub Download()
        Dim aResponse As System.Net.HttpWebResponse = Nothing
        Dim aResponseStream As System.IO.Stream = Nothing
        Dim aFile As System.IO.FileStream = Nothing

        Try
            Me.SetDownloadPosition(DownloadState.Connecting)

            Dim aWebRequest As System.Net.HttpWebRequest = CType(System.Net.WebRequest.Create(_url), System.Net.HttpWebRequest)
            If _referer <> String.Empty Then
                aWebRequest.Referer = _referer
            End If

            Try
                aResponse = CType(aWebRequest.GetResponse(), System.Net.HttpWebResponse)
            Catch ex As Exception
                If ex.Message = StringDecryptor.DecryptString(493758446) Then
                    Me._aborted = True
                    Me._errorMessage = StringDecryptor.DecryptString(493758250)
                    Me.SetDownloadPosition(DownloadState.Error)
                    Exit Sub
                End If
                Throw
            End Try

            If aResponse.StatusCode <> Net.HttpStatusCode.OK Then
                Me._aborted = True
                Me._errorMessage = StringDecryptor.DecryptString(493758250)
                Me.SetDownloadPosition(DownloadState.Error)
                Exit Sub
            End If

            ' A length of -1 means the server sent none. Progress and the completeness check both
            ' need the total, so such responses are refused.
            If aResponse.ContentLength = -1 Then
                _aborted = True
                _errorMessage = StringDecryptor.DecryptString(493757623)
                Me.SetDownloadPosition(DownloadState.Error)
                Exit Sub
            End If
            _size = aResponse.ContentLength

            ' These two states are raised without being stored, so GetState keeps returning
            ' Connecting until the download ends.
            RaiseEvent StatusChanged(Me, DownloadState.ConnectedDownloading)

            aResponseStream = aResponse.GetResponseStream()
            aFile = New System.IO.FileStream(_fileName, IO.FileMode.Create)
            Dim aBuffer As Byte() = New Byte(4096 - 1) {}

            RaiseEvent StatusChanged(Me, DownloadState.ReadingBuffer)
            Dim aReadBytes As Integer = aResponseStream.Read(aBuffer, 0, 4096)

            _transferred = aReadBytes

            ' The loop ends when Read returns 0 at end of stream or once _aborted is set.
            While aReadBytes > 0 And Not _aborted = True
                aFile.Write(aBuffer, 0, aReadBytes)
                RaiseEvent ProgressChanged(Me)

                ' The download runs on the calling UI thread. DoEvents lets a Cancel click be
                ' handled between chunks, and event handlers may run re-entrantly here.
                Application.DoEvents()
                Try
                    aReadBytes = aResponseStream.Read(aBuffer, 0, 4096)
                    _transferred += aReadBytes

                Catch ex As Exception
                    Me._aborted = True
                    Me._errorMessage = StringDecryptor.DecryptString(493757690) & ex.Message.ToString() & StringDecryptor.DecryptString(493757465)
                    Me.SetDownloadPosition(DownloadState.Error)
                    Exit Sub
                End Try
                If _aCancelDownload Then
                    Exit While
                End If
            End While

            aResponseStream.Close()
            aFile.Close()

            ' A short file without a cancel means the stream ended early. For example, with a size
            ' of 10000 and 8192 bytes received, the partial file is deleted and the state becomes
            ' Error.
            If _transferred < _size AndAlso _aCancelDownload = False Then
                Try
                    Kill(_fileName)
                Catch ex As Exception
                End Try
                Me._errorMessage = StringDecryptor.DecryptString(493757487)
                Me.SetDownloadPosition(DownloadState.Error)
                Exit Sub
            End If

            ' A cancelled download also deletes its partial file. The state becomes Closed only
            ' when Cancel was requested.
            If _aborted = False Then
                Me._isComplete = True
                Me.SetDownloadPosition(DownloadState.Complete)
            Else
                Try
                    Kill(_fileName)
                Catch ex As Exception
                End Try
                If _aCancelDownload Then
                    Me.SetDownloadPosition(DownloadState.Closed)
                End If
            End If
        Catch ex As Exception
            Me._errorMessage = StringDecryptor.DecryptString(493757690) & ex.Message.ToString()
            Me.SetDownloadPosition(DownloadState.Error)
        Finally
            If aResponseStream IsNot Nothing Then
                aResponseStream.Close()
            End If
            If aFile IsNot Nothing Then
                aFile.Close()
            End If
            If aResponse IsNot Nothing Then
                aResponse.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' _aborted stops the read loop. _aCancelDownload makes the end state Closed instead of Error.
    ''' </summary>
    Public Sub Cancel()
        _aCancelDownload = True
        _aborted = True
    End Sub

    Private Sub SetDownloadPosition(ByVal newDownPos As FileDownloader.DownloadState)
        _curPosition = newDownPos
        RaiseEvent StatusChanged(Me, newDownPos)
    End Sub

    Public Sub AddStatusChanged(ByVal handler As StatusChangedHandler)
        AddHandler StatusChanged, handler
    End Sub

    Public Sub RemoveStatusChanged(ByVal handler As StatusChangedHandler)
        RemoveHandler StatusChanged, handler
    End Sub

    Public Sub AddProgressChanged(ByVal handler As ProgressCallback)
        AddHandler ProgressChanged, handler
    End Sub

    Public Sub RemoveProgressChanged(ByVal handler As ProgressCallback)
        RemoveHandler ProgressChanged, handler
    End Sub

#Region "download info props"

    Public Function GetState() As FileDownloader.DownloadState
        Return _curPosition
    End Function

    Public Function GetTotalBytes() As Long
        Return _size
    End Function

    Public Function GetBytesReceived() As Long
        Return _transferred
    End Function

    ''' <summary>
    ''' The result is a fraction from 0 to 1, not a percentage. For example, 2048 of 8192 bytes
    ''' gives 0.25. It returns 0 until the size is known.
    ''' </summary>
    Public Function GetPercentComplete() As Double
        If _size = 0 Then
            Return 0
        End If
        Return (Me._transferred / Me._size)
    End Function

    Public Function GetCompleted() As Boolean
        Return _isComplete
    End Function

    Public Function GetErrorMessage() As String
        Return _errorMessage
    End Function

    Public Function IsCancelRequested() As Boolean
        Return _aCancelDownload
    End Function

#End Region

End Class
