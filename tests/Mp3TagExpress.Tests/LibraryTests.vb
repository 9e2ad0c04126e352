' The audio library: the SQLite library file, a folder's import and the grid's
' update/delete. Needs Debian's sox and lame to make the files.
Imports System.Diagnostics

Public Class LibraryTests

    Private Shared Function NewFolder() As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), "mp3te_library_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Return dir
    End Function

    ''' <summary>A library file made from the program's schema in a new temp folder.</summary>
    Private Shared Function NewLibrary(ByRef connectionString As String) As SqliteDatabase
        connectionString = "Data Source=" & Path.Combine(NewFolder(), "library.db")
        Return New SqliteDatabase(connectionString)
    End Function

    Private Shared Function Count(ByVal connectionString As String, ByVal table As String, ByVal condition As String) As Integer
        Return CInt(New SqliteDatabase(connectionString).ExecuteScalar("SELECT COUNT(*) FROM [" & table & "] WHERE " & condition))
    End Function

    ''' <summary>
    ''' Adding a folder as the main form does: the folder is stored in the locations table, then the
    ''' FileScanner walks it into the track table, reports every file found and ends not cancelled.
    ''' </summary>
    <Fact>
    Public Sub AddFolderStoresLocationAndScansItsFilesIntoTheLibrary()
        Dim cs As String = Nothing
        Dim library As SqliteDatabase = NewLibrary(cs)
        Dim music As String = NewFolder()
        Directory.CreateDirectory(Path.Combine(music, "Album"))
        For Each name As String In {"one.mp3", "two.mp3", Path.Combine("Album", "three.mp3")}
            Dim mp3 As String = Path.Combine(music, name)
            Process.Start("sox", "-n -r 44100 -c 1 """ & mp3 & ".wav"" synth 0.2 sine 440").WaitForExit()
            Process.Start("lame", "--quiet """ & mp3 & ".wav"" """ & mp3 & """").WaitForExit()
            File.Delete(mp3 & ".wav")
        Next

        Dim location(1) As SqliteDatabase.ColumnValue
        location(0).ColumnName = StringDecryptor.DecryptString(493776696)
        location(0).Value = music
        location(1).ColumnName = StringDecryptor.DecryptString(493783007)
        location(1).Value = -1
        Assert.Equal(1, library.InsertRow(StringDecryptor.DecryptString(493783027), location))

        Dim found As Integer = -1
        Dim cancelled As Boolean? = Nothing
        Dim scanner As New FileScanner(library, music, String.Empty, True, False)
        scanner.AddFilesFoundHandler(Sub(n As Integer) found = n)
        scanner.AddScanCompletedHandler(Sub(c As Boolean) cancelled = c)
        scanner.ScanFiles()

        Assert.Equal(3, found)
        Assert.Equal(False, cancelled)
        Assert.Equal(1, Count(cs, StringDecryptor.DecryptString(493783027), "[" & StringDecryptor.DecryptString(493776696) & "] = '" & music & "'"))
    End Sub

    ''' <summary>
    ''' A grid edit writes the artist (with a quote) and the changed flag into a track row, and a
    ''' removal deletes the row, both through SqliteDatabase.
    ''' </summary>
    <Fact>
    Public Sub UpdateAndDeleteRowWithQuoteInValue()
        Dim cs As String = Nothing
        Dim library As SqliteDatabase = NewLibrary(cs)
        Dim table As String = StringDecryptor.DecryptString(493758586)
        Dim artist As String = StringDecryptor.DecryptString(493759477)

        Dim track(0) As SqliteDatabase.ColumnValue
        track(0).ColumnName = StringDecryptor.DecryptString(493759421)
        track(0).Value = "/music/Rock 'n' Roll.mp3"
        Dim id As Integer = library.InsertRow(table, track)

        Dim edit(1) As SqliteDatabase.ColumnValue
        edit(0).ColumnName = artist
        edit(0).Value = "O'Brien"
        edit(1).ColumnName = StringDecryptor.DecryptString(493813074)
        edit(1).Value = True
        Assert.True(library.UpdateRow(table, "[AudioLibraryID] = " & id, edit))
        Assert.Equal("O'Brien", CStr(library.ExecuteScalar("SELECT [" & artist & "] FROM [" & table & "] WHERE [AudioLibraryID] = " & id)))
        Assert.Equal(1, Count(cs, table, "[" & edit(1).ColumnName & "] = 1"))

        Assert.True(library.ExecuteStatement("[" & table & "]", "[" & artist & "] = 'O''Brien'"))
        Assert.Equal(0, Count(cs, table, "1 = 1"))
    End Sub

    ''' <summary>
    ''' A connection string SQLite refuses (the shape the library tab builds from its hidden texts)
    ''' makes TestConnection answer False, which the tab shows as a message, instead of throwing.
    ''' </summary>
    <Fact>
    Public Sub RefusedConnectionStringTestsFalse()
        Dim library As New SqliteDatabase(StringDecryptor.DecryptString(493782686) & NewFolder() & StringDecryptor.DecryptString(493782701))
        Assert.False(library.TestConnection())
    End Sub

    ''' <summary>
    ''' Move files (frmMainForm.19) into the folder a file already lives in, the overwrite prompt
    ''' answered Replace: the file stays where it was.
    ''' </summary>
    <Fact>
    Public Sub MoveIntoTheFilesOwnFolderAnsweredReplaceKeepsTheFile()
        Dim dir As String = NewFolder()
        Dim song As String = Path.Combine(dir, "a.mp3")
        File.WriteAllText(song, "audio")
        Dim mover As New FileTransfer()
        mover.SetFolder(dir)
        mover.SetItems(New List(Of FileTransfer.TransferItem) From {New FileTransfer.TransferItem() With {._sourcePath = song}})
        Dim tmr As New Timer() With {.Interval = 150}
        AddHandler tmr.Tick, Sub() Application.OpenForms.OfType(Of dlgFileOverwriteConfirm)().ToList().ForEach(Sub(dlg) dlg.btnYes.PerformClick())
        tmr.Start()
        mover.MoveFiles()
        tmr.Stop()
        Assert.Equal("audio", File.ReadAllText(song))
    End Sub

End Class
