' Decides which trial restriction applies by querying a MySQL database with the sign-in details
' that a BWorking instance supplies, and caches the outcome in instance fields that the getters
' expose. Each of the two public check methods looks up a record for the user and creates one when
' none exists. It then reads a count from that record, sets mTrialMode and a limit field, and
' returns a TrialStatus. The chosen mode is also saved in encrypted form to a file in the data
' folder by AQMWriteTrialMode, and ExtReadTrialMode reads it back. Every database helper builds
' its own connection string, opens and closes its own connection, and reports MysqlOffline when
' opening fails or QueryError when the query fails.
Imports MySql.Data.MySqlClient

Partial Public NotInheritable Class TrialChecker

#Disable Warning BC42107
    ''' <summary>
    ''' Current trial mode. Every failure path in the check methods resets it to FileLoadLimitation,
    ''' so that mode acts as the fallback.
    ''' </summary>
    Private mTrialMode As TrialModes
    Private mstate As TrialStatus = TrialStatus.NotInitialized
    ''' <summary>
    ''' Number of files allowed, taken from the database by ExtGetFileLoadLimit, but only when the
    ''' value read is positive. Otherwise it keeps its previous value, initially 0.
    ''' </summary>
    Private aqmTotFileLoad As Integer = 0
    ''' <summary>
    ''' Day count stored by ExtGetTrialLimitation, but only in ExpiryLimitation mode and only when
    ''' the value read is positive.
    ''' </summary>
    Private aqmExpiryDays As Integer = 0

    ''' <summary>
    ''' The default mode is the same FileLoadLimitation used as the fallback after errors.
    ''' </summary>
    Public Sub New()
        mTrialMode = TrialModes.FileLoadLimitation
    End Sub

    ''' <summary>
    ''' The starting mode matters because ExtGetTrialLimitation turns the day count into an expiry
    ''' status only when the mode is ExpiryLimitation.
    ''' </summary>
    Public Sub New(ByVal tm As TrialModes)
        mTrialMode = tm
    End Sub

    Public Function getTrialMode() As TrialModes
        Return mTrialMode
    End Function

    Public Function getState() As TrialStatus
        Return mstate
    End Function

    Public Function getFileLoadLimit() As Integer
        Return aqmTotFileLoad
    End Function

    Public Function getMaxAllowedDays() As Integer
        Return aqmExpiryDays
    End Function

    ''' <summary>
    ''' Requires a possible sign-in and at least one of username or password. It finds the user's
    ''' record id; an existing record has its date and day count reset, then its days are read. With
    ''' no record, it creates one and reads the new record's days. For example, in expiry mode pdays
    ''' 30 stores 30 and returns ExpiryLimited. Zero days returns Expired for an existing record and
    ''' GenericError for a new one.
    ''' </summary>
    Public Function ExtGetTrialLimitation() As TrialStatus
        Dim result As TrialStatus
        Dim BWorkSignUser As Boolean = False
        Dim pdays As Integer = 0
        Dim AQMrecupero As BWorking = Nothing
        Try
            ' BWorking is the source of the sign-in username, password and code used by every
            ' lookup below.
            AQMrecupero = New BWorking
        Catch ex As Exception
        End Try
        If AQMrecupero.AQMCanMakeSignin() Then
            ' Uses non-short-circuit And, so both lengths are evaluated. The user is rejected only
            ' when both values are empty.
            If AQMrecupero.getSignInPassword().Length = 0 And AQMrecupero.getSignInUsername().Length = 0 Then
                result = TrialStatus.UsernameEmptyOrNothing
                mTrialMode = TrialModes.FileLoadLimitation
                Return result
            End If
            Dim dbres As DbResult = Nothing
            Dim recordId As Long = 0
            ' A zero id means no matching record was found, which sends the flow to the creation
            ' branch below.
            dbres = AQMGetTotLoadCount(AQMrecupero, recordId)
            If dbres = DbResult.Success Then
                If recordId > 0 Then
                    ' Both reset calls run before the day count is read, so the read sees their
                    ' effect. Their results are ignored, so a failed reset does not stop the read.
                    AQMresetAccDate(recordId)
                    AQMresetDayCount(recordId)
                    dbres = AQMGetLoadDaysCount(recordId, pdays)
                    If dbres = DbResult.Success Then
                        ' Only expiry mode turns the day count into a status.
                        If mTrialMode = TrialModes.ExpiryLimitation Then
                            If pdays > 0 Then
                                aqmExpiryDays = pdays
                                result = TrialStatus.ExpiryLimited
                            Else
                                result = TrialStatus.Expired
                            End If
                        End If
                        Return result
                    End If
                    ' Any failure of the day read, QueryError included, is reported as
                    ' MysqlOffline.
                    result = TrialStatus.MysqlOffline
                    mTrialMode = TrialModes.FileLoadLimitation
                    Return result
                End If
                Dim newId As Long = 0
                dbres = AQMCreateLoadRecord(AQMrecupero, newId)
                If dbres = DbResult.Success AndAlso newId > 0 Then
                    ' Waits one second after creating the record, then reads it again when the
                    ' first read yields 0. This gives the new row a second chance to return its
                    ' day count.
                    System.Threading.Thread.Sleep(1000)
                    AQMGetLoadDaysCount(newId, pdays)
                    If pdays = 0 Then
                        AQMGetLoadDaysCount(newId, pdays)
                    End If
                    If mTrialMode = TrialModes.ExpiryLimitation Then
                        If pdays > 0 Then
                            aqmExpiryDays = pdays
                            result = TrialStatus.ExpiryLimited
                            ' Syncs using the mode of the global AppGlobals.Trial instance rather
                            ' than this instance's own field.
                            AQMSyncTrialMode(AppGlobals.Trial.getTrialMode())
                        Else
                            result = TrialStatus.GenericError
                            mTrialMode = TrialModes.FileLoadLimitation
                        End If
                    ElseIf mTrialMode = TrialModes.FileLoadLimitation Then
                        AQMSyncTrialMode(AppGlobals.Trial.getTrialMode())
                    End If
                    Return result
                End If
                result = TrialStatus.GenericError
                mTrialMode = TrialModes.FileLoadLimitation
                Return result
            ElseIf dbres = DbResult.MysqlOffline Then
                result = TrialStatus.MysqlOffline
                mTrialMode = TrialModes.FileLoadLimitation
                Return result
            Else
                result = TrialStatus.GenericError
                mTrialMode = TrialModes.FileLoadLimitation
                Return result
            End If
        Else
            result = TrialStatus.UsernameEmptyOrNothing
            mTrialMode = TrialModes.FileLoadLimitation
            Return result
        End If
    End Function

    ''' <summary>
    ''' Builds a key from the username, a fixed separator string and the sign-in code, then looks up
    ''' a record id with it. An existing record yields its count, with FileSaveLimited when the
    ''' count is positive and NoMoreFileAllow otherwise. With no record, it creates one, reads its
    ''' count and saves FileSaveLimitation to the mode file. When the database is offline, it falls
    ''' back to FileLoadLimitation.
    ''' </summary>
    Public Function ExtGetFileLoadLimit() As TrialStatus
        Dim result As TrialStatus
        Dim BWorkSignUser As Boolean = False
        Dim pcount As Integer = 0
        Dim AQMrecupero As BWorking = Nothing
        Dim status As TrialStatus
        Try
            AQMrecupero = New BWorking
        Catch ex As Exception
        End Try
        If AQMrecupero.AQMCanMakeSignin() Then
            Dim dbres As DbResult = Nothing
            Dim recordId As Long = 0
            ' The separator keeps the username and code apart inside one lookup value. The Length
            ' checks below test this combined key.
            Dim signKey As String = AQMrecupero.getSignInUsername() & StringTable.GetString(-1713284074) & AQMrecupero.getSignInCode()
            dbres = AQMGetLoadUserId(signKey, recordId)
            If dbres = DbResult.Success Then
                ' For example, a count of 12 stores 12 in aqmTotFileLoad and returns
                ' FileSaveLimited.
                If signKey.Length > 1 AndAlso recordId > 0 Then
                    AQMteLoadTotDayCount(recordId, pcount)
                    If pcount > 0 Then
                        aqmTotFileLoad = pcount
                        status = TrialStatus.FileSaveLimited
                    Else
                        status = TrialStatus.NoMoreFileAllow
                    End If
                    ' The mode becomes FileSaveLimitation even when no files remain, so callers
                    ' must tell the two cases apart by the returned status.
                    mTrialMode = TrialModes.FileSaveLimitation
                    Return status
                End If
                If signKey.Length > 1 AndAlso recordId = 0 Then
                    Dim newId As Long = 0
                    dbres = AQMCreateSaveRecord(AQMrecupero, newId)
                    If dbres = DbResult.Success AndAlso newId > 0 Then
                        ' Same pause-and-retry pattern as the expiry check, used so a freshly
                        ' created row can return its count.
                        System.Threading.Thread.Sleep(1000)
                        AQMteLoadTotDayCount(newId, pcount)
                        If pcount = 0 Then
                            AQMteLoadTotDayCount(newId, pcount)
                        End If
                        If pcount > 0 Then
                            aqmTotFileLoad = pcount
                            status = TrialStatus.FileSaveLimited
                            mTrialMode = TrialModes.FileSaveLimitation
                            ' The mode file is written on the successful creation path but not for
                            ' an existing record.
                            AQMWriteTrialMode(TrialModes.FileSaveLimitation)
                        Else
                            status = TrialStatus.GenericError
                            mTrialMode = TrialModes.FileLoadLimitation
                        End If
                        Return status
                    End If
                    status = TrialStatus.GenericError
                    mTrialMode = TrialModes.FileLoadLimitation
                    ' Creating the record failed, so FileLoadLimitation is both applied and saved.
                    AQMWriteTrialMode(TrialModes.FileLoadLimitation)
                    Return status
                End If
            ElseIf dbres = DbResult.MysqlOffline Then
                status = TrialStatus.MysqlOffline
                mTrialMode = TrialModes.FileLoadLimitation
                ' Dir returns an empty string when the mode file is missing. So while offline, the
                ' fallback mode is written only if no mode was saved before, and any saved mode is
                ' kept.
                If Len(Dir(AppGlobals.AppConfig.GetDataFolder() & StringTable.GetString(-1713288729), FileAttribute.Normal)) = 0 Then
                    AQMWriteTrialMode(TrialModes.FileLoadLimitation)
                End If
                Return status
            End If
        Else
            ' With no possible sign-in, the fallback mode is applied and also saved to the file.
            status = TrialStatus.UsernameEmptyOrNothing
            mTrialMode = TrialModes.FileLoadLimitation
            AQMWriteTrialMode(TrialModes.FileLoadLimitation)
            Return status
        End If
        ' Reached only when the lookup returned QueryError, or when the combined key is one
        ' character or shorter.
        Return result
    End Function

    ''' <summary>
    ''' Writes a fixed prefix followed by the mode's text, encrypted with key index 0. WriteAllText
    ''' with False overwrites the file. ExpiryLimitation matches no case, so only the prefix is
    ''' written for it.
    ''' </summary>
    Private Sub AQMWriteTrialMode(ByVal mode As TrialModes)
        Dim modeText As String = String.Empty
        Select Case mode
            Case TrialModes.FileSaveLimitation
                modeText = StringTable.GetString(-1713288712)
            Case TrialModes.FileLoadLimitation
                modeText = StringTable.GetString(-1713288829)
        End Select
        Dim plainText As String = StringTable.GetString(-1713288790) & modeText
        ' The key bytes are turned into a string with Encoding.Default. ExtReadTrialMode must do
        ' the same for decryption to succeed.
        Dim cipherText As String = CryptoHelper.Transform(plainText, System.Text.Encoding.Default.GetString(GetKeyBytes(0)), CryptoHelper.CryptoMode.Encrypt)
        My.Computer.FileSystem.WriteAllText(AppGlobals.AppConfig.GetDataFolder() & StringTable.GetString(-1713288729), cipherText, False)
    End Sub

    ''' <summary>
    ''' Reverses AQMWriteTrialMode. It reads the file, decrypts it with the same key, removes a
    ''' fixed substring, then maps the remaining text to a mode. Any exception, such as a missing
    ''' file or a decryption failure, yields FileLoadLimitation.
    ''' </summary>
    Public Function ExtReadTrialMode() As TrialModes
        Dim result As TrialModes
        Try
            Dim fileText As String = String.Empty
            fileText = My.Computer.FileSystem.ReadAllText(AppGlobals.AppConfig.GetDataFolder() & StringTable.GetString(-1713288729))
            Dim decoded As String = String.Empty
            Try
                decoded = CryptoHelper.Transform(fileText, System.Text.Encoding.Default.GetString(GetKeyBytes(0)), CryptoHelper.CryptoMode.Decrypt).Replace(StringTable.GetString(-1713283183), String.Empty)
            Catch ex As Exception
                result = TrialModes.FileLoadLimitation
                Return result
            End Try
            ' One specific decoded value maps straight to FileLoadLimitation before the two known
            ' mode texts are compared.
            If decoded = StringTable.GetString(-1713283383) Then
                result = TrialModes.FileLoadLimitation
            Else
                ' Text matching neither case leaves result at the enum's default value 0, which is
                ' FileLoadLimitation.
                Select Case decoded
                    Case StringTable.GetString(-1713288780)
                        result = TrialModes.FileSaveLimitation
                    Case StringTable.GetString(-1713288880)
                        result = TrialModes.FileLoadLimitation
                End Select
            End If
        Catch ex As Exception
            result = TrialModes.FileLoadLimitation
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Returns one of three fixed keys, or Nothing for any other index. Writing and reading the
    ''' mode file both use index 0, and they must use the same index for the file to be readable.
    ''' </summary>
    Protected Function GetKeyBytes(ByVal index As Integer) As Byte()
        Select Case index
            Case 0
                Return System.Text.Encoding.Default.GetBytes("YOUR_TRIAL_KEY_1")
            Case 1
                Return System.Text.Encoding.Default.GetBytes("YOUR_TRIAL_KEY_2")
            Case 2
                Return System.Text.Encoding.Default.GetBytes("YOUR_TRIAL_KEY_3")
            Case Else
                Return Nothing
        End Select
    End Function

    ''' <summary>
    ''' Finds the user's record id. The query depends on which sign-in values are present: username
    ''' and password together, username alone, or password alone. Each value is escaped with
    ''' MySqlHelper.EscapeString before being concatenated. The id is returned through pid.
    ''' </summary>
    Private Function AQMGetTotLoadCount(ByVal bapa As BWorking, ByRef pid As Long) As DbResult
        Dim MysqlCMD As MySqlCommand = New MySqlCommand
        Dim MysqlAdapter As New MySqlDataAdapter
        Dim SQLquery As String = String.Empty
        Dim MysqlConn As MySqlConnection = New MySqlConnection
        ' Ten pieces: the five values from DbParams 1 to 5, with a fixed separator after each of
        ' the first four and a closing piece at the end.
        Dim myarray(9) As String
        myarray(0) = DirectCast(AppGlobals.AppConfig.DbParams(1), String)
        myarray(1) = StringTable.GetString(-1713283346)
        myarray(2) = DirectCast(AppGlobals.AppConfig.DbParams(2), String)
        myarray(3) = StringTable.GetString(-1713283346)
        myarray(4) = DirectCast(AppGlobals.AppConfig.DbParams(3), String)
        myarray(5) = StringTable.GetString(-1713283346)
        myarray(6) = DirectCast(AppGlobals.AppConfig.DbParams(4), String)
        myarray(7) = StringTable.GetString(-1713283346)
        myarray(8) = DirectCast(AppGlobals.AppConfig.DbParams(5), String)
        myarray(9) = StringTable.GetString(-1713284718)
        ' Every helper in this class repeats this connection-string construction, so a change to
        ' the connection format must be made in all of them.
        MysqlConn.ConnectionString = String.Concat(myarray)
        Try
            MysqlConn.Open()
        Catch myerror As MySqlException
            'errore connessione
            Return DbResult.MysqlOffline
        End Try
        Try
            MysqlCMD.Connection = MysqlConn
            MysqlAdapter.SelectCommand = MysqlCMD
            If bapa.getSignInUsername().Length > 0 And bapa.getSignInPassword().Length > 0 Then
                SQLquery = StringTable.GetString(-1713284833) & MySqlHelper.EscapeString(bapa.getSignInUsername()) & StringTable.GetString(-1713288948) & MySqlHelper.EscapeString(bapa.getSignInPassword()) & StringTable.GetString(-1713283674)
            ElseIf bapa.getSignInUsername().Length > 0 And bapa.getSignInPassword().Length = 0 Then
                SQLquery = StringTable.GetString(-1713284833) & MySqlHelper.EscapeString(bapa.getSignInUsername()) & StringTable.GetString(-1713283674)
            ElseIf bapa.getSignInUsername().Length = 0 And bapa.getSignInPassword().Length > 0 Then
                SQLquery = StringTable.GetString(-1713285409) & MySqlHelper.EscapeString(bapa.getSignInPassword()) & StringTable.GetString(-1713283674)
            End If
            MysqlCMD.CommandText = SQLquery
            ' CLng of Nothing gives 0, so when no row matches, pid is 0, which callers treat as no
            ' record.
            pid = CLng(MysqlCMD.ExecuteScalar)
            Return DbResult.Success
        Catch myerror As MySqlException
            Return DbResult.QueryError
        Finally
            ' The Finally block closes the connection on both success and query error. Open
            ' failures return earlier, before this block.
            If Not MysqlConn.State = ConnectionState.Closed Then
                MysqlConn.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Reads one integer day value for the given record id. The id is a Long appended directly to
    ''' the query text, so no escaping is needed. A query returning no row gives 0, as CInt of
    ''' Nothing is 0.
    ''' </summary>
    Private Function AQMGetLoadDaysCount(ByVal pdte As Long, ByRef pdays As Integer) As DbResult
        Dim MysqlCMD As MySqlCommand = New MySqlCommand
        Dim MysqlAdapter As New MySqlDataAdapter
        Dim SQLquery As String = String.Empty
        Dim MysqlConn As MySqlConnection = New MySqlConnection
        Dim myarray(9) As String
        myarray(0) = DirectCast(AppGlobals.AppConfig.DbParams(1), String)
        myarray(1) = StringTable.GetString(-1713283346)
        myarray(2) = DirectCast(AppGlobals.AppConfig.DbParams(2), String)
        myarray(3) = StringTable.GetString(-1713283346)
        myarray(4) = DirectCast(AppGlobals.AppConfig.DbParams(3), String)
        myarray(5) = StringTable.GetString(-1713283346)
        myarray(6) = DirectCast(AppGlobals.AppConfig.DbParams(4), String)
        myarray(7) = StringTable.GetString(-1713283346)
        myarray(8) = DirectCast(AppGlobals.AppConfig.DbParams(5), String)
        myarray(9) = StringTable.GetString(-1713284718)
        MysqlConn.ConnectionString = String.Concat(myarray)
        Try
            MysqlConn.Open()
        Catch myerror As MySqlException
            'errore connessione
            Return DbResult.MysqlOffline
        End Try
        Try
            MysqlCMD.Connection = MysqlConn
            MysqlAdapter.SelectCommand = MysqlCMD
            SQLquery = StringTable.GetString(-1713290042) & pdte
            MysqlCMD.CommandText = SQLquery
            pdays = CInt(MysqlCMD.ExecuteScalar)
            Return DbResult.Success
        Catch myerror As MySqlException
            Return DbResult.QueryError
        Finally
            If Not MysqlConn.State = ConnectionState.Closed Then
                MysqlConn.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Runs a non-query statement against the given record id. The affected-row count is discarded,
    ''' so Success only means the statement ran without a MySqlException.
    ''' </summary>
    Private Function AQMresetDayCount(ByVal pdte As Long) As DbResult
        Dim MysqlCMD As MySqlCommand = New MySqlCommand
        Dim MysqlAdapter As New MySqlDataAdapter
        Dim SQLquery As String = String.Empty
        Dim MysqlConn As MySqlConnection = New MySqlConnection
        Dim myarray(9) As String
        myarray(0) = DirectCast(AppGlobals.AppConfig.DbParams(1), String)
        myarray(1) = StringTable.GetString(-1713283346)
        myarray(2) = DirectCast(AppGlobals.AppConfig.DbParams(2), String)
        myarray(3) = StringTable.GetString(-1713283346)
        myarray(4) = DirectCast(AppGlobals.AppConfig.DbParams(3), String)
        myarray(5) = StringTable.GetString(-1713283346)
        myarray(6) = DirectCast(AppGlobals.AppConfig.DbParams(4), String)
        myarray(7) = StringTable.GetString(-1713283346)
        myarray(8) = DirectCast(AppGlobals.AppConfig.DbParams(5), String)
        myarray(9) = StringTable.GetString(-1713284718)
        MysqlConn.ConnectionString = String.Concat(myarray)
        Try
            MysqlConn.Open()
        Catch myerror As MySqlException
            'errore connessione
            Return DbResult.MysqlOffline
        End Try
        Try
            MysqlCMD.Connection = MysqlConn
            MysqlAdapter.SelectCommand = MysqlCMD
            SQLquery = StringTable.GetString(-1713290058) & pdte
            MysqlCMD.CommandText = SQLquery
            Dim myreaded As Integer = 0
            myreaded = MysqlCMD.ExecuteNonQuery
            Return DbResult.Success
        Catch myerror As MySqlException
            Return DbResult.QueryError
        Finally
            If Not MysqlConn.State = ConnectionState.Closed Then
                MysqlConn.Close()
            End If
        End Try
    End Function

    'get user id
    Private Function AQMGetLoadUserId(ByVal pusrname As String, ByRef pid As Long) As DbResult
        ' Looks up a record id by the combined key built in ExtGetFileLoadLimit. A Nothing key is
        ' replaced by an empty string before escaping. No match yields 0, which sends the caller
        ' to record creation.
        Dim MysqlCMD As MySqlCommand = New MySqlCommand
        Dim MysqlAdapter As New MySqlDataAdapter
        Dim SQLquery As String = String.Empty
        Dim MysqlConn As MySqlConnection = New MySqlConnection
        Dim myarray(9) As String
        myarray(0) = DirectCast(AppGlobals.AppConfig.DbParams(1), String)
        myarray(1) = StringTable.GetString(-1713283346)
        myarray(2) = DirectCast(AppGlobals.AppConfig.DbParams(2), String)
        myarray(3) = StringTable.GetString(-1713283346)
        myarray(4) = DirectCast(AppGlobals.AppConfig.DbParams(3), String)
        myarray(5) = StringTable.GetString(-1713283346)
        myarray(6) = DirectCast(AppGlobals.AppConfig.DbParams(4), String)
        myarray(7) = StringTable.GetString(-1713283346)
        myarray(8) = DirectCast(AppGlobals.AppConfig.DbParams(5), String)
        myarray(9) = StringTable.GetString(-1713284718)
        MysqlConn.ConnectionString = String.Concat(myarray)
        Try
            MysqlConn.Open()
        Catch myerror As MySqlException
            'errore connessione
            Return DbResult.MysqlOffline
        End Try
        Try
            MysqlCMD.Connection = MysqlConn
            MysqlAdapter.SelectCommand = MysqlCMD
            SQLquery = StringTable.GetString(-1713289915) & MySqlHelper.EscapeString(If(pusrname, String.Empty)) & StringTable.GetString(-1713283674)
            MysqlCMD.CommandText = SQLquery
            pid = CLng(MysqlCMD.ExecuteScalar)
            Return DbResult.Success
        Catch myerror As MySqlException
            Return DbResult.QueryError
        Finally
            If Not MysqlConn.State = ConnectionState.Closed Then
                MysqlConn.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Reads the count for a record id, which ExtGetFileLoadLimit uses as the file limit. It has
    ''' the same zero-on-no-row behaviour as AQMGetLoadDaysCount.
    ''' </summary>
    Private Function AQMteLoadTotDayCount(ByVal pdte As Long, ByRef pcount As Integer) As DbResult
        Dim MysqlCMD As MySqlCommand = New MySqlCommand
        Dim MysqlAdapter As New MySqlDataAdapter
        Dim SQLquery As String = String.Empty
        Dim MysqlConn As MySqlConnection = New MySqlConnection
        Dim myarray(9) As String
        myarray(0) = DirectCast(AppGlobals.AppConfig.DbParams(1), String)
        myarray(1) = StringTable.GetString(-1713283346)
        myarray(2) = DirectCast(AppGlobals.AppConfig.DbParams(2), String)
        myarray(3) = StringTable.GetString(-1713283346)
        myarray(4) = DirectCast(AppGlobals.AppConfig.DbParams(3), String)
        myarray(5) = StringTable.GetString(-1713283346)
        myarray(6) = DirectCast(AppGlobals.AppConfig.DbParams(4), String)
        myarray(7) = StringTable.GetString(-1713283346)
        myarray(8) = DirectCast(AppGlobals.AppConfig.DbParams(5), String)
        myarray(9) = StringTable.GetString(-1713284718)
        MysqlConn.ConnectionString = String.Concat(myarray)

        Try
            MysqlConn.Open()
        Catch myerror As MySqlException
            'errore connessione
            Return DbResult.MysqlOffline
        End Try
        Try
            MysqlCMD.Connection = MysqlConn
            MysqlAdapter.SelectCommand = MysqlCMD
            SQLquery = StringTable.GetString(-1713290294) & pdte
            MysqlCMD.CommandText = SQLquery
            pcount = CInt(MysqlCMD.ExecuteScalar)
            Return DbResult.Success
        Catch myerror As MySqlException
            Return DbResult.QueryError
        Finally
            If Not MysqlConn.State = ConnectionState.Closed Then
                MysqlConn.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Adds pdtetoAdd to a value for the given user through a single statement. The user name is
    ''' escaped, and the integer is appended directly. The statement runs through ExecuteScalar and
    ''' its return value is discarded, so only a MySqlException changes the result.
    ''' </summary>
    Private Function AQMAumentDayCountAllowed(ByVal pusrname As String, ByVal pdtetoAdd As Integer) As DbResult
        Dim MysqlCMD As MySqlCommand = New MySqlCommand
        Dim MysqlAdapter As New MySqlDataAdapter
        Dim SQLquery As String = String.Empty
        Dim MysqlConn As MySqlConnection = New MySqlConnection
        Dim myarray(9) As String
        myarray(0) = DirectCast(AppGlobals.AppConfig.DbParams(1), String)
        myarray(1) = StringTable.GetString(-1713283346)
        myarray(2) = DirectCast(AppGlobals.AppConfig.DbParams(2), String)
        myarray(3) = StringTable.GetString(-1713283346)
        myarray(4) = DirectCast(AppGlobals.AppConfig.DbParams(3), String)
        myarray(5) = StringTable.GetString(-1713283346)
        myarray(6) = DirectCast(AppGlobals.AppConfig.DbParams(4), String)
        myarray(7) = StringTable.GetString(-1713283346)
        myarray(8) = DirectCast(AppGlobals.AppConfig.DbParams(5), String)
        myarray(9) = StringTable.GetString(-1713284718)
        MysqlConn.ConnectionString = String.Concat(myarray)
        Try
            MysqlConn.Open()
        Catch myerror As MySqlException
            'errore connessione
            Return DbResult.MysqlOffline
        End Try
        Try
            MysqlCMD.Connection = MysqlConn
            MysqlAdapter.SelectCommand = MysqlCMD
            SQLquery = StringTable.GetString(-1713290361) & pdtetoAdd & StringTable.GetString(-1713290313) & MySqlHelper.EscapeString(If(pusrname, String.Empty)) & StringTable.GetString(-1713283674)
            MysqlCMD.CommandText = SQLquery
            Dim myreaded As Integer = 0
            myreaded = CInt(MysqlCMD.ExecuteScalar)
            Return DbResult.Success
        Catch myerror As MySqlException
            Return DbResult.QueryError
        Finally
            If Not MysqlConn.State = ConnectionState.Closed Then
                MysqlConn.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' FileLoadLimitation has the value 0, so any uninitialised TrialModes variable holds it.
    ''' ExtReadTrialMode relies on this for unmatched text.
    ''' </summary>
    Public Enum TrialModes
        FileLoadLimitation = 0
        FileSaveLimitation = 1
        ExpiryLimitation = 2
    End Enum

#Enable Warning BC42107
End Class
