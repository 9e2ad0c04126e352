Imports System.Data.OleDb
Imports System.Data.SQLite

''' <summary>SQLite database access helper</summary>
Public NotInheritable Class SqliteDatabase
    ''' <summary>The database connection</summary>
    Private _DbServer As SQLite.SQLiteConnection
    ''' <summary>New Instance</summary>
    Public Sub New(dbFileConnString As String)
        Try
            _DbServer = New SQLiteConnection(dbFileConnString)
        Catch ex As Exception
            Throw ex
        End Try
        CreateIfMissing(dbFileConnString)
    End Sub

    ''' <summary>
    ''' The library's tables, named as the program writes and reads them: the track table
    ''' (FileScanner.AddTrack/AddOtherFile and the grid's edits, keyed by the typed dataset's
    ''' AudioLibraryID) and the library locations table.
    ''' </summary>
    Public Const LibrarySchema As String = "
CREATE TABLE IF NOT EXISTS [s493758586] (
    [AudioLibraryID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [s493759368] DATETIME,
    [s493759421] TEXT,
    [s493759442] TEXT,
    [s493759477] TEXT,
    [s493759456] TEXT,
    [s493759254] TEXT,
    [s493759234] INTEGER,
    [s493759280] TEXT,
    [s493759292] TEXT,
    [s493759277] TEXT,
    [s493759321] TEXT,
    [s493759307] TEXT,
    [s493759348] INTEGER,
    [s493759329] INTEGER,
    [s493758608] TEXT,
    [s493758592] BOOLEAN,
    [s493758647] BOOLEAN,
    [s493758631] INTEGER,
    [s493758673] INTEGER,
    [s493758657] DATETIME,
    [s493758706] INTEGER,
    [s493758712] TEXT,
    [s493758474] INTEGER,
    [s493758526] TEXT,
    [s493758511] TEXT,
    [s493758559] TEXT,
    [s493758536] BOOLEAN,
    [s493813074] BOOLEAN
);
CREATE TABLE IF NOT EXISTS [s493783027] (
    [ID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [s493776696] TEXT,
    [s493783007] INTEGER
);"

    ''' <summary>Creates the database file from LibrarySchema when the file it names is missing.</summary>
    Private Sub CreateIfMissing(dbFileConnString As String)
        Dim dataSource As String
        Try
            dataSource = New SQLiteConnectionStringBuilder(dbFileConnString).DataSource
        Catch ex As ArgumentException
            ' A connection string the builder cannot read names no file; opening it reports that.
            Return
        End Try
        If String.IsNullOrEmpty(dataSource) OrElse System.IO.File.Exists(dataSource) Then Return
        OpenConnection()
        Using cmd As New SQLiteCommand(LibrarySchema, _DbServer)
            cmd.ExecuteNonQuery()
        End Using
        CloseConnection()
    End Sub

    ''' <summary>returns the server connection object</summary>
    Public Function GetConnection() As SQLite.SQLiteConnection
        Return _DbServer
    End Function

    ''' <summary>
    ''' Opens and closes the database connection to test it
    ''' </summary>
    Public Function TestConnection() As Boolean
        Try
            OpenConnection()
            Threading.Thread.Sleep(250)
            CloseConnection()
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>Releases the database connection</summary>
    ''' <param name="dbCommand">Null this provider and set this parameter to null to release the provider resources</param>
    Public Function ResetConnection(ByRef dbCommand As OleDbConnection) As Boolean
        Try
            If dbCommand Is Nothing Then
                If _DbServer IsNot Nothing Then
                    Call _DbServer.Close()
                End If
                _DbServer = Nothing
            Else
                dbCommand.Close()
                dbCommand = Nothing
            End If
            Return True
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>opens the database connection if closed</summary>
    Public Sub OpenConnection()
        If Not _DbServer.State = System.Data.ConnectionState.Open Then
            _DbServer.Open()
        End If
    End Sub

    ''' <summary>Closes the database connection if open</summary>
    Public Sub CloseConnection()
        If Not _DbServer.State = System.Data.ConnectionState.Closed Then
            _DbServer.Close()
        End If
    End Sub

    ''' <summary>Database connection state</summary>
    Public Function IsOpen() As Boolean
        Return Not _DbServer.State = System.Data.ConnectionState.Closed
    End Function

    Private Function GetLastInsertedId() As Integer
        Dim res As Object = Nothing
        Try
            Dim sql As String = "SELECT LAST_INSERT_ROWID();"
            Dim cmd As New SQLiteCommand(sql, _DbServer)
            Dim id As Integer = CInt(cmd.ExecuteScalar)
            If res Is System.DBNull.Value Then
                Return -1
            Else
                Return id
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>Executes a query and returns the first column of the first row</summary>
    Public Function ExecuteScalar(sqlQuery As String) As Object
        OpenConnection()
        Dim cmd As New SQLiteCommand(sqlQuery, _DbServer)
        Dim cmdobject As Object
        Try
            cmdobject = cmd.ExecuteScalar
        Finally
            _DbServer.Close()
            cmd.Dispose()
        End Try
        cmd = Nothing
        Return cmdobject
    End Function

    ''' <summary>Loads the data using the proper adapter</summary>
    ''' <param name="ds">DataSet object for populating the fields with data</param>
    ''' <param name="sSql">SQL Command to execute before filling the data set</param>
    ''' <param name="tableNames">Table name used to identify data within the data set</param>
    ''' <returns>True on success and false on failure</returns>
    ''' <remarks>This call does not update the database from the data set</remarks>
    Public Function FillDataSet(ByRef ds As DataSet, sSql As String, tableNames As String) As Boolean
        Dim adp As SQLiteDataAdapter = Nothing
        Try
            OpenConnection()
            adp = New SQLiteDataAdapter(sSql, _DbServer)
            adp.MissingSchemaAction = MissingSchemaAction.AddWithKey
            adp.Fill(ds, tableNames)
            Return True
        Catch ex As Exception
            Return False
        Finally
            CloseConnection()
            If adp IsNot Nothing Then adp.Dispose()
        End Try
    End Function


    ''' <summary>Creates a populated DataSet for updating</summary>
    ''' <param name="ds">DataSet object for populating the fields with data</param>
    ''' <param name="sSql">SQL Command to execute before filling the data set</param>
    ''' <param name="tableNames">Table name used to identify data within the data set</param>
    ''' <returns>True on success and false on failure</returns>
    Public Function SyncDataSet(ByRef ds As DataSet, sSql As String, tableNames As String) As Boolean
        Dim adp As SQLiteDataAdapter = Nothing
        Try
            OpenConnection()
            adp = New SQLiteDataAdapter(sSql, _DbServer)
            adp.MissingSchemaAction = MissingSchemaAction.AddWithKey
            Dim cb As New SQLiteCommandBuilder(adp)
            If ds.HasChanges Then
                adp.Update(ds, tableNames)
            End If
            adp.Fill(ds, tableNames)
            Return True
        Catch ex As Exception
            Return False
        Finally
            CloseConnection()
            If adp IsNot Nothing Then adp.Dispose()
        End Try
    End Function


    ''' <summary>Creates a data reader</summary>
    ''' <param name="sSql">SQL Command used to fill the data reader</param>
    ''' <remarks>use this method when requiring speed over flexibility this data reader is forward only</remarks>
    Public Function ExecuteReader(sSql As String) As SQLiteDataReader
        Dim sqlCmd As SQLiteCommand
        Dim dr As SQLiteDataReader
        Try
            sqlCmd = New SQLiteCommand(sSql, _DbServer)
            dr = sqlCmd.ExecuteReader
        Catch ex As Exception
            sqlCmd.Dispose()
            Throw ex
        End Try
        Return dr
    End Function

    ''' <summary>Inserts a record set into a table</summary>
    ''' <param name="tablename">Table to insert the data into</param>
    ''' <param name="values">Values to insert into the designated fields</param>
    ''' <returns>Returns the new auto number if found, otherwise returns -1</returns>
    Public Function InsertRow(tableName As String, values As ColumnValue()) As Integer
        Dim sql As SQLiteCommand = Nothing
        Dim nr As Integer = -1
        Dim FieldNames As String = String.Empty
        Dim FieldValues As String = String.Empty
        Dim sqlQuery As String = String.Empty
        Dim cnt As Integer = 0
        Try
            For index As Integer = 0 To UBound(values) ' step through the array
                FieldNames += "[" + values(index).ColumnName + "]"
                FieldNames += IIf(Not index = UBound(values), ", ", String.Empty).ToString
                FieldValues += FormatData(values(index).Value, Not index = UBound(values), values(index).IsFullDateTime)
            Next

            ' form the insert command
            sqlQuery = "INSERT INTO [" + tableName + "] (" + FieldNames + ") VALUES(" + FieldValues + ");"
            ' create the command
            sql = New SQLiteCommand(sqlQuery, _DbServer)
            ' open the connection
            OpenConnection()
            ' execute
            cnt = sql.ExecuteNonQuery
            ' determine the new ID number
            nr = GetLastInsertedId()
        Catch ex As Exception
            Throw ex
        Finally
            ' close the connection
            _DbServer.Close()
            ' release the resources
            sql.Dispose()
            ' release the reference
            sql = Nothing
        End Try
        ' return the identifier (the value of its autonumber)
        Return nr
    End Function

    ''' <summary>Deletes a record(s) from a table using a SQL statement</summary>
    ''' <param name="table">Table to delete records from</param>
    ''' <param name="condition">SQL where clause that determines what to delete</param>
    ''' <returns>True when successful</returns>
    Public Function ExecuteStatement(table As String, condition As String) As Boolean
        Dim isSuccess As Boolean = False
        Dim nr As Integer = 0
        Dim sql As SQLiteCommand
        Try
            ' build the delete string
            Dim sqlquery As String = "DELETE FROM " + table + " WHERE " + condition
            ' apply it to the command object
            sql = New SQLiteCommand(sqlquery, _DbServer)
            ' open the database
            OpenConnection()
            ' execute the command
            nr = sql.ExecuteNonQuery
            ' close the database
            CloseConnection()
            ' release the resources
            sql.Dispose()
            ' set the success flag
            isSuccess = True
        Catch ex As Exception
            _DbServer.Close()
            sql = Nothing
            Throw ex
        End Try
        ' return the success flag
        Return isSuccess
    End Function

    ''' <summary>Updates a record in a table</summary>
    ''' <param name="tableName">Table that contains the record to be updated</param>
    ''' <param name="conditon">SQL where clause that identifies the record to be updates</param>
    ''' <param name="values">New values to be applied to the record</param>
    ''' <returns>True on success</returns>
    Public Function UpdateRow(tableName As String, conditon As String, values As ColumnValue()) As Boolean
        Dim ret As Boolean = False
        Dim sql As SQLiteCommand
        Dim sqlQuery As String = String.Empty
        Dim sqlset As String = String.Empty
        Dim nr As Integer = 0
        Try
            ' form the list of field assignments
            For index As Integer = 0 To UBound(values)
                sqlQuery += "[" + values(index).ColumnName + "]="
                sqlQuery += FormatData(values(index).Value, Not index = UBound(values), values(index).IsFullDateTime)
            Next
            ' form the SQL update statement
            sqlset = "UPDATE [" + tableName + "] SET " + sqlQuery + " WHERE " + conditon
            ' apply the command object using the SQL statement
            sql = New SQLiteCommand(sqlset, _DbServer)
            Try
                ' open the database
                OpenConnection()
                ' execute the command
                nr = sql.ExecuteNonQuery
            Catch ex As Exception
                Throw ex
            Finally
                ' close the database
                CloseConnection()
            End Try
            ' release the resources
            sql.Dispose()
            ' set the success flag
            ret = True
        Catch ex As Exception
            _DbServer.Close()
            sql = Nothing
            Throw ex
        End Try

        ' return the success flag
        Return ret
    End Function


    ''' <summary>Converts a value to a SQL formatted string</summary>
    ''' <param name="value">The value to convert</param>
    ''' <param name="endComma">Optional designator if the parameter is not the last in the list</param>
    ''' <param name="sring">Flag that includes the time of day in date values</param>
    ''' <returns>The value as a formatted string</returns>
    Private Function FormatData(value As Object, endComma As Boolean, sring As Boolean) As String
        Dim ret As String = String.Empty
        ' handle a null value
        If IsNothing(value) Then
            ret = "NULL"
            ' handle date values
        ElseIf TypeOf value Is DateTime Then
            ret = FormatDate(value, sring)
            ' handle boolian values
        ElseIf TypeOf value Is Boolean Then
            ret = FormatBoolian(CBool(value))
            ' handle string values
        ElseIf TypeOf value Is String Then
            ret = FormatStrings(value, 0, False, False)
        Else
            ' handle the non strings numbers and what ever else is not caught
            ret = Convert.ToString(value, Globalization.CultureInfo.InvariantCulture)
        End If
        ' if the end comma is set then add it to the string
        If endComma Then
            ret += ", "
        End If
        ' return the string
        Return ret
    End Function

    ''' <summary>Formats strings for SQL queries</summary>
    ''' <param name="value">The string to format (handles encoding quotes and stuff here)</param>
    ''' <returns>formatted string</returns>
    Private Function FormatStrings(value As Object, fieldLength As Integer, encap As Boolean, parse As Boolean) As String
        Dim ret As String = String.Empty
        Try
            ret = value.ToString
            If ret = String.Empty Then
                ret = "NULL"
            Else
                ' if passed then trim the string to the length permitted by the datafield 
                If fieldLength > 0 Then ret = Left(ret, fieldLength)
                ' escape single quotes by doubling them
                ret = Replace(ret, "'", "''")
                ' apply the surounding `` and return the string
                ret = "'" + IIf(encap, "`", String.Empty).ToString + ret + IIf(parse, "`", String.Empty).ToString + "'"
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return ret
    End Function

    ''' <summary>Formats date information</summary>
    ''' <param name="Value">Date value to format</param>
    ''' <param name="endComma">identifies if the time of day is to be included in the string</param>
    ''' <returns>formatted date string</returns>
    Private Function FormatDate(Value As Object, endComma As Boolean) As String
        ' only applies to valid dates other wise passes through and handles it like a string
        If IsDate(Value.ToString) Then
            Dim mask As String = "{0}"
            Dim y As String = String.Format(mask, CType(Value, DateTime).Year)
            Dim m As String = String.Format(mask, CType(Value, DateTime).Month)
            Dim d As String = String.Format(mask, CType(Value, DateTime).Day)
            Dim p As String = String.Format(mask, Int(CType(Value, DateTime).TimeOfDay.TotalHours))
            Dim n As String = String.Format(mask, CType(Value, DateTime).Minute)
            Dim s As String = String.Format(mask, CType(Value, DateTime).Second)

            Dim val As String = String.Empty
            If endComma Then
                val = "'" & y & "-" & m & "-" & d & " " & p & ":" & n & ":" & s & "'"
            Else
                val = "'" & y & "-" & m & "-" & d & "'"
            End If

            Return val
        Else
            Return FormatStrings(Value, 0, False, False)
        End If
    End Function

    ''' <summary>Applies true or false to the string</summary>
    ''' <param name="Value">Boolian value</param>
    ''' <returns>the true or false string</returns>
    Private Function FormatBoolian(Value As Boolean) As String
        Return IIf(Value, "TRUE", "FALSE").ToString
    End Function

    ''' <summary>A column name and the value to write into it</summary>
    Public Structure ColumnValue
        Public ColumnName As String
        Public Value As Object
        Public IsFullDateTime As Boolean
    End Structure

End Class
