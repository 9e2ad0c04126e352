' Tracks a trial license against a MySQL database and keeps the outcome in this instance: the
' current trial mode plus load, save and day counts, read back through the Get methods.
' ValidateLoadState and ValidateSaveState are the entry points. Each builds a LicenseInfo and
' checks connectivity, then looks for this machine's row: by IP address for loads, by public IP
' joined to hardware id for saves. If no row exists it inserts one, then reads back a remaining
' count that decides the returned TrialStatus. Each database helper opens and closes its own
' connection built from AppGlobals._paths.MySqlSettings, and failures come back as DbResult values
' rather than exceptions. The save path also writes the chosen mode to an encrypted file in the
' data folder, which ReadTrialMode decrypts with the same key index.
Imports Mp3teAES

Partial Public NotInheritable Class TrialLicense
    ''' <summary>
    ''' The three limitation kinds; FileLoadLimitation is the constructor default and the mode most
    ''' failure branches below fall back to.
    ''' </summary>
    Enum TrialModes
        FileLoadLimitation = 0
        FileSaveLimitation = 1
        ExpiryLimitation = 2
    End Enum

    ''' <summary>
    ''' Current mode: set by a constructor, overwritten by LoadModeFromDatabase and both validate
    ''' methods, and read by InsertVAddress to choose the usage type written into a new row.
    ''' </summary>
    Private _TM As TrialModes
    ''' <summary>
    ''' Filled only by LoadCountFromDatabase; stays 0 until that call succeeds.
    ''' </summary>
    Private _LoadCount As Integer
    ''' <summary>
    ''' Starts as ic_Is_NotFile, which GetStatus returns; the validate methods return their status
    ''' to the caller instead of storing it here.
    ''' </summary>
    Private _Status As TrialStatus = TrialStatus.ic_Is_NotFile
    ''' <summary>
    ''' Written by ValidateSaveState only when the remaining-save count read back is positive, so a
    ''' zero result keeps the previous value.
    ''' </summary>
    Private _SaveCount As Integer = 0
    ''' <summary>
    ''' Written only in ExpiryLimitation mode when the remaining count read from the server is
    ''' positive; a zero count leaves the old value in place.
    ''' </summary>
    Private _ExpiryDays As Integer = 0

    ''' <summary>
    ''' The default mode matches the fallback the validate methods use when they cannot confirm the
    ''' trial.
    ''' </summary>
    Public Sub New()
        _TM = TrialModes.FileLoadLimitation
    End Sub
    ''' <summary>
    ''' Lets a caller start in a specific mode; InsertVAddress depends on it when a new load row is
    ''' created before any database read changes _TM.
    ''' </summary>
    Public Sub New(ByVal Mode As TrialModes)
        _TM = Mode
    End Sub

    ''' <summary>
    ''' These getters expose the fields filled by the database and validate methods and do no work
    ''' of their own.
    ''' </summary>
    Public Function GetTrialMode() As TrialModes
        Return _TM
    End Function
    Public Function GetLoadCount() As Integer
        Return _LoadCount
    End Function
    Public Function GetStatus() As TrialStatus
        Return _Status
    End Function
    Public Function GetSaveCount() As Integer
        Return _SaveCount
    End Function
    Public Function GetExpiryDays() As Integer
        Return _ExpiryDays
    End Function

    ''' <summary>
    ''' Reads the mode as a single scalar string and maps the two recognised values onto _TM. These
    ''' are the same two resource strings InsertVAddress writes as the usage type. Any other string
    ''' leaves _TM unchanged, yet still reports LoadLimit_Success.
    ''' </summary>
    Public Function LoadModeFromDatabase() As DbResult
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim TheAdapter As New MySql.Data.MySqlClient.MySqlDataAdapter
        Dim Qstr As String = String.Empty
        'Open Connection
        Dim conn As New MySql.Data.MySqlClient.MySqlConnection
        'Enter the server, username, and password for the new database connection
        conn.ConnectionString = AppGlobals._paths.MySqlSettings(1) & ResourceStrings.GetString(1479155633) & _
                                AppGlobals._paths.MySqlSettings(2) & ResourceStrings.GetString(1479155633) & _
                                AppGlobals._paths.MySqlSettings(3) & ResourceStrings.GetString(1479155633) & _
                                AppGlobals._paths.MySqlSettings(4) & ResourceStrings.GetString(1479155633) & _
                                AppGlobals._paths.MySqlSettings(5) & ResourceStrings.GetString(1479153924)
        ' The connection string joins MySqlSettings entries 1 to 5 with one resource separator and
        ' ends with another. A MySqlException from Open becomes LoadLimit_NoInternet, so callers
        ' can tell an unreachable server from a failed query.
        Try
            conn.Open()
        Catch p As MySql.Data.MySqlClient.MySqlException
            'connection failed
            Return DbResult.LoadLimit_NoInternet
        End Try
        ' The Finally of this second Try runs after each Return inside it, so the connection
        ' opened above is closed on success and on a caught query failure alike.
        Try
            'Make sure we have the command assigned the connection
            cmd.Connection = conn
            TheAdapter.SelectCommand = cmd

            Qstr = ResourceStrings.GetString(1479150002)
            cmd.CommandText = Qstr
            Dim RetVal As String = String.Empty
            ' ExecuteScalar gives the first column of the first row as Object; the assignment to
            ' String relies on implicit conversion.
            RetVal = cmd.ExecuteScalar
            Select Case RetVal
                Case ResourceStrings.GetString(1479154148)
                    _TM = TrialModes.FileLoadLimitation
                Case ResourceStrings.GetString(1479154155)
                    _TM = TrialModes.ExpiryLimitation
            End Select
            ' Success is reported whether or not one of the two cases matched.
            Return DbResult.LoadLimit_Success
        Catch myException As MySql.Data.MySqlClient.MySqlException
            'query failed
            Return DbResult.LoadLimit_GenericReturn
        Finally
            'Make sure we close the connection so we have it back for other connections
            If Not (conn.State = ConnectionState.Closed) Then
                conn.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Runs a fixed scalar query and stores the result in _LoadCount. No machine value is appended,
    ''' so the query text alone decides which count comes back.
    ''' </summary>
    Public Function LoadCountFromDatabase() As DbResult
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim TheAdapter As New MySql.Data.MySqlClient.MySqlDataAdapter
        Dim Qstr As String = String.Empty
        'Open Connection
        Dim conn As New MySql.Data.MySqlClient.MySqlConnection
        'Enter the server, username, and password for the new database connection
        conn.ConnectionString = AppGlobals._paths.MySqlSettings(1) & ResourceStrings.GetString(1479155633) & _
                                AppGlobals._paths.MySqlSettings(2) & ResourceStrings.GetString(1479155633) & _
                                AppGlobals._paths.MySqlSettings(3) & ResourceStrings.GetString(1479155633) & _
                                AppGlobals._paths.MySqlSettings(4) & ResourceStrings.GetString(1479155633) & _
                                AppGlobals._paths.MySqlSettings(5) & ResourceStrings.GetString(1479153924)
        Try
            conn.Open()
        Catch p As MySql.Data.MySqlClient.MySqlException
            'connection failed
            Return DbResult.LoadLimit_NoInternet
        End Try
        Try
            'Make sure we have the command assigned the connection
            cmd.Connection = conn
            TheAdapter.SelectCommand = cmd

            Qstr = ResourceStrings.GetString(1479150067)
            cmd.CommandText = Qstr
            ' The Object result is converted to Integer implicitly. A conversion error is not a
            ' MySqlException, so it passes the Catch below, though the Finally still closes the
            ' connection.
            _LoadCount = cmd.ExecuteScalar
            Return DbResult.LoadLimit_Success
        Catch myException As MySql.Data.MySqlClient.MySqlException
            'query failed
            Return DbResult.LoadLimit_GenericReturn
        Finally
            'Make sure we close the connection so we have it back for other connections
            If Not (conn.State = ConnectionState.Closed) Then
                conn.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Load-limit check. It tests connectivity and IP availability, then asks CheckifNew whether
    ''' this machine already has a row. A known machine gets its date and counter updated and its
    ''' remaining count read. An unknown machine gets a row inserted and then read back. The result
    ''' also updates _TM and, in expiry mode, _ExpiryDays.
    ''' </summary>
    Public Function ValidateLoadState() As TrialStatus
        Dim RetStatus As TrialStatus
        Dim RetVal As DbResult
        ' Receives the remaining count from SelectIncrementCount; it starts at 0, so a read that
        ' never assigns it looks the same as no uses left.
        Dim r As Int32 = 0
        ' LicenseInfo supplies the connectivity check, the private and public IP strings and the
        ' contact fields that the lookups and inserts below send to the server.
        Dim NW As LicenseInfo = Nothing
        Try
            Dim NW2 As New LicenseInfo()
            NW = NW2
        Catch ex As Exception

        End Try

        ' Both ways of being offline give ic_ExpDateEx_NoInternet: no connection at all, handled
        ' at the bottom, and a connection with neither IP available, handled here.
        If NW.CheckInternetConnection() Then
            ' The non-short-circuit And evaluates both IP lookups. Only when both are empty does
            ' this branch return, which guarantees CheckifNew below always has at least one IP to
            ' build its query from.
            If NW.CheckingPrivateIP().Length = 0 And NW.CheckingPublicIP().Length = 0 Then
                RetStatus = TrialStatus.ic_ExpDateEx_NoInternet
                _TM = TrialModes.FileLoadLimitation
                Return RetStatus
            Else
                'Check Reply
                Dim IsNew As Int64 = 0
                ' IsNew receives the id of an existing row matching this machine's IPs. It gets 0
                ' when none matched or the scalar could not be read, so a positive value means the
                ' machine is already known.
                RetVal = CheckifNew(NW, IsNew)
                Select Case RetVal
                    Case DbResult.LoadLimit_Success
                        ' Known machine: the date update and the counter increment run first, and
                        ' their DbResult values are ignored. A failed update therefore does not
                        ' stop the count read that decides the status.
                        If IsNew > 0 Then
                            UpdateLoadDate(IsNew)
                            IncrementLoad(IsNew)
                            RetVal = SelectIncrementCount(IsNew, r)
                            Select Case RetVal
                                Case DbResult.LoadLimit_Success
                                    ' Only expiry mode assigns RetStatus on this branch. In load
                                    ' mode the TrialStatus default (its zero value) is returned,
                                    ' and _TM is left as it was.
                                    If _TM = TrialModes.ExpiryLimitation Then
                                        ' Example: a count of 12 sets _ExpiryDays to 12 and
                                        ' returns ic_NotExpired; a count of 0 returns ic_Expired
                                        ' and keeps the old _ExpiryDays.
                                        If r > 0 Then
                                            _ExpiryDays = r
                                            RetStatus = TrialStatus.ic_NotExpired
                                        Else
                                            RetStatus = TrialStatus.ic_Expired
                                        End If
                                    End If
                                    Return RetStatus
                                ' A connection or query failure on the count read is reported as
                                ' ic_NoConnection and drops back to load limitation.
                                Case Else
                                    RetStatus = TrialStatus.ic_NoConnection
                                    _TM = TrialModes.FileLoadLimitation
                                    Return RetStatus
                            End Select
                        Else
                            ' Unknown machine: x receives the auto-increment id of the inserted
                            ' row, and only a positive id counts as a successful insert.
                            Dim x As Int64 = 0
                            RetVal = InsertVAddress(NW, x)
                            If RetVal = DbResult.LoadLimit_Success AndAlso x > 0 Then
                                ' The code waits one second before reading back the new row, and
                                ' reads once more if the first read gives 0. Both reads ignore
                                ' their DbResult, so only the value left in r matters.
                                System.Threading.Thread.Sleep(1000)
                                SelectIncrementCount(x, r)
                                If r = 0 Then
                                    'Try Again
                                    SelectIncrementCount(x, r)
                                End If
                                ' Expiry mode: a positive count records the days and writes the
                                ' expired flag; zero means no uses remain. In load mode only the
                                ' flag is written and RetStatus keeps its default.
                                ' FileSaveLimitation matches neither branch and writes nothing.
                                If _TM = TrialModes.ExpiryLimitation Then
                                    If r > 0 Then
                                        _ExpiryDays = r
                                        RetStatus = TrialStatus.ic_NotExpired
                                        ' This passes the mode of the shared AppGlobals._licenseChecker, not
                                        ' this instance's _TM, so the flag written follows the
                                        ' shared object's mode when this instance is a different
                                        ' one.
                                        SetExpiredFlag(AppGlobals._licenseChecker.GetTrialMode())
                                    Else  'Must be 0 meaning usage is up
                                        ' A new row whose count is still 0 after the retry is
                                        ' treated as exhausted.
                                        RetStatus = TrialStatus.ic_NoMoreUsesEx_CountError
                                        _TM = TrialModes.FileLoadLimitation
                                    End If
                                ElseIf _TM = TrialModes.FileLoadLimitation Then
                                    ' In load mode the flag is written without looking at r.
                                    SetExpiredFlag(AppGlobals._licenseChecker.GetTrialMode())
                                End If
                                Return RetStatus
                            Else
                                ' Reached when the insert failed or produced no id; the machine is
                                ' treated as having no uses left.
                                RetStatus = TrialStatus.ic_NoMoreUsesEx_CountError
                                _TM = TrialModes.FileLoadLimitation
                                Return RetStatus
                            End If
                        End If
                    ' CheckifNew could not open a connection, which is reported as ic_NoConnection
                    ' rather than as a count error.
                    Case DbResult.LoadLimit_NoInternet
                        'No Internet
                        RetStatus = TrialStatus.ic_NoConnection
                        _TM = TrialModes.FileLoadLimitation
                        Return RetStatus
                    ' Any other CheckifNew result comes from a failed query and is treated as a
                    ' count error.
                    Case Else
                        RetStatus = TrialStatus.ic_NoMoreUsesEx_CountError
                        _TM = TrialModes.FileLoadLimitation
                        Return RetStatus
                End Select

            End If
        Else
            'No Internet
            RetStatus = TrialStatus.ic_ExpDateEx_NoInternet
            _TM = TrialModes.FileLoadLimitation
            Return RetStatus
        End If
    End Function

    ''' <summary>
    ''' Save-limit check keyed by public IP plus hardware id. An existing save row has its remaining
    ''' count read. A missing row is inserted, then read back. Besides returning a status it sets
    ''' _TM and _SaveCount and, on several branches, rewrites the encrypted mode file through
    ''' StoreSaves.
    ''' </summary>
    Public Function ValidateSaveState() As TrialStatus
        Dim RetStatus As TrialStatus
        Dim r As Int32 = 0
        Dim NW As LicenseInfo = Nothing
        Try
            Dim NW2 As New LicenseInfo()
            NW = NW2
        Catch ex As Exception

        End Try
        If NW.CheckInternetConnection() Then
            'Check Reply
            Dim RetVal As DbResult
            Dim SaveUID As Int64 = 0
            ' The key is the public IP, a resource separator and the hardware id; it is tested
            ' with Length > 1 below before any branch uses it.
            Dim UserKey As String = NW.CheckingPublicIP() & ResourceStrings.GetString(1479154404) & NW.HardwareId()
            ' SelectSaveUID assigns the scalar directly; a query that finds no row yields Nothing,
            ' which converts to 0 and sends control to the insert branch.
            RetVal = SelectSaveUID(UserKey, SaveUID)
            Select Case RetVal
                Case DbResult.LoadLimit_Success
                    ' Existing row: the mode becomes FileSaveLimitation whether the count is
                    ' positive or zero, and this branch does not rewrite the mode file.
                    If UserKey.Length > 1 AndAlso SaveUID > 0 Then
                        SelectIncrementCountSave(SaveUID, r)
                        If r > 0 Then
                            _SaveCount = r
                            RetStatus = TrialStatus.ic_Grace_Is_More
                        Else
                            RetStatus = TrialStatus.ic_Grace_Is_Zero
                        End If
                        _TM = TrialModes.FileSaveLimitation
                        Return RetStatus
                    ElseIf UserKey.Length > 1 AndAlso SaveUID = 0 Then
                        Dim x As Int64 = 0
                        RetVal = InsertVAddressSave(NW, x)
                        If RetVal = DbResult.LoadLimit_Success AndAlso x > 0 Then
                            ' Same one-second pause and single retry as the load path; the
                            ' DbResult of each read is ignored and only r decides the outcome.
                            System.Threading.Thread.Sleep(1000)
                            SelectIncrementCountSave(x, r)
                            If r = 0 Then
                                'Try Again
                                SelectIncrementCountSave(x, r)
                            End If
                            ' Only a positive count records FileSaveLimitation in the mode file.
                            ' Example: r = 5 sets _SaveCount to 5 and stores save mode; r = 0
                            ' returns a count error and leaves the file as it was.
                            If r > 0 Then
                                _SaveCount = r
                                RetStatus = TrialStatus.ic_Grace_Is_More
                                _TM = TrialModes.FileSaveLimitation
                                StoreSaves(TrialModes.FileSaveLimitation)
                            Else
                                RetStatus = TrialStatus.ic_NoMoreUsesEx_CountError
                                _TM = TrialModes.FileLoadLimitation
                            End If
                            Return RetStatus
                        Else
                            ' A failed insert or an id of 0 records load limitation in the mode
                            ' file as well as in _TM.
                            RetStatus = TrialStatus.ic_NoMoreUsesEx_CountError
                            _TM = TrialModes.FileLoadLimitation
                            StoreSaves(TrialModes.FileLoadLimitation)
                            Return RetStatus
                        End If
                    End If
                ' The server is unreachable although the machine is online.
                Case DbResult.LoadLimit_NoInternet
                    'No Internet
                    RetStatus = TrialStatus.ic_NoConnection
                    _TM = TrialModes.FileLoadLimitation
                    ' Dir returns an empty string when the mode file is missing, so load
                    ' limitation is written only if no file exists yet; an earlier save-mode
                    ' record survives a server outage.
                    If Len(Dir(AppGlobals._paths.GetDataFolder() & ResourceStrings.GetString(1479149873), FileAttribute.Normal)) = 0 Then
                        StoreSaves(TrialModes.FileLoadLimitation)
                    End If
                    Return RetStatus
            End Select
        Else
            'No Internet
            RetStatus = TrialStatus.ic_ExpDateEx_NoInternet
            ' With no connection at all, the mode file is overwritten with load limitation
            ' unconditionally, unlike the unreachable-server branch above.
            _TM = TrialModes.FileLoadLimitation
            StoreSaves(TrialModes.FileLoadLimitation)
            Return RetStatus
        End If
        ' Reached when the lookup succeeded but the key was one character or shorter, or when the
        ' lookup query failed. RetStatus then holds its default value and _TM is unchanged.
        Return RetStatus
    End Function

    ''' <summary>
    ''' Builds a fixed prefix followed by the text for the mode, encrypts it with key index 0 and
    ''' overwrites the mode file in the data folder. Any other mode leaves ModeText empty, so only
    ''' the prefix is written.
    ''' </summary>
    Private Sub StoreSaves(ByVal TheMode As TrialModes)
        Dim ModeText As String = String.Empty
        Select Case TheMode
            Case TrialModes.FileSaveLimitation
                ModeText = ResourceStrings.GetString(1479149868)
            Case TrialModes.FileLoadLimitation
                ModeText = ResourceStrings.GetString(1479149909)
        End Select
        Dim StringToSave As String = ResourceStrings.GetString(1479149938) & ModeText
        ' The key bytes become a string through Encoding.Default before AesCrypto uses them;
        ' ReadTrialMode decrypts with the same index and encoding, so both must change together.
        Dim StringToWrite As String = AesCrypto.TransformText(StringToSave, System.Text.Encoding.Default.GetString(GetKeyBytes(0)), AesCrypto.CryptoMode.Encrypt)
        ' Passing False overwrites the file instead of appending, so the file only ever holds the
        ' latest mode.
        My.Computer.FileSystem.WriteAllText(AppGlobals._paths.GetDataFolder() & ResourceStrings.GetString(1479149873), StringToWrite, False)
    End Sub

    ''' <summary>
    ''' Reads the mode file, decrypts it and strips one resource substring before matching three
    ''' known texts. Two of them map to FileLoadLimitation and one to FileSaveLimitation. A missing
    ''' file, a read error or a decryption error all give FileLoadLimitation.
    ''' </summary>
    Public Function ReadTrialMode() As TrialModes
        Try
            Dim hmm As String = String.Empty
            hmm = My.Computer.FileSystem.ReadAllText(AppGlobals._paths.GetDataFolder() & ResourceStrings.GetString(1479149873))
            Dim rmode As String = String.Empty
            Try
                ' A decryption failure is caught on its own so that a damaged file gives load
                ' limitation rather than reaching the outer handler.
                rmode = AesCrypto.TransformText(hmm, System.Text.Encoding.Default.GetString(GetKeyBytes(0)), AesCrypto.CryptoMode.Decrypt).Replace(ResourceStrings.GetString(1479155220), String.Empty)
            Catch decryptEx As Exception
                Return TrialModes.FileLoadLimitation
            End Try
            ' Text matching no case reaches the end of the function without a Return; VB then
            ' returns the enum's zero value, which is FileLoadLimitation.
            Select Case rmode
                Case ResourceStrings.GetString(1479155212)
                    Return TrialModes.FileLoadLimitation
                Case ResourceStrings.GetString(1479149920)
                    Return TrialModes.FileSaveLimitation
                Case ResourceStrings.GetString(1479149700)
                    Return TrialModes.FileLoadLimitation
            End Select
        Catch ex As Exception
            Return TrialModes.FileLoadLimitation
        End Try
    End Function

    ''' <summary>
    ''' Gives the byte form of a fixed ASCII key for indexes 0 to 2 and Nothing for any other index;
    ''' only index 0 is passed in this class.
    ''' </summary>
    Protected Function GetKeyBytes(ByVal Index As Integer) As Byte()
        Select Case Index
            Case 0
                Dim Key_1() As Byte = System.Text.Encoding.ASCII.GetBytes("AES_KEY_0_PLACEHOLDER___________")
                Return Key_1
            Case 1
                Dim Key_1() As Byte = System.Text.Encoding.ASCII.GetBytes("AES_KEY_1_PLACEHOLDER___________")
                Return Key_1
            Case 2
                Dim Key_1() As Byte = System.Text.Encoding.ASCII.GetBytes("AES_KEY_2_PLACEHOLDER___________")
                Return Key_1
            Case Else
                Return Nothing
        End Select
    End Function

    ''' <summary>
    ''' Looks up the id of this machine's load row. The query is built from whichever IPs are
    ''' present: both, public only or private only. Each value is escaped with
    ''' MySqlHelper.EscapeString before being placed between resource fragments.
    ''' </summary>
    Private Function CheckifNew(ByVal UserLogs As LicenseInfo, ByRef RetLInt As Int64) As DbResult
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim TheAdapter As New MySql.Data.MySqlClient.MySqlDataAdapter
        Dim Qstr As String = String.Empty
        'Open Connection
        Dim conn As New MySql.Data.MySqlClient.MySqlConnection
        'Enter the server, username, and password for the new database connection
        conn.ConnectionString = AppGlobals._paths.MySqlSettings(1) & ResourceStrings.GetString(1479155633) & _
                                AppGlobals._paths.MySqlSettings(2) & ResourceStrings.GetString(1479155633) & _
                                AppGlobals._paths.MySqlSettings(3) & ResourceStrings.GetString(1479155633) & _
                                AppGlobals._paths.MySqlSettings(4) & ResourceStrings.GetString(1479155633) & _
                                AppGlobals._paths.MySqlSettings(5) & ResourceStrings.GetString(1479153924)
        Try
            conn.Open()
        Catch p As MySql.Data.MySqlClient.MySqlException
            'connection failed
            Return DbResult.LoadLimit_NoInternet
        End Try
        Try
            'Make sure we have the command assigned the connection
            cmd.Connection = conn
            TheAdapter.SelectCommand = cmd

            ' Each condition calls the IP methods again, and the two-IP and public-only queries
            ' share the same leading fragment. ValidateLoadState guarantees at least one IP is
            ' non-empty, so one branch always sets Qstr.
            If UserLogs.CheckingPublicIP().Length > 0 And UserLogs.CheckingPrivateIP().Length > 0 Then
                Qstr = ResourceStrings.GetString(1479153803) & MySql.Data.MySqlClient.MySqlHelper.EscapeString(UserLogs.CheckingPublicIP()) & ResourceStrings.GetString(1479149784) & MySql.Data.MySqlClient.MySqlHelper.EscapeString(UserLogs.CheckingPrivateIP()) & ResourceStrings.GetString(1479154973)
            ElseIf UserLogs.CheckingPublicIP().Length > 0 And UserLogs.CheckingPrivateIP().Length = 0 Then
                Qstr = ResourceStrings.GetString(1479153803) & MySql.Data.MySqlClient.MySqlHelper.EscapeString(UserLogs.CheckingPublicIP()) & ResourceStrings.GetString(1479154973)
            ElseIf UserLogs.CheckingPublicIP().Length = 0 And UserLogs.CheckingPrivateIP().Length > 0 Then
                Qstr = ResourceStrings.GetString(1479153867) & MySql.Data.MySqlClient.MySqlHelper.EscapeString(UserLogs.CheckingPrivateIP()) & ResourceStrings.GetString(1479154973)
            End If
            cmd.CommandText = Qstr
            ' This inner Catch takes any exception, MySqlException included. A failed lookup
            ' therefore returns Success with 0, which ValidateLoadState treats as a new machine
            ' and answers by inserting a row.
            Try
                RetLInt = cmd.ExecuteScalar
            Catch ex As Exception
                RetLInt = 0
            End Try
            Return DbResult.LoadLimit_Success
        Catch myException As MySql.Data.MySqlClient.MySqlException
            'query failed
            Return DbResult.LoadLimit_GenericReturn
        Finally
            'Make sure we close the connection so we have it back for other connections
            If Not (conn.State = ConnectionState.Closed) Then
                conn.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Inserts a new load row through named parameters. The id and one other column go as DBNull,
    ''' the usage type comes from _TM and the counter starts at 0. Both date columns get today, the
    ''' loaded count starts at 1, and the row carries the IPs, contact fields, an empty details
    ''' value, the version text and the release date.
    ''' </summary>
    Private Function InsertVAddress(ByVal UserLogs As LicenseInfo, ByRef In_LongInt As Int64) As DbResult
        'Open Connection
        Dim conn As New MySql.Data.MySqlClient.MySqlConnection
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim TheAdapter As New MySql.Data.MySqlClient.MySqlDataAdapter
        ' The date is month, separator, day, separator, four-digit year, with month and day padded
        ' to two digits; for example month 3 and day 7 become 03 and 07.
        Dim TodayText As String = Utilities.PadWithZeros(Now.Month.ToString, 2) & ResourceStrings.GetString(1479154740) & Utilities.PadWithZeros(Now.Day.ToString, 2) & ResourceStrings.GetString(1479154740) & Now.Year.ToString

        'Enter the server, username, and password for the new database connection
        conn.ConnectionString = AppGlobals._paths.MySqlSettings(1) & ResourceStrings.GetString(1479155633) & _
                                AppGlobals._paths.MySqlSettings(2) & ResourceStrings.GetString(1479155633) & _
                                AppGlobals._paths.MySqlSettings(3) & ResourceStrings.GetString(1479155633) & _
                                AppGlobals._paths.MySqlSettings(4) & ResourceStrings.GetString(1479155633) & _
                                AppGlobals._paths.MySqlSettings(5) & ResourceStrings.GetString(1479153924)
        ' Open sits inside the same Try as the insert, so an unreachable server comes back as
        ' LoadLimit_GenericReturn here, not NoInternet; ValidateLoadState handles both as a count
        ' error.
        Try
            conn.Open()
            'Make sure we have the command assigned the connection
            cmd = New MySql.Data.MySqlClient.MySqlCommand
            cmd.Connection = conn

            cmd.CommandText = ResourceStrings.GetString(1479149817)
            cmd.Parameters.AddWithValue(ResourceStrings.GetString(1479149359), DBNull.Value)  'UID Auto Increment
            cmd.Parameters.AddWithValue(ResourceStrings.GetString(1479154353), DBNull.Value)
            ' In FileSaveLimitation mode neither case matches and no usage-type parameter is
            ' added.
            Select Case _TM
                Case TrialModes.FileLoadLimitation
                    cmd.Parameters.AddWithValue(ResourceStrings.GetString(1479154170), ResourceStrings.GetString(1479154148))  'Usage Type
                Case TrialModes.ExpiryLimitation
                    cmd.Parameters.AddWithValue(ResourceStrings.GetString(1479154170), ResourceStrings.GetString(1479154155))
            End Select
            cmd.Parameters.AddWithValue(ResourceStrings.GetString(1479149394), 0)
            cmd.Parameters.AddWithValue(ResourceStrings.GetString(1479149382), TodayText)
            cmd.Parameters.AddWithValue(ResourceStrings.GetString(1479149410), TodayText)
            cmd.Parameters.AddWithValue(ResourceStrings.GetString(1479149192), DBNull.Value)

            cmd.Parameters.AddWithValue(ResourceStrings.GetString(1479149236), 1)  'Loaded
            cmd.Parameters.AddWithValue(ResourceStrings.GetString(1479149220), UserLogs.CheckingPublicIP())
            cmd.Parameters.AddWithValue(ResourceStrings.GetString(1479149257), UserLogs.CheckingPrivateIP())
            cmd.Parameters.AddWithValue(ResourceStrings.GetString(1479154076), UserLogs.Company())
            cmd.Parameters.AddWithValue(ResourceStrings.GetString(1479154050), UserLogs.Location())
            cmd.Parameters.AddWithValue(ResourceStrings.GetString(1479149297), UserLogs.PhoneNumber())
            cmd.Parameters.AddWithValue(ResourceStrings.GetString(1479149287), String.Empty)  'Details
            cmd.Parameters.AddWithValue(ResourceStrings.GetString(1479154080), AppGlobals._session.GetVersionText())
            cmd.Parameters.AddWithValue(ResourceStrings.GetString(1479154134), AppGlobals._session.GetReleaseDate().ToShortDateString)
            cmd.ExecuteNonQuery()
            ' LastInsertedId is the auto-increment id produced by this insert; ValidateLoadState
            ' passes it to SelectIncrementCount to read the new row's count.
            In_LongInt = cmd.LastInsertedId
            Return DbResult.LoadLimit_Success
        Catch myException As MySql.Data.MySqlClient.MySqlException
            'query failed
            Return DbResult.LoadLimit_GenericReturn
        Finally
            'Make sure we close the connection so we have it back for other connections
            If Not (conn.State = ConnectionState.Closed) Then
                conn.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Reads the remaining load count for one row id. On a connection or query failure RetCount is
    ''' never assigned, so the caller's variable keeps the value it had before the call.
    ''' </summary>
    Private Function SelectIncrementCount(ByVal In_LongInt As Int64, ByRef RetCount As Int32) As DbResult
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim TheAdapter As New MySql.Data.MySqlClient.MySqlDataAdapter
        Dim Qstr As String = String.Empty
        'Open Connection
        Dim conn As New MySql.Data.MySqlClient.MySqlConnection
        'Enter the server, username, and password for the new database connection
        conn.ConnectionString = AppGlobals._paths.MySqlSettings(1) & ResourceStrings.GetString(1479155633) & _
                                AppGlobals._paths.MySqlSettings(2) & ResourceStrings.GetString(1479155633) & _
                                AppGlobals._paths.MySqlSettings(3) & ResourceStrings.GetString(1479155633) & _
                                AppGlobals._paths.MySqlSettings(4) & ResourceStrings.GetString(1479155633) & _
                                AppGlobals._paths.MySqlSettings(5) & ResourceStrings.GetString(1479153924)
        Try
            conn.Open()
        Catch p As MySql.Data.MySqlClient.MySqlException
            'connection failed
            Return DbResult.LoadLimit_NoInternet
        End Try
        Try
            'Make sure we have the command assigned the connection
            cmd.Connection = conn
            TheAdapter.SelectCommand = cmd

            ' The id is appended as plain decimal digits, for example 42 becomes "42", which is
            ' why no escaping is applied here.
            Qstr = ResourceStrings.GetString(1479149078) & CStr(In_LongInt)
            cmd.CommandText = Qstr
            RetCount = cmd.ExecuteScalar
            Return DbResult.LoadLimit_Success
        Catch myException As MySql.Data.MySqlClient.MySqlException
            'query failed
            Return DbResult.LoadLimit_GenericReturn
        Finally
            'Make sure we close the connection so we have it back for other connections
            If Not (conn.State = ConnectionState.Closed) Then
                conn.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Writes today's date, in the same padded format the insert uses, into the row with the given
    ''' id; ValidateLoadState calls it for known machines and ignores the result.
    ''' </summary>
    Private Function UpdateLoadDate(ByVal In_LongInt As Int64) As DbResult
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim TheAdapter As New MySql.Data.MySqlClient.MySqlDataAdapter
        Dim Qstr As String = String.Empty
        Dim TodayText As String = Utilities.PadWithZeros(Now.Month.ToString, 2) & ResourceStrings.GetString(1479154740) & Utilities.PadWithZeros(Now.Day.ToString, 2) & ResourceStrings.GetString(1479154740) & Now.Year.ToString
        'Open Connection
        Dim conn As New MySql.Data.MySqlClient.MySqlConnection
        'Enter the server, username, and password for the new database connection
        conn.ConnectionString = AppGlobals._paths.MySqlSettings(1) & ResourceStrings.GetString(1479155633) & _
                                AppGlobals._paths.MySqlSettings(2) & ResourceStrings.GetString(1479155633) & _
                                AppGlobals._paths.MySqlSettings(3) & ResourceStrings.GetString(1479155633) & _
                                AppGlobals._paths.MySqlSettings(4) & ResourceStrings.GetString(1479155633) & _
                                AppGlobals._paths.MySqlSettings(5) & ResourceStrings.GetString(1479153924)
        Try
            conn.Open()
        Catch p As MySql.Data.MySqlClient.MySqlException
            'connection failed
            Return DbResult.LoadLimit_NoInternet
        End Try
        Try
            'Make sure we have the command assigned the connection
            cmd.Connection = conn
            TheAdapter.SelectCommand = cmd

            ' The date string sits between two resource fragments and the id is appended last, so
            ' the statement targets one row.
            Qstr = ResourceStrings.GetString(1479149136) & TodayText & ResourceStrings.GetString(1479153746) & CStr(In_LongInt)
            cmd.CommandText = Qstr
            Dim RetVal As Int32 = 0
            RetVal = cmd.ExecuteNonQuery()
            Return DbResult.LoadLimit_Success
        Catch myException As MySql.Data.MySqlClient.MySqlException
            'query failed
            Return DbResult.LoadLimit_GenericReturn
        Finally
            'Make sure we close the connection so we have it back for other connections
            If Not (conn.State = ConnectionState.Closed) Then
                conn.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Runs a fixed update with the row id appended; it runs before SelectIncrementCount, so the
    ''' count read afterwards already includes this load.
    ''' </summary>
    Private Function IncrementLoad(ByVal In_LongInt As Int64) As DbResult
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim TheAdapter As New MySql.Data.MySqlClient.MySqlDataAdapter
        Dim Qstr As String = String.Empty
        'Open Connection
        Dim conn As New MySql.Data.MySqlClient.MySqlConnection
        'Enter the server, username, and password for the new database connection
        conn.ConnectionString = AppGlobals._paths.MySqlSettings(1) & ResourceStrings.GetString(1479155633) & _
                                AppGlobals._paths.MySqlSettings(2) & ResourceStrings.GetString(1479155633) & _
                                AppGlobals._paths.MySqlSettings(3) & ResourceStrings.GetString(1479155633) & _
                                AppGlobals._paths.MySqlSettings(4) & ResourceStrings.GetString(1479155633) & _
                                AppGlobals._paths.MySqlSettings(5) & ResourceStrings.GetString(1479153924)
        Try
            conn.Open()
        Catch p As MySql.Data.MySqlClient.MySqlException
            'connection failed
            Return DbResult.LoadLimit_NoInternet
        End Try
        Try
            'Make sure we have the command assigned the connection
            cmd.Connection = conn
            TheAdapter.SelectCommand = cmd

            Qstr = ResourceStrings.GetString(1479149158) & CStr(In_LongInt)
            cmd.CommandText = Qstr
            Dim RetVal As Int32 = 0
            RetVal = cmd.ExecuteNonQuery()
            Return DbResult.LoadLimit_Success
        Catch myException As MySql.Data.MySqlClient.MySqlException
            'query failed
            Return DbResult.LoadLimit_GenericReturn
        Finally
            'Make sure we close the connection so we have it back for other connections
            If Not (conn.State = ConnectionState.Closed) Then
                conn.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Writes an expired flag using one statement for expiry mode and another for load mode.
    ''' Neither statement gets a row id appended, so the statement text alone decides which rows
    ''' change.
    ''' </summary>
    Private Function SetExpiredFlag(ByVal TmMode As TrialModes) As DbResult
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim TheAdapter As New MySql.Data.MySqlClient.MySqlDataAdapter
        Dim Qstr As String = String.Empty
        'Open Connection
        Dim conn As New MySql.Data.MySqlClient.MySqlConnection
        'Enter the server, username, and password for the new database connection
        conn.ConnectionString = AppGlobals._paths.MySqlSettings(1) & ResourceStrings.GetString(1479155633) & _
                                AppGlobals._paths.MySqlSettings(2) & ResourceStrings.GetString(1479155633) & _
                                AppGlobals._paths.MySqlSettings(3) & ResourceStrings.GetString(1479155633) & _
                                AppGlobals._paths.MySqlSettings(4) & ResourceStrings.GetString(1479155633) & _
                                AppGlobals._paths.MySqlSettings(5) & ResourceStrings.GetString(1479153924)
        Try
            conn.Open()
        Catch p As MySql.Data.MySqlClient.MySqlException
            'connection failed
            Return DbResult.LoadLimit_NoInternet
        End Try
        Try
            'Make sure we have the command assigned the connection
            cmd.Connection = conn
            TheAdapter.SelectCommand = cmd
            ' Only expiry and load modes have a statement. TmMode is supplied by ValidateLoadState
            ' from AppGlobals._licenseChecker.
            If TmMode = TrialModes.ExpiryLimitation Then
                Qstr = ResourceStrings.GetString(1479149022)
            ElseIf TmMode = TrialModes.FileLoadLimitation Then
                Qstr = ResourceStrings.GetString(1479148860)
            End If
            cmd.CommandText = Qstr
            Dim RetVal As Int32 = 0
            RetVal = cmd.ExecuteNonQuery()
            Return DbResult.LoadLimit_Success
        Catch myException As MySql.Data.MySqlClient.MySqlException
            'query failed
            Return DbResult.LoadLimit_GenericReturn
        Finally
            'Make sure we close the connection so we have it back for other connections
            If Not (conn.State = ConnectionState.Closed) Then
                conn.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Finds the save-row id for a key of public IP plus hardware id. The key is escaped and placed
    ''' between two resource fragments, and the scalar result is assigned directly to the ByRef id.
    ''' </summary>
    Private Function SelectSaveUID(ByVal UserKey As String, ByRef In_LongInt As Int64) As DbResult
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim TheAdapter As New MySql.Data.MySqlClient.MySqlDataAdapter
        Dim Qstr As String = String.Empty
        'Open Connection
        Dim conn As New MySql.Data.MySqlClient.MySqlConnection
        'Enter the server, username, and password for the new database connection
        conn.ConnectionString = AppGlobals._paths.MySqlSettings(1) & ResourceStrings.GetString(1479155633) & _
                                AppGlobals._paths.MySqlSettings(2) & ResourceStrings.GetString(1479155633) & _
                                AppGlobals._paths.MySqlSettings(3) & ResourceStrings.GetString(1479155633) & _
                                AppGlobals._paths.MySqlSettings(4) & ResourceStrings.GetString(1479155633) & _
                                AppGlobals._paths.MySqlSettings(5) & ResourceStrings.GetString(1479153924)
        Try
            conn.Open()
        Catch p As MySql.Data.MySqlClient.MySqlException
            'connection failed
            Return DbResult.LoadLimit_NoInternet
        End Try
        Try
            'Make sure we have the command assigned the connection
            cmd.Connection = conn
            TheAdapter.SelectCommand = cmd

            Qstr = ResourceStrings.GetString(1479148691) & MySql.Data.MySqlClient.MySqlHelper.EscapeString(UserKey) & ResourceStrings.GetString(1479154973)
            cmd.CommandText = Qstr
            In_LongInt = cmd.ExecuteScalar
            Return DbResult.LoadLimit_Success
        Catch myException As MySql.Data.MySqlClient.MySqlException
            'query failed
            Return DbResult.LoadLimit_GenericReturn
        Finally
            'Make sure we close the connection so we have it back for other connections
            If Not (conn.State = ConnectionState.Closed) Then
                conn.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Inserts a new save row. It stores the machine name, the hardware id, their joined form with
    ''' the same separator as the lookup key, today's date, a fixed status text, the version, the
    ''' release date and a fixed usage type. Open is inside the Try, so an unreachable server gives
    ''' LoadLimit_GenericReturn.
    ''' </summary>
    Private Function InsertVAddressSave(ByVal UserLogs As LicenseInfo, ByRef In_LongInt As Int64) As DbResult
        'Open Connection
        Dim conn As New MySql.Data.MySqlClient.MySqlConnection
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim TheAdapter As New MySql.Data.MySqlClient.MySqlDataAdapter
        Dim TodayText As String = Utilities.PadWithZeros(Now.Month.ToString, 2) & ResourceStrings.GetString(1479154740) & Utilities.PadWithZeros(Now.Day.ToString, 2) & ResourceStrings.GetString(1479154740) & Now.Year.ToString

        'Enter the server, username, and password for the new database connection
        conn.ConnectionString = AppGlobals._paths.MySqlSettings(1) & ResourceStrings.GetString(1479155633) & _
                                AppGlobals._paths.MySqlSettings(2) & ResourceStrings.GetString(1479155633) & _
                                AppGlobals._paths.MySqlSettings(3) & ResourceStrings.GetString(1479155633) & _
                                AppGlobals._paths.MySqlSettings(4) & ResourceStrings.GetString(1479155633) & _
                                AppGlobals._paths.MySqlSettings(5) & ResourceStrings.GetString(1479153924)
        Try
            conn.Open()
            'Make sure we have the command assigned the connection
            cmd = New MySql.Data.MySqlClient.MySqlCommand
            cmd.Connection = conn

            cmd.CommandText = ResourceStrings.GetString(1479148746)
            cmd.Parameters.AddWithValue(ResourceStrings.GetString(1479149359), DBNull.Value)  'UID Auto Increment
            cmd.Parameters.AddWithValue(ResourceStrings.GetString(1479154353), DBNull.Value)
            cmd.Parameters.AddWithValue(ResourceStrings.GetString(1479154341), System.Environment.MachineName)
            cmd.Parameters.AddWithValue(ResourceStrings.GetString(1479154376), UserLogs.HardwareId())
            cmd.Parameters.AddWithValue(ResourceStrings.GetString(1479154428), System.Environment.MachineName & ResourceStrings.GetString(1479154404) & UserLogs.HardwareId())
            cmd.Parameters.AddWithValue(ResourceStrings.GetString(1479148509), TodayText)
            cmd.Parameters.AddWithValue(ResourceStrings.GetString(1479148483), ResourceStrings.GetString(1479148529))

            cmd.Parameters.AddWithValue(ResourceStrings.GetString(1479154080), AppGlobals._session.GetVersionText())
            cmd.Parameters.AddWithValue(ResourceStrings.GetString(1479154134), AppGlobals._session.GetReleaseDate().ToShortDateString)
            cmd.Parameters.AddWithValue(ResourceStrings.GetString(1479154170), ResourceStrings.GetString(1479148513)) 'Save Limitation
            cmd.ExecuteNonQuery()
            ' The new row's id is handed back so ValidateSaveState can read its remaining saves.
            In_LongInt = cmd.LastInsertedId
            Return DbResult.LoadLimit_Success
        Catch myException As MySql.Data.MySqlClient.MySqlException
            'query failed
            Return DbResult.LoadLimit_GenericReturn
        Finally
            'Make sure we close the connection so we have it back for other connections
            If Not (conn.State = ConnectionState.Closed) Then
                conn.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Reads the remaining save count for one row id using its own query fragment. As in the load
    ''' version, RetCount keeps the caller's value when the connection or query fails.
    ''' </summary>
    Private Function SelectIncrementCountSave(ByVal In_LongInt As Int64, ByRef RetCount As Int32) As DbResult
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim TheAdapter As New MySql.Data.MySqlClient.MySqlDataAdapter
        Dim Qstr As String = String.Empty
        'Open Connection
        Dim conn As New MySql.Data.MySqlClient.MySqlConnection
        'Enter the server, username, and password for the new database connection
        conn.ConnectionString = AppGlobals._paths.MySqlSettings(1) & ResourceStrings.GetString(1479155633) & _
                                AppGlobals._paths.MySqlSettings(2) & ResourceStrings.GetString(1479155633) & _
                                AppGlobals._paths.MySqlSettings(3) & ResourceStrings.GetString(1479155633) & _
                                AppGlobals._paths.MySqlSettings(4) & ResourceStrings.GetString(1479155633) & _
                                AppGlobals._paths.MySqlSettings(5) & ResourceStrings.GetString(1479153924)
        Try
            conn.Open()
        Catch p As MySql.Data.MySqlClient.MySqlException
            'connection failed
            Return DbResult.LoadLimit_NoInternet
        End Try
        Try
            'Make sure we have the command assigned the connection
            cmd.Connection = conn
            TheAdapter.SelectCommand = cmd
            ' The row id is appended as digits, so no escaping is needed for it.
            Qstr = ResourceStrings.GetString(1479148306) & CStr(In_LongInt)
            cmd.CommandText = Qstr
            RetCount = cmd.ExecuteScalar
            Return DbResult.LoadLimit_Success
        Catch myException As MySql.Data.MySqlClient.MySqlException
            'query failed
            Return DbResult.LoadLimit_GenericReturn
        Finally
            'Make sure we close the connection so we have it back for other connections
            If Not (conn.State = ConnectionState.Closed) Then
                conn.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Writes a save count into the row matched by a user key. The count is inserted as digits and
    ''' the key is escaped between fragments, and the scalar result of the statement is discarded.
    ''' </summary>
    Private Function UpdateSaves(ByVal UserKey As String, ByVal SaveCount As Int32) As DbResult
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim TheAdapter As New MySql.Data.MySqlClient.MySqlDataAdapter
        Dim Qstr As String = String.Empty
        'Open Connection
        Dim conn As New MySql.Data.MySqlClient.MySqlConnection
        'Enter the server, username, and password for the new database connection
        conn.ConnectionString = AppGlobals._paths.MySqlSettings(1) & ResourceStrings.GetString(1479155633) & _
                                AppGlobals._paths.MySqlSettings(2) & ResourceStrings.GetString(1479155633) & _
                                AppGlobals._paths.MySqlSettings(3) & ResourceStrings.GetString(1479155633) & _
                                AppGlobals._paths.MySqlSettings(4) & ResourceStrings.GetString(1479155633) & _
                                AppGlobals._paths.MySqlSettings(5) & ResourceStrings.GetString(1479153924)
        Try
            conn.Open()
        Catch p As MySql.Data.MySqlClient.MySqlException
            'connection failed
            Return DbResult.LoadLimit_NoInternet
        End Try
        Try
            'Make sure we have the command assigned the connection
            cmd.Connection = conn
            TheAdapter.SelectCommand = cmd

            Qstr = ResourceStrings.GetString(1479148369) & CStr(SaveCount) & ResourceStrings.GetString(1479148385) & MySql.Data.MySqlClient.MySqlHelper.EscapeString(UserKey) & ResourceStrings.GetString(1479154973)
            cmd.CommandText = Qstr
            Dim RetVal As Int32 = 0
            RetVal = cmd.ExecuteScalar
            Return DbResult.LoadLimit_Success
        Catch myException As MySql.Data.MySqlClient.MySqlException
            'query failed
            Return DbResult.LoadLimit_GenericReturn
        Finally
            'Make sure we close the connection so we have it back for other connections
            If Not (conn.State = ConnectionState.Closed) Then
                conn.Close()
            End If
        End Try
    End Function
End Class
