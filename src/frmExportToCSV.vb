Imports System.Text
Imports System.IO

''' <summary>
''' Lets the user pick tag columns and export the main window's MP3 list as a delimited text file.
''' The column list is restored from a binary-serialized file in the central app folder on load and
''' saved back when the form closes. On export, the form reads the separator and encoding from the
''' combo boxes into shared fields. It then builds a header line, loads a TagRecord for every row
''' not marked excluded, and appends one data line per record. Rows whose tags fail to load are
''' logged to the shared exception list instead of being written. The whole text is written in one
''' call, and the log can then be shown.
''' </summary>
Public Class frmExportToCSV

#Region "Declarations"

    ''' <summary>
    ''' Set from the separator combo in the export click handler; the header and data-line builders
    ''' read it, so it must be set before they run.
    ''' </summary>
    Private SeparatorCharacter As String = String.Empty
    ''' <summary>
    ''' Chosen from the encoding combo on each export and passed to the final file write.
    ''' </summary>
    Private CSVEncoding As System.Text.Encoding

#End Region

#Region "Private Methods"

    Private Sub frmExportToCSV_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Dir$ returns an empty string when the saved column file does not exist, so the default
        ' designer columns stay in place.
        If Len(Dir$(AppContext.Connection.CentralAppFolder & "\csvexportview.xml", FileAttribute.Normal)) = 0 Then Exit Sub

        Try
            Me.ListViewCSVColumns.Items.Clear()
            ' Lets the cleared list repaint before the saved items are added.
            Application.DoEvents()
        Catch ex As Exception
        End Try


        Try

            ' The file holds an ArrayList of ListViewItem objects written by the closing handler,
            ' so its items can be added back directly.
            Dim bin As New Runtime.Serialization.Formatters.Binary.BinaryFormatter
            Using fs As System.IO.FileStream = New System.IO.FileStream(AppContext.Connection.CentralAppFolder & "\csvexportview.xml", IO.FileMode.Open)

                'Load listviewitems from serialized arraylist.
                Me.ListViewCSVColumns.Items.AddRange(bin.Deserialize(fs).ToArray(GetType(System.Windows.Forms.ListViewItem)))
            End Using

        Catch ex As Exception
            MsgBox("Mp3Tag Express error - " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Saves the column list, including each item's checked state, so the next Load restores the
    ''' same choices.
    ''' </summary>
    Private Sub frmExportToCSV_FormClosing(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.FormClosing


        Try
            Dim bin As New Runtime.Serialization.Formatters.Binary.BinaryFormatter
            Dim fs As System.IO.FileStream = New System.IO.FileStream(AppContext.Connection.CentralAppFolder & "\csvexportview.xml", IO.FileMode.Create)
            ' The items are copied into an ArrayList because that is the type the Load handler
            ' expects to read back.
            bin.Serialize(fs, New Collections.ArrayList(Me.ListViewCSVColumns.Items))
            fs.Close()

        Catch ex As Exception
            MsgBox("Mp3Tag Express Error: " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Marks only the last column item through its Tag and clears the Tag on every other item. It
    ''' needs at least one item, because index Count - 1 is -1 on an empty list.
    ''' </summary>
    Private Sub DeSelectAllCheckedItemsExceptLast()
        For Each i As ListViewItem In ListViewCSVColumns.Items
            i.Tag = False
        Next

        Me.ListViewCSVColumns.Items(ListViewCSVColumns.Items.Count - 1).Tag = True
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click

        'Check for checked columns
        If Me.ListViewCSVColumns.CheckedItems.Count = 0 Then
            MsgBox("You should check at least one Tag.")
            Exit Sub
        End If

        'Enter filename
        If Me.txtExportCSVFileName.Text.Length = 0 Then
            MsgBox("You should enter a filename.")
            Exit Sub

        End If

        'Enter directory
        If AppContext2.UserSettings.LastCSVExportTargetPath.Length > 0 Then
            Me.FolderBrowserDialog1.SelectedPath = AppContext2.UserSettings.LastCSVExportTargetPath
        Else
            Me.FolderBrowserDialog1.SelectedPath = Environment.GetFolderPath(Environment.SpecialFolder.MyComputer)
        End If

        ' Any result other than OK cancels the export; on OK the folder is saved as the start
        ' folder for the next export.
        Dim result As DialogResult = Me.FolderBrowserDialog1.ShowDialog

        If result = Windows.Forms.DialogResult.OK Then
            AppContext2.UserSettings.LastCSVExportTargetPath = Me.FolderBrowserDialog1.SelectedPath
        Else
            MsgBox("Select a path to save ...")
            Exit Sub
        End If

        'Set static clsFileLoadException data for logging
        AppContext.clsFileLoadException.ClearStaticExceptionList()

        ' Counts only the rows actually processed, not the excluded ones, and drives the progress
        ' bar value.
        Dim StatCounter As Integer = 0
        Dim FileToWriteTo As String = String.Empty
        FileToWriteTo = Me.FolderBrowserDialog1.SelectedPath

        Dim fi As FileInfo
        Dim ExportFileName As String = String.Empty

        ExportFileName = Me.txtExportCSVFileName.Text

        ' Appends the extension unless the name already ends with it, in any case. For example,
        ' "songs" becomes "songs.csv" and "Songs.CSV" is kept as is.
        If LCase(Strings.Right(ExportFileName, 4)) <> ".csv" Then
            ExportFileName &= ".csv"
        End If

        fi = New FileInfo(FileToWriteTo & "\" & ExportFileName)

        If fi.Exists Then
            ' Answering No leaves the existing file untouched and aborts the export.
            If MsgBox("The currently selected folder" & vbCrLf & FileToWriteTo & "\" & ExportFileName & vbCrLf & "already has a file of this name. Do you want to replace it?", MsgBoxStyle.YesNo, "Replace?") = MsgBoxResult.No Then
                Exit Sub
            End If
            Kill(FileToWriteTo & "\" & ExportFileName)
        End If

        Me.tsslStat.Visible = True
        Me.tspbExportProgress.Visible = True

        'Update status to reflect number of files to be converted
        Me.tsslStat.Text = "Converting " & AppContext.Mp3TagMain.ListOfMp3s.FileCount & " files"

        ' The maximum is the full file count, while the value only grows for rows that are not
        ' excluded.
        Me.tspbExportProgress.Maximum = AppContext.Mp3TagMain.ListOfMp3s.FileCount

        ' A combo text other than these three leaves SeparatorCharacter at whatever value it
        ' already had.
        Select Case Me.cboSepChar.Text
            Case ","
                SeparatorCharacter = ","
            Case vbTab
                SeparatorCharacter = vbTab
            Case ";"
                SeparatorCharacter = ";"
        End Select

        Dim enc As String = cboEncoding.Text

        ' Only these exact combo strings set the encoding; any other text keeps the previous value
        ' of CSVEncoding.
        If enc = "ASCII" Then
            CSVEncoding = System.Text.Encoding.ASCII
        ElseIf enc = "UTF-7" Then
            CSVEncoding = System.Text.Encoding.UTF7
        ElseIf enc = "UTF-8" Then
            CSVEncoding = System.Text.Encoding.UTF8
        ElseIf enc = "UTF-32" Then
            CSVEncoding = System.Text.Encoding.UTF32
        ElseIf enc = "Unicode (UTF-16)" Then
            CSVEncoding = System.Text.Encoding.Unicode
        ElseIf enc = "Default" Then
            CSVEncoding = System.Text.Encoding.Default
        End If

        Dim sbCSVContents As New System.Text.StringBuilder

        'Get column headers
        sbCSVContents.AppendLine(CreateColumnHeader(Me.ListViewCSVColumns))

        ' Walks the main window's list in display order, so the file rows follow that order.
        For Each lvi As ListViewItem In AppContext.Mp3TagMain.ListOfMp3s.Items

            ' IsChecked returns True for rows marked in the exclude column, and those rows are
            ' skipped.
            If IsChecked(lvi) = False Then
                Dim sPathKey As String = String.Empty

                Try

                    Dim clsMG As TagRecord = Nothing
                    ' The full path is read from the main list's path column and keys both the
                    ' TagRecord and any logged error.
                    sPathKey = lvi.SubItems(AppContext.Mp3TagMain.colFQFN.Index).Text 'this is the path stored in the treeview nodes and listviewitem tags
                    Dim strLine As String = String.Empty
                    clsMG = New TagRecord(sPathKey)

                    'Load Data - Populate Master Record
                    clsMG.LoadData()

                    ' A record that reports load errors adds no line, so the file can have fewer
                    ' rows than the processed count.
                    If clsMG.FileLoadExceptionList.Length = 0 Then
                        strLine = CreateDataLine(clsMG, Me.ListViewCSVColumns)
                        sbCSVContents.AppendLine(strLine)
                    Else
                        AppContext.clsFileLoadException.AddExceptionMessageToStaticList(sPathKey, clsMG.FileLoadExceptionList)
                    End If

                Catch ex As Exception
                    AppContext.clsFileLoadException.AddExceptionMessageToStaticList(sPathKey, ex.Message)
                End Try

                StatCounter += 1

            End If

            ' Also runs for excluded rows, where it just re-sets the same value.
            Me.tspbExportProgress.Value = StatCounter 'Increment progress on status bar

            ' Pumps UI messages so the status bar and progress bar repaint during a long export.
            Application.DoEvents()

        Next

        ' The whole file is built in memory and written at once; append is False, so any file at
        ' that path is overwritten.
        My.Computer.FileSystem.WriteAllText((FileToWriteTo & "\" & ExportFileName), sbCSVContents.ToString, False, CSVEncoding)
        Me.tsslStat.Visible = False
        Me.tspbExportProgress.Visible = False

        If MsgBox("Export complete for " & FileToWriteTo & "\" & ExportFileName & vbCrLf & "Open this file with Excel?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            'Try to open spreadsheet
            Try
                ' Starts the file with whatever program the system has associated with its
                ' extension.
                System.Diagnostics.Process.Start(FileToWriteTo & "\" & ExportFileName)
            Catch ex As Exception
                MsgBox("Error trying to open Excel.")
            End Try
        End If

        'Display Exceptions
        If AppContext.clsFileLoadException.ExceptionCount > 0 Then
            If MsgBox(AppContext.clsFileLoadException.ExceptionCount.ToString & _
            " file exceptions were logged during the CSV export process." & vbCrLf & _
            "Do you want to see the log?", MsgBoxStyle.YesNo, "Review file exceptions") = MsgBoxResult.Yes Then

                Dim frmFLE As New frmFileLoadException
                ' Hands the shared list filled during this export to the viewer; it was cleared at
                ' the start, so it holds only this run's errors.
                frmFLE.ExceptionList = AppContext.clsFileLoadException.ExceptionList
                frmFLE.lvExceptionList.Font = AppContext.Mp3TagMain.BrowserFont
                frmFLE.ShowDialog()

            End If
        End If


    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub ctxsSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxsSelectAll.Click
        For Each lvi As ListViewItem In Me.ListViewCSVColumns.Items
            lvi.Checked = True
        Next
    End Sub

    Private Sub ctxsSelectNone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxsSelectNone.Click
        For Each lvi As ListViewItem In Me.ListViewCSVColumns.Items
            lvi.Checked = False
        Next
    End Sub

    ''' <summary>
    ''' Joins the text of every checked column, with the separator between them and none at the end.
    ''' For example, checked Album, Artist and Year with "," give "Album,Artist,Year".
    ''' </summary>
    Private Function CreateColumnHeader(ByVal lvw As ListView) As String

        Dim sb As New StringBuilder
        Dim ex As Exception

        Try

            For Each lvi As ListViewItem In lvw.Items
                If lvi.Checked = True Then
                    sb.Append(lvi.Text & GetCSVString(lvi, SeparatorCharacter))
                End If
            Next

        Catch ex

            Throw ex

        End Try

        Return sb.ToString

    End Function

    ''' <summary>
    ''' The exclude column's text is converted to Boolean implicitly, so "True" gives True and
    ''' "False" gives False. An empty cell gives False without a conversion.
    ''' </summary>
    Private Function IsChecked(ByVal lvi As ListViewItem) As Boolean

        If lvi.SubItems(AppContext.Mp3TagMain.colExcludeChecked.Index).Text.Length > 0 Then

            If lvi.SubItems(AppContext.Mp3TagMain.colExcludeChecked.Index).Text Then
                Return True
            Else
                Return False
            End If


        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Builds one row from the record in the same column order and with the same separators as the
    ''' header. Each checked column is matched by its display text. A column whose text matches no
    ''' label adds nothing at all, not even its separator.
    ''' </summary>
    Private Function CreateDataLine(ByVal clsMD As TagRecord, ByVal lvwColumns As ListView) As String

        Dim sb As New StringBuilder

        Try

            For Each lvi As ListViewItem In lvwColumns.Items
                If lvi.Checked = True Then

                    ' Select Case runs only the first label that matches the column text.
                    Select Case lvi.Text

                        Case "user@home.example"
                            sb.Append(ProcessCSVString(clsMD.AlbumName, SeparatorCharacter, False) & GetCSVString(lvi, SeparatorCharacter))

                        Case "user@work.example"
                            sb.Append(ProcessCSVString(clsMD.AlbumArtistName, SeparatorCharacter, False) & GetCSVString(lvi, SeparatorCharacter))

                        Case "test@mail.example"
                            sb.Append(ProcessCSVString(clsMD.ComposerName, SeparatorCharacter, False) & GetCSVString(lvi, SeparatorCharacter))

                        Case "543643636349561340"
                            sb.Append(ProcessCSVString(clsMD.ConductorName, SeparatorCharacter, False) & GetCSVString(lvi, SeparatorCharacter))

                        Case "939485939483948394"
                            sb.Append(ProcessCSVString(clsMD.DateOfRecording.ToString, SeparatorCharacter, False) & GetCSVString(lvi, SeparatorCharacter))

                        Case "Pinecrest"
                            sb.Append(ProcessCSVString(clsMD.CurrentTrackNumber.ToString, SeparatorCharacter, False) & GetCSVString(lvi, SeparatorCharacter))

                        Case "Robin"
                            ' Flag columns write the literal "true" or leave the field empty, so
                            ' the separator still keeps the column positions aligned.
                            If clsMD.IsInAtLeastOnePlaylist = True Then
                                sb.Append("true" & GetCSVString(lvi, SeparatorCharacter))
                            Else
                                sb.Append(GetCSVString(lvi, SeparatorCharacter))
                            End If

                        Case "Big Brain"
                            sb.Append(ProcessCSVString(clsMD.TotalSeconds.ToString, SeparatorCharacter, False) & GetCSVString(lvi, SeparatorCharacter))

                        Case "project@mail.example"
                            sb.Append(ProcessCSVString(clsMD.GroupingName, SeparatorCharacter, False) & GetCSVString(lvi, SeparatorCharacter))

                        Case "Work"
                            sb.Append(ProcessCSVString(clsMD.SimpleComments, SeparatorCharacter, False) & GetCSVString(lvi, SeparatorCharacter))

                        Case "Work"
                            sb.Append(ProcessCSVString(clsMD.ISRC, SeparatorCharacter, False) & GetCSVString(lvi, SeparatorCharacter))

                        Case "website"
                            If clsMD.HasLyrics = True Then
                                sb.Append("true" & GetCSVString(lvi, SeparatorCharacter))
                            Else
                                sb.Append(GetCSVString(lvi, SeparatorCharacter))
                            End If

                        Case "Critical"
                            ' When both AllPerformers and OriginalArtist are empty, it falls back
                            ' to the single Performer value; otherwise it writes the combined
                            ' list.
                            If clsMD.AllPerformers.Length = 0 AndAlso clsMD.OriginalArtist.Length = 0 Then
                                sb.Append(ProcessCSVString(clsMD.Performer, SeparatorCharacter, False) & GetCSVString(lvi, SeparatorCharacter))
                            Else
                                sb.Append(ProcessCSVString(clsMD.AllPerformers, SeparatorCharacter, False) & GetCSVString(lvi, SeparatorCharacter))
                            End If

                        Case "NewBankAcc12"
                            ' Uses the same fallback rule as the performer column above, but
                            ' writes OriginalArtist when either of the two values is set.
                            If clsMD.AllPerformers.Length = 0 AndAlso clsMD.OriginalArtist.Length = 0 Then
                                sb.Append(ProcessCSVString(clsMD.Performer, SeparatorCharacter, False) & GetCSVString(lvi, SeparatorCharacter))
                            Else
                                sb.Append(ProcessCSVString(clsMD.OriginalArtist, SeparatorCharacter, False) & GetCSVString(lvi, SeparatorCharacter))
                            End If

                        Case "Blueberrypink"
                            sb.Append(ProcessCSVString(clsMD.Publisher, SeparatorCharacter, False) & GetCSVString(lvi, SeparatorCharacter))

                        Case "Egypt"
                            sb.Append(ProcessCSVString(clsMD.TempoBPM.ToString, SeparatorCharacter, False) & GetCSVString(lvi, SeparatorCharacter))

                        Case "Germany"
                            sb.Append(ProcessCSVString(clsMD.BitsPerSecond.ToString, SeparatorCharacter, False) & GetCSVString(lvi, SeparatorCharacter))

                        Case "Work"
                            sb.Append(ProcessCSVString(clsMD.SamplingRate.ToString, SeparatorCharacter, False) & GetCSVString(lvi, SeparatorCharacter))

                        Case "Work"
                            sb.Append(ProcessCSVString(clsMD.ChannelCount.ToString, SeparatorCharacter, False) & GetCSVString(lvi, SeparatorCharacter))

                        Case "Work"
                            ' Starts as "No tag" when that flag is set, but any ID3 flag
                            ' combination below overwrites it. If no flag is set, the field stays
                            ' empty.
                            Dim sTagStatus As String = String.Empty
                            If clsMD.HasNoTag Then
                                sTagStatus = "No tag"
                            End If
                            If clsMD.HasID3v1 And Not clsMD.HasID3v2 Then
                                sTagStatus = "ID3v1"
                            ElseIf clsMD.HasID3v2 And Not clsMD.HasID3v1 Then
                                sTagStatus = "ID3v2"
                            ElseIf clsMD.HasID3v1 And clsMD.HasID3v2 Then
                                sTagStatus = "ID3v1 + ID3v2"
                            End If
                            sb.Append(sTagStatus & GetCSVString(lvi, SeparatorCharacter))

                        Case "Work"
                            ' This is the one column called with scrubbing on, so separators
                            ' inside the value become ", " instead of being removed.
                            sb.Append(ProcessCSVString(clsMD.CheckMp3Status.ToString("true/false"), SeparatorCharacter, True) & GetCSVString(lvi, SeparatorCharacter))

                    End Select


                End If
            Next

        Catch ex As Exception

            Throw ex

        End Try

        Return sb.ToString

    End Function

    ''' <summary>
    ''' Returns the separator unless the item is the last one in its ListView's checked items, which
    ''' is found by reference. This way the header and every data line end without a trailing
    ''' separator.
    ''' </summary>
    Private Function GetCSVString(ByVal lvi As ListViewItem, ByVal strSeparatorChar As String) As String

        If lvi IsNot lvi.ListView.CheckedItems(lvi.ListView.CheckedItems.Count - 1) Then
            Return strSeparatorChar
        Else
            Return String.Empty
        End If

    End Function

    ''' <summary>
    ''' Empty or whitespace-only values give an empty field. Otherwise every occurrence of the
    ''' separator is removed, or replaced with ", " when scrubbing is on, so a value cannot split a
    ''' field. For example, "Rock,Pop" with "," gives "RockPop", or "Rock, Pop" with scrubbing on.
    ''' With a tab separator, commas are kept.
    ''' </summary>
    Private Function ProcessCSVString(ByVal sData As String, ByVal strSeparatorChar As String, ByVal blnScrubCommas As Boolean) As String

        If Trim$(sData).Length = 0 Then
            Return String.Empty
        Else
            If blnScrubCommas = False Then
                Return Replace(sData, strSeparatorChar, String.Empty)
            Else
                Return Replace(sData, strSeparatorChar, ", ")
            End If

        End If

    End Function

    ''' <summary>
    ''' Handles the list's ItemStatusChanged event and does nothing.
    ''' </summary>
    Private Sub SetCoverArtStatementStatusOK(ByVal sMessage As String) Handles ListViewCSVColumns.ItemStatusChanged

    End Sub

    ''' <summary>
    ''' The debugger steps over this handler.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub SetCoverArtStatementStatusError(ByVal sMessage As String) Handles ListViewCSVColumns.ItemStatusChanged
        Me.DeSelectAllCheckedItemsExceptLast()
    End Sub

#End Region


End Class
