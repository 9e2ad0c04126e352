Imports System.Runtime.CompilerServices

''' <summary>
''' Looks for a newer build by reading a MySQL record and, for a manual check that gets no database
''' answer, a text file on the web site. When it finds one it builds frmAppUpdateNotify. The form's
''' events then drive a FileDownloader, whose state and progress are passed back to the form and to
''' any registered callbacks. CheckForUpdates must run first, because the form and its event wiring
''' exist only after it finds an update.
''' </summary>
Public NotInheritable Class UpdateChecker

    ''' <summary>
    ''' WithEvents lets the Handles clauses below bind to GetUpdate, CancelUpdate and SkipUpdate.
    ''' Assigning a new form in CheckForUpdates moves those bindings to the new instance. The field
    ''' stays Nothing until an update is found, and ShowUpdateForm and every handler depend on it
    ''' being set.
    ''' </summary>
    Private WithEvents FormUpdateNotify As frmAppUpdateNotify
    ''' <summary>
    ''' Backing field for DLUpdate. Assign it only through the property, so the status and progress
    ''' handlers move along with the instance.
    ''' </summary>
    Private mobjDLUpdate As FileDownloader

    ''' <summary>
    ''' Fixed by the constructor. True sends the database path back to the caller without showing
    ''' the dialog, and it is the only case that falls back to the web file.
    ''' </summary>
    Private mblnManualCheck As Boolean = False
    ''' <summary>
    ''' URL handed to FileDownloader. QueryFileName sets it at the start of every check, and the web
    ''' file's fifth field replaces it on the fallback path.
    ''' </summary>
    Private mstrAppZipURL As String = String.Empty
    Private mstrAppZIPFileName As String = String.Empty
    Private mstrAppVersionNo As String = String.Empty

    ''' <summary>
    ''' Multicast list run once when the downloader reports Complete.
    ''' </summary>
    Private mdlgCompleted As CompletedHandler
    ''' <summary>
    ''' Multicast list that receives the downloader's error text, and only in the Error state.
    ''' </summary>
    Private mdlgStatusChanged As StatusChangedHandler

    ''' <summary>
    ''' Set only by CheckForUpdates. An automatic check that gets no database data leaves it at
    ''' False.
    ''' </summary>
    Private mblnUpdateAvailable As Boolean = False
    ''' <summary>
    ''' Raised both by a user cancel and by the downloader reporting Closed, so WasCancelled cannot
    ''' tell the two apart.
    ''' </summary>
    Private mblnAbortDownload As Boolean = False
    Private mblnDownLoadComplete As Boolean = False
    ''' <summary>
    ''' On the database path this holds the padded version, set only when an update is found. On the
    ''' web path it holds major, separator and minor, set whenever the file parses.
    ''' </summary>
    Private mstrUpdateVerNo As String = String.Empty
    ''' <summary>
    ''' Holds only the downloader's last error message. It stays empty until an Error state arrives.
    ''' </summary>
    Private mstrErrorMessage As String = String.Empty
    ''' <summary>
    ''' Recorded when the form raises SkipUpdate. Nothing in this class acts on it; callers read it
    ''' through IsUpdateSkipped.
    ''' </summary>
    Private mblnSkipRequested As Boolean = False

    ''' <summary>
    ''' Caller-side callback shapes, combined into mdlgCompleted and mdlgStatusChanged.
    ''' </summary>
    Public Delegate Sub CompletedHandler()
    Public Delegate Sub StatusChangedHandler(ByVal message As String)

    ''' <summary>
    ''' Pass True for a check the user started. That enables the early return and the web-file
    ''' fallback in CheckForUpdates.
    ''' </summary>
    Public Sub New(ByVal IsManualCheck As Boolean)
        mblnManualCheck = IsManualCheck
    End Sub

    ''' <summary>
    ''' Replacing the downloader first detaches this object's handlers from the old instance, so its
    ''' late events cannot reach the form. It then attaches them to the new one. The delegates are
    ''' built fresh on each set; delegates for the same method on the same instance compare equal,
    ''' so they can stand in for the ones added earlier. Synchronized locks on this instance, so it
    ''' also serializes with the Add and Remove handler methods.
    ''' </summary>
    Private Property DLUpdate() As FileDownloader
        Get
            Return mobjDLUpdate
        End Get
        <MethodImpl(MethodImplOptions.Synchronized)>
        Set(ByVal value As FileDownloader)
            Dim statusHandler As New FileDownloader.StatusChangedHandler(AddressOf DownLoadStateHandler)
            Dim progressHandler As New FileDownloader.ProgressCallback(AddressOf DownLoadProgressHandler)
            If mobjDLUpdate IsNot Nothing Then
                mobjDLUpdate.RemoveStatusChanged(statusHandler)
                mobjDLUpdate.RemoveProgressChanged(progressHandler)
            End If
            mobjDLUpdate = value
            If mobjDLUpdate IsNot Nothing Then
                mobjDLUpdate.AddStatusChanged(statusHandler)
                mobjDLUpdate.AddProgressChanged(progressHandler)
            End If
        End Set
    End Property

#Region "Control & Status"

    ''' <summary>
    ''' Delegate.Combine with a Nothing list returns just the handler. Adding the same handler twice
    ''' makes it run twice.
    ''' </summary>
    <MethodImpl(MethodImplOptions.Synchronized)>
    Public Sub AddCompletedHandler(ByVal handler As CompletedHandler)
        mdlgCompleted = CType([Delegate].Combine(mdlgCompleted, handler), CompletedHandler)
    End Sub

    ''' <summary>
    ''' Delegate.Remove takes out the last matching entry and ignores a handler that is not present.
    ''' Removing the only entry leaves Nothing, which the invoke sites check for.
    ''' </summary>
    <MethodImpl(MethodImplOptions.Synchronized)>
    Public Sub RemoveCompletedHandler(ByVal handler As CompletedHandler)
        mdlgCompleted = CType([Delegate].Remove(mdlgCompleted, handler), CompletedHandler)
    End Sub

    <MethodImpl(MethodImplOptions.Synchronized)>
    Public Sub AddStatusChangedHandler(ByVal handler As StatusChangedHandler)
        mdlgStatusChanged = CType([Delegate].Combine(mdlgStatusChanged, handler), StatusChangedHandler)
    End Sub

    <MethodImpl(MethodImplOptions.Synchronized)>
    Public Sub RemoveStatusChangedHandler(ByVal handler As StatusChangedHandler)
        mdlgStatusChanged = CType([Delegate].Remove(mdlgStatusChanged, handler), StatusChangedHandler)
    End Sub

    Public Function IsUpdateAvailable() As Boolean
        Return mblnUpdateAvailable
    End Function

    Public Function WasCancelled() As Boolean
        Return mblnAbortDownload
    End Function

    Public Function IsDownloadComplete() As Boolean
        Return mblnDownLoadComplete
    End Function

    ''' <summary>
    ''' Empty until a check has found version data; see mstrUpdateVerNo for the two formats.
    ''' </summary>
    Public Function GetServerVersion() As String
        Return mstrUpdateVerNo
    End Function

    Public Function GetLastStatus() As String
        Return mstrErrorMessage
    End Function

    Public Function IsUpdateSkipped() As Boolean
        Return mblnSkipRequested
    End Function

    Public Function GetPendingVersion() As String
        Return mstrAppZIPFileName
    End Function

    Public Function GetExtraInfo() As String
        Return mstrAppVersionNo
    End Function

    ''' <summary>
    ''' Three separate queries open three separate connections. Versions are compared as integers
    ''' after the major/minor separator is stripped. With major 1 and minor 05 that gives 105, which
    ''' beats 1 and 04 (104). The minor part must be fixed width: unpadded, 1 and 10 would give 110
    ''' and beat 2 and 1 at 21.
    ''' </summary>
    Public Sub CheckForUpdates()
        Dim strReleaseDate As String = QueryReleaseDate()
        Dim strNewVerNumPadded As String = QueryLatestVersion()
        mstrAppZipURL = QueryFileName()
        ' Both values must be non-empty. Each query returns an empty string on a MySqlException,
        ' which sends the check to the branch below. Non-numeric text after the separator is
        ' stripped makes CInt throw.
        If Len(strReleaseDate) > 0 And Len(strNewVerNumPadded) > 0 Then
            Dim intNewVerNum As Integer = CInt(strNewVerNumPadded.Replace(StringDecryptor.DecryptString(493751079), String.Empty))
            Dim intInstalledVerNum As Integer = CInt(AppGlobals._session.GetBuildNumber().Replace(StringDecryptor.DecryptString(493751079), String.Empty))
            ' Either a later release date or a higher number is enough. A newer date with a lower
            ' number still counts as an update.
            If Utilities.ParseDate(strReleaseDate) > AppGlobals._session.GetBuildDate() OrElse intNewVerNum > intInstalledVerNum Then
                ' Assigning the WithEvents field here rewires the three Handles clauses to this
                ' new form.
                FormUpdateNotify = New frmAppUpdateNotify
                ' Current version text: major, separator, minor, a second separator, then the
                ' formatted build date.
                FormUpdateNotify.CurrentVersion = AppGlobals._session.GetMajorVersion() & StringDecryptor.DecryptString(493751079) & AppGlobals._session.GetMinorVersion() & StringDecryptor.DecryptString(493752398) & Utilities.FormatDate(AppGlobals._session.GetBuildDate())
                FormUpdateNotify.NewVersion = strNewVerNumPadded & StringDecryptor.DecryptString(493752398) & Utilities.FormatDate(Utilities.ParseDate(strReleaseDate))
                ' A fourth database round-trip. If it fails, the form simply gets empty details.
                FormUpdateNotify.UpdateDetails = QueryUpdateDetails()
                mstrUpdateVerNo = strNewVerNumPadded
                FormUpdateNotify.IsManualCheck = mblnManualCheck
                mblnUpdateAvailable = True
                ' A manual check stops here with the form built but not shown. The caller is
                ' expected to call ShowUpdateForm, and the loading window is left open.
                If mblnManualCheck = True Then
                    Exit Sub
                End If

                ' The loading window is closed before the modal dialog appears. ShowDialog blocks
                ' until the form closes, and the download runs through form events in the
                ' meantime.
                AppGlobals.GetLoadingWindow().Close()
                FormUpdateNotify.ShowDialog()
            Else
                'nothing to do - no newer version online
                mblnUpdateAvailable = False
            End If
        Else
            'User manually checked & there is no database response
            If mblnManualCheck = True Then
                ' Fallback path for a manual check when either database value came back empty. An
                ' automatic check reaching this point changes nothing and raises nothing.
                Dim strCheckUpdate As String = String.Empty
                'check if site live on server
                Dim req As System.Net.WebRequest = System.Net.WebRequest.Create(AppGlobals._paths.GetWebSiteURL() & "/remote_update/updateinfo.policy.txt")
                ' Timeout is in milliseconds, so the request waits up to ten seconds.
                req.Timeout = 10000
                Try
                    ' Using disposes the response. GetResponse itself throws WebException for many
                    ' error statuses, and the Catch below covers that case as well.
                    Using resp As System.Net.WebResponse = req.GetResponse
                        If CType(resp, System.Net.HttpWebResponse).StatusCode = System.Net.HttpStatusCode.OK Then
                            'get update info
                            Dim sr As New System.IO.StreamReader(CType(resp, System.Net.HttpWebResponse).GetResponseStream)
                            strCheckUpdate = sr.ReadToEnd
                        Else
                            Throw New System.Exception("INFO:no response from update server")
                        End If
                    End Using

                Catch ex As System.Exception
                    ' Every failure in the request, including the Throw just above, becomes this
                    ' one message, so callers get the same text whatever went wrong.
                    Throw New System.Exception("INFO:no response from update server")
                End Try

                If strCheckUpdate.Length > 0 Then
                    ' The file is expected to split into header, major, minor, build date and
                    ' download URL, in that order. Fewer than five fields raises an index error
                    ' below.
                    Dim sDetailSplit As String() = Split(strCheckUpdate, StringDecryptor.DecryptString(493749221))
                    If sDetailSplit.Length > 0 Then
                        Dim strOnlineInfoHeader As String = sDetailSplit(0)
                        Dim strOnlineVerMaj As String = sDetailSplit(1)
                        Dim strOnlineVerMin As String = sDetailSplit(2)
                        Dim strOnlineBuildDate As String = sDetailSplit(3)
                        Dim strAppDateBuild As Date = Date.MinValue
                        ' The build date is read in month, day, year order.
                        Dim sDateSplit() As String = Split(strOnlineBuildDate, StringDecryptor.DecryptString(493748546))
                        If sDetailSplit.Length > 0 Then
                            Dim intMonth As Integer = CInt(Val(sDateSplit(0)))
                            Dim intDay As Integer = CInt(Val(sDateSplit(1)))
                            Dim intYear As Integer = CInt(Val(sDateSplit(2)))
                            ' Val returns 0 for text that does not start with a number. DateSerial
                            ' rolls out-of-range parts over; for example, month 13 becomes January
                            ' of the following year.
                            strAppDateBuild = DateSerial(intYear, intMonth, intDay)
                        End If
                        ' The URL from the file replaces the one from QueryFileName, so a later
                        ' download uses it.
                        Dim strDownloadURL As String = sDetailSplit(4)
                        mstrUpdateVerNo = strOnlineVerMaj & StringDecryptor.DecryptString(493751079) & strOnlineVerMin
                        mstrAppZipURL = strDownloadURL
                        ' Uses the same strip-and-compare rule as the database path, so the same
                        ' fixed-width rule for the minor part applies.
                        Dim intOnlineVerNum As Integer = CInt(mstrUpdateVerNo.Replace(StringDecryptor.DecryptString(493751079), String.Empty))
                        Dim intInstalledVerNum As Integer = CInt(AppGlobals._session.GetBuildNumber().Replace(StringDecryptor.DecryptString(493751079), String.Empty))
                        If strAppDateBuild > AppGlobals._session.GetBuildDate() OrElse intOnlineVerNum > intInstalledVerNum Then
                            FormUpdateNotify = New frmAppUpdateNotify
                            FormUpdateNotify.CurrentVersion = AppGlobals._session.GetMajorVersion() & StringDecryptor.DecryptString(493751079) & AppGlobals._session.GetMinorVersion() & StringDecryptor.DecryptString(493752398) & Utilities.FormatDate(AppGlobals._session.GetBuildDate())
                            FormUpdateNotify.NewVersion = strOnlineVerMaj & StringDecryptor.DecryptString(493751079) & strOnlineVerMin & StringDecryptor.DecryptString(493752398) & Utilities.FormatDate(strAppDateBuild)
                            ' The details text is the info-page URL wrapped between two fixed
                            ' strings.
                            FormUpdateNotify.UpdateDetails = StringDecryptor.DecryptString(493752742) & AppGlobals._paths.GetUpdateInfoURL() & StringDecryptor.DecryptString(493752803)
                            FormUpdateNotify.IsManualCheck = mblnManualCheck
                            mblnUpdateAvailable = True
                            ' This path shows the form non-modally and does not return early,
                            ' unlike the database path.
                            FormUpdateNotify.Show()
                        Else
                            'nothing to do - no newer version online
                            mblnUpdateAvailable = False
                        End If
                    Else
                        Throw New System.Exception(StringDecryptor.DecryptString(493752627))
                    End If
                Else
                    ' An empty file and an unsplittable file both raise the same message.
                    Throw New System.Exception(StringDecryptor.DecryptString(493752627))
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Needs a prior CheckForUpdates that found an update. Otherwise the form is Nothing and this
    ''' call throws NullReferenceException.
    ''' </summary>
    Public Sub ShowUpdateForm()
        FormUpdateNotify.Show()
    End Sub

    ''' <summary>
    ''' Runs when the form raises GetUpdate. Every request builds a new downloader, and the property
    ''' setter detaches the previous one, so a retry after an error or cancel starts clean.
    ''' </summary>
    Private Sub StartDownLoadAction() Handles FormUpdateNotify.GetUpdate
        FormUpdateNotify.DownloadStatus = "Downloading"
        ' Target path is the download folder, a separator, then the installer file name.
        DLUpdate = New FileDownloader(Me.mstrAppZipURL, AppGlobals._paths.GetDownloadFolder() & StringDecryptor.DecryptString(493748849) & AppGlobals._paths.GetInstallerFileName())
        ' Results arrive through the state and progress handlers attached by the DLUpdate setter.
        DLUpdate.Download()
    End Sub

    Private Sub DownLoadProgressHandler(ByVal sender As FileDownloader)
        ' Copies the downloader's percentage straight into the form's progress value.
        Me.FormUpdateNotify.DownloadProgress = sender.GetPercentComplete()
    End Sub

    ''' <summary>
    ''' Maps downloader states to the form and to this object's flags. Any state not listed here is
    ''' ignored.
    ''' </summary>
    Private Sub DownLoadStateHandler(ByVal snd As FileDownloader, ByVal e As FileDownloader.DownloadState)
        Select Case e
            Case FileDownloader.DownloadState.Complete
                FormUpdateNotify.DownloadComplete()
                Me.mblnDownLoadComplete = True
                ' Copying to a local first keeps a concurrent RemoveCompletedHandler from clearing
                ' the list between the Nothing check and Invoke.
                Dim dlgCompleted As CompletedHandler = mdlgCompleted
                If dlgCompleted IsNot Nothing Then
                    dlgCompleted.Invoke()
                End If
            Case FileDownloader.DownloadState.Closed
                ' Closed is always treated as an abort, whether the user cancelled or not.
                Me.mblnAbortDownload = True
                FormUpdateNotify.DownloadStatus = "Download aborted"
                Me.FormUpdateNotify.WasAborted = True
                Me.FormUpdateNotify.ResetUI()
            Case FileDownloader.DownloadState.[Error]
                ' The same error text goes to the form, to the mstrErrorMessage field and to the
                ' status callbacks.
                Me.FormUpdateNotify.DownloadStatus = snd.GetErrorMessage()
                Me.mstrErrorMessage = snd.GetErrorMessage()
                Dim dlgStatusChanged As StatusChangedHandler = mdlgStatusChanged
                If dlgStatusChanged IsNot Nothing Then
                    dlgStatusChanged.Invoke(snd.GetErrorMessage())
                End If
                ' Resetting the form after an error lets the user raise GetUpdate again.
                Me.FormUpdateNotify.ResetUI()
            Case FileDownloader.DownloadState.ConnectedDownloading
                FormUpdateNotify.DownloadStatus = "Downloading"
        End Select
    End Sub

    ''' <summary>
    ''' Runs when the form raises CancelUpdate and expects DLUpdate to be set by an earlier
    ''' GetUpdate. DoEvents paints the message and cursor before the blocking steps. The abort flag
    ''' is set before Cancel so it is already True when a Closed state comes back. Sleep holds the
    ''' UI thread for one second before the cursor and form are reset.
    ''' </summary>
    Private Sub CancelDownLoadHandler() Handles FormUpdateNotify.CancelUpdate
        FormUpdateNotify.DownloadStatus = "Cancelling Download...please wait"
        FormUpdateNotify.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        Me.mblnAbortDownload = True
        DLUpdate.Cancel()
        System.Threading.Thread.Sleep(1000)
        FormUpdateNotify.Cursor = Cursors.Arrow
        FormUpdateNotify.ResetUI()
    End Sub

    ''' <summary>
    ''' Only records the request; the form handles everything else.
    ''' </summary>
    Private Sub SkipRequestHander() Handles FormUpdateNotify.SkipUpdate
        Me.mblnSkipRequested = True
    End Sub

#End Region

#Region "Fasttrack updating"

    ''' <summary>
    ''' Every query function follows the same pattern. It builds the connection string from
    ''' MySqlSettings entries 1 to 5 joined by separators, opens its own connection, and runs one
    ''' scalar query. It returns the value's ToString, or an empty string on a MySqlException. This
    ''' one supplies the release date that CheckForUpdates parses.
    ''' </summary>
    Public Function QueryReleaseDate() As String

        Dim sqlcmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim sqlDataAdptr As New MySql.Data.MySqlClient.MySqlDataAdapter

        Dim strSQLStmt As String = String.Empty
        Dim strRecordValue As String = String.Empty

        Dim MySQLConnection As New MySql.Data.MySqlClient.MySqlConnection
        MySQLConnection.ConnectionString = DirectCast(AppGlobals._paths.MySqlSettings(1), String) & StringDecryptor.DecryptString(493748912) & _
            DirectCast(AppGlobals._paths.MySqlSettings(2), String) & StringDecryptor.DecryptString(493748912) & _
            DirectCast(AppGlobals._paths.MySqlSettings(3), String) & StringDecryptor.DecryptString(493748912) & _
            DirectCast(AppGlobals._paths.MySqlSettings(4), String) & StringDecryptor.DecryptString(493748912) & _
            DirectCast(AppGlobals._paths.MySqlSettings(5), String) & StringDecryptor.DecryptString(493748920)

        ' A failed Open returns before any command runs. The connection never opened, so nothing
        ' needs closing.
        Try
            MySQLConnection.Open()
        Catch mysqlEx As MySql.Data.MySqlClient.MySqlException
            Return String.Empty
        End Try
        Try
            sqlcmd.Connection = MySQLConnection
            sqlDataAdptr.SelectCommand = sqlcmd
            strSQLStmt = StringDecryptor.DecryptString(493754042)
            sqlcmd.CommandText = strSQLStmt
            ' A database NULL comes back as DBNull, whose ToString is empty, and the caller treats
            ' that as no data. A query returning no rows gives Nothing, and ToString then throws
            ' NullReferenceException, which only catching MySqlException does not cover.
            strRecordValue = sqlcmd.ExecuteScalar.ToString
            Return strRecordValue
        Catch mysqlEx As MySql.Data.MySqlClient.MySqlException
            Return String.Empty
        Finally
            ' Finally also runs after the Return statements above, so the connection is closed on
            ' both success and failure.
            If MySQLConnection.State <> ConnectionState.Closed Then
                MySQLConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Supplies the padded version string compared in CheckForUpdates.
    ''' </summary>
    Public Function QueryLatestVersion() As String

        Dim sqlcmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim sqlDataAdptr As New MySql.Data.MySqlClient.MySqlDataAdapter

        Dim strSQLStmt As String = String.Empty
        Dim strRecordValue As String = String.Empty

        Dim MySQLConnection As New MySql.Data.MySqlClient.MySqlConnection
        MySQLConnection.ConnectionString = DirectCast(AppGlobals._paths.MySqlSettings(1), String) & StringDecryptor.DecryptString(493748912) & _
            DirectCast(AppGlobals._paths.MySqlSettings(2), String) & StringDecryptor.DecryptString(493748912) & _
            DirectCast(AppGlobals._paths.MySqlSettings(3), String) & StringDecryptor.DecryptString(493748912) & _
            DirectCast(AppGlobals._paths.MySqlSettings(4), String) & StringDecryptor.DecryptString(493748912) & _
            DirectCast(AppGlobals._paths.MySqlSettings(5), String) & StringDecryptor.DecryptString(493748920)

        Try
            MySQLConnection.Open()
        Catch mysqlEx As MySql.Data.MySqlClient.MySqlException
            Return String.Empty
        End Try
        Try
            sqlcmd.Connection = MySQLConnection
            sqlDataAdptr.SelectCommand = sqlcmd
            strSQLStmt = StringDecryptor.DecryptString(493754063)
            sqlcmd.CommandText = strSQLStmt
            ' The separator is stripped from this value before CInt, so the value must be digits
            ' apart from that separator.
            strRecordValue = sqlcmd.ExecuteScalar.ToString
            Return strRecordValue
        Catch mysqlEx As MySql.Data.MySqlClient.MySqlException
            Return String.Empty
        Finally
            If MySQLConnection.State <> ConnectionState.Closed Then
                MySQLConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Supplies the release notes shown on the form. An empty result just leaves the details blank.
    ''' </summary>
    Public Function QueryUpdateDetails() As String

        Dim sqlcmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim sqlDataAdptr As New MySql.Data.MySqlClient.MySqlDataAdapter

        Dim strSQLStmt As String = String.Empty
        Dim strRecordValue As String = String.Empty

        Dim MySQLConnection As New MySql.Data.MySqlClient.MySqlConnection
        MySQLConnection.ConnectionString = DirectCast(AppGlobals._paths.MySqlSettings(1), String) & StringDecryptor.DecryptString(493748912) & _
            DirectCast(AppGlobals._paths.MySqlSettings(2), String) & StringDecryptor.DecryptString(493748912) & _
            DirectCast(AppGlobals._paths.MySqlSettings(3), String) & StringDecryptor.DecryptString(493748912) & _
            DirectCast(AppGlobals._paths.MySqlSettings(4), String) & StringDecryptor.DecryptString(493748912) & _
            DirectCast(AppGlobals._paths.MySqlSettings(5), String) & StringDecryptor.DecryptString(493748920)

        Try
            MySQLConnection.Open()
        Catch mysqlEx As MySql.Data.MySqlClient.MySqlException
            Return String.Empty
        End Try
        Try
            sqlcmd.Connection = MySQLConnection
            sqlDataAdptr.SelectCommand = sqlcmd
            strSQLStmt = StringDecryptor.DecryptString(493753856)
            sqlcmd.CommandText = strSQLStmt
            strRecordValue = sqlcmd.ExecuteScalar.ToString
            Return strRecordValue
        Catch mysqlEx As MySql.Data.MySqlClient.MySqlException
            Return String.Empty
        Finally
            If MySQLConnection.State <> ConnectionState.Closed Then
                MySQLConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Supplies the download URL stored in mstrAppZipURL at the start of each check.
    ''' </summary>
    Public Function QueryFileName() As String

        Dim sqlcmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim sqlDataAdptr As New MySql.Data.MySqlClient.MySqlDataAdapter

        Dim strSQLStmt As String = String.Empty
        Dim strRecordValue As String = String.Empty

        Dim MySQLConnection As New MySql.Data.MySqlClient.MySqlConnection
        MySQLConnection.ConnectionString = DirectCast(AppGlobals._paths.MySqlSettings(1), String) & StringDecryptor.DecryptString(493748912) & _
            DirectCast(AppGlobals._paths.MySqlSettings(2), String) & StringDecryptor.DecryptString(493748912) & _
            DirectCast(AppGlobals._paths.MySqlSettings(3), String) & StringDecryptor.DecryptString(493748912) & _
            DirectCast(AppGlobals._paths.MySqlSettings(4), String) & StringDecryptor.DecryptString(493748912) & _
            DirectCast(AppGlobals._paths.MySqlSettings(5), String) & StringDecryptor.DecryptString(493748920)

        Try
            MySQLConnection.Open()
        Catch mysqlEx As MySql.Data.MySqlClient.MySqlException
            Return String.Empty
        End Try
        Try
            sqlcmd.Connection = MySQLConnection
            sqlDataAdptr.SelectCommand = sqlcmd
            strSQLStmt = StringDecryptor.DecryptString(493753950)
            sqlcmd.CommandText = strSQLStmt
            strRecordValue = sqlcmd.ExecuteScalar.ToString
            Return strRecordValue
        Catch mysqlEx As MySql.Data.MySqlClient.MySqlException
            Return String.Empty
        Finally
            If MySQLConnection.State <> ConnectionState.Closed Then
                MySQLConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Same connection and error pattern as above, with its own query text.
    ''' </summary>
    Public Function QueryInstallerName() As String

        Dim sqlcmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim sqlDataAdptr As New MySql.Data.MySqlClient.MySqlDataAdapter

        Dim strSQLStmt As String = String.Empty
        Dim strRecordValue As String = String.Empty

        Dim MySQLConnection As New MySql.Data.MySqlClient.MySqlConnection
        MySQLConnection.ConnectionString = DirectCast(AppGlobals._paths.MySqlSettings(1), String) & StringDecryptor.DecryptString(493748912) & _
            DirectCast(AppGlobals._paths.MySqlSettings(2), String) & StringDecryptor.DecryptString(493748912) & _
            DirectCast(AppGlobals._paths.MySqlSettings(3), String) & StringDecryptor.DecryptString(493748912) & _
            DirectCast(AppGlobals._paths.MySqlSettings(4), String) & StringDecryptor.DecryptString(493748912) & _
            DirectCast(AppGlobals._paths.MySqlSettings(5), String) & StringDecryptor.DecryptString(493748920)

        Try
            MySQLConnection.Open()
        Catch mysqlEx As MySql.Data.MySqlClient.MySqlException
            Return String.Empty
        End Try
        Try
            sqlcmd.Connection = MySQLConnection
            sqlDataAdptr.SelectCommand = sqlcmd
            strSQLStmt = StringDecryptor.DecryptString(493754262)
            sqlcmd.CommandText = strSQLStmt
            strRecordValue = sqlcmd.ExecuteScalar.ToString
            Return strRecordValue
        Catch mysqlEx As MySql.Data.MySqlClient.MySqlException
            Return String.Empty
        Finally
            If MySQLConnection.State <> ConnectionState.Closed Then
                MySQLConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Same pattern again; a MySqlException while opening or querying returns an empty string.
    ''' </summary>
    Public Function QueryPublisher() As String

        Dim sqlcmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim sqlDataAdptr As New MySql.Data.MySqlClient.MySqlDataAdapter

        Dim strSQLStmt As String = String.Empty
        Dim strRecordValue As String = String.Empty

        Dim MySQLConnection As New MySql.Data.MySqlClient.MySqlConnection
        MySQLConnection.ConnectionString = DirectCast(AppGlobals._paths.MySqlSettings(1), String) & StringDecryptor.DecryptString(493748912) & _
            DirectCast(AppGlobals._paths.MySqlSettings(2), String) & StringDecryptor.DecryptString(493748912) & _
            DirectCast(AppGlobals._paths.MySqlSettings(3), String) & StringDecryptor.DecryptString(493748912) & _
            DirectCast(AppGlobals._paths.MySqlSettings(4), String) & StringDecryptor.DecryptString(493748912) & _
            DirectCast(AppGlobals._paths.MySqlSettings(5), String) & StringDecryptor.DecryptString(493748920)

        Try
            MySQLConnection.Open()
        Catch mysqlEx As MySql.Data.MySqlClient.MySqlException
            Return String.Empty
        End Try
        Try
            sqlcmd.Connection = MySQLConnection
            sqlDataAdptr.SelectCommand = sqlcmd
            strSQLStmt = StringDecryptor.DecryptString(493754321)
            sqlcmd.CommandText = strSQLStmt
            strRecordValue = sqlcmd.ExecuteScalar.ToString
            Return strRecordValue
        Catch mysqlEx As MySql.Data.MySqlClient.MySqlException
            Return String.Empty
        Finally
            If MySQLConnection.State <> ConnectionState.Closed Then
                MySQLConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Same pattern; the scalar value is returned as text with no parsing.
    ''' </summary>
    Public Function QueryMinimumVersion() As String

        Dim sqlcmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim sqlDataAdptr As New MySql.Data.MySqlClient.MySqlDataAdapter

        Dim strSQLStmt As String = String.Empty
        Dim strRecordValue As String = String.Empty

        Dim MySQLConnection As New MySql.Data.MySqlClient.MySqlConnection
        MySQLConnection.ConnectionString = DirectCast(AppGlobals._paths.MySqlSettings(1), String) & StringDecryptor.DecryptString(493748912) & _
            DirectCast(AppGlobals._paths.MySqlSettings(2), String) & StringDecryptor.DecryptString(493748912) & _
            DirectCast(AppGlobals._paths.MySqlSettings(3), String) & StringDecryptor.DecryptString(493748912) & _
            DirectCast(AppGlobals._paths.MySqlSettings(4), String) & StringDecryptor.DecryptString(493748912) & _
            DirectCast(AppGlobals._paths.MySqlSettings(5), String) & StringDecryptor.DecryptString(493748920)

        Try
            MySQLConnection.Open()
        Catch mysqlEx As MySql.Data.MySqlClient.MySqlException
            Return String.Empty
        End Try
        Try
            sqlcmd.Connection = MySQLConnection
            sqlDataAdptr.SelectCommand = sqlcmd
            strSQLStmt = StringDecryptor.DecryptString(493754351)
            sqlcmd.CommandText = strSQLStmt
            strRecordValue = sqlcmd.ExecuteScalar.ToString
            Return strRecordValue
        Catch mysqlEx As MySql.Data.MySqlClient.MySqlException
            Return String.Empty
        Finally
            If MySQLConnection.State <> ConnectionState.Closed Then
                MySQLConnection.Close()
            End If
        End Try
    End Function

#End Region

End Class
