''' <summary>
''' Retrieves locations from the database and allows the user to choose directories to refresh (scan).
''' </summary>
Public Class frmLibraryRefreshLocations

    ''' <summary>
    ''' Only builds the designer controls; the database is not opened until the Load handler runs,
    ''' so no member that touches objSQL works before the form is shown.
    ''' </summary>
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

    End Sub

#Region "Private Vars"
    ''' <summary>
    ''' Compared in the Load handler against a decoded value to pick which file in the data folder
    ''' is opened; it stays empty unless something sets it before Load.
    ''' </summary>
    Private intMusicLibraryID As String = String.Empty
    ''' <summary>
    ''' Starts empty and is built up once in Load from the data-folder path plus one of two
    ''' suffixes, then passed to the SqliteDatabase constructor.
    ''' </summary>
    Private strDirectoryToSearch As String = String.Empty
    Private objSQL As SqliteDatabase
    Private dsLibRefresh As New DataSet
    Private alLocationsToRefresh As New ArrayList
    ''' <summary>
    ''' Stays None unless Begin sets OK or Cancel sets Cancel, so closing the window any other way
    ''' reports None to the caller.
    ''' </summary>
    Private Result As DialogOutcome = DialogOutcome.None
    Private bolVacuumLibrary As Boolean = False
    Private bolZapLibrary As Boolean = False
#End Region

#Region "Props"
    Public ReadOnly Property FormResult() As DialogOutcome
        Get
            Return Result
        End Get
    End Property

    Public Property VacuumLibrary() As Boolean
        Get
            Return bolVacuumLibrary
        End Get
        Set(ByVal value As Boolean)
            bolVacuumLibrary = value
        End Set
    End Property

    Public Property ZapLibrary() As Boolean
        Get
            Return bolZapLibrary
        End Get
        Set(ByVal value As Boolean)
            bolZapLibrary = value
        End Set
    End Property

    ''' <summary>
    ''' Filled only by Begin with the display text of each checked item, so the caller should read
    ''' it after the form closes with FormResult = OK.
    ''' </summary>
    Public ReadOnly Property LocationsToRefresh() As ArrayList
        Get
            Return alLocationsToRefresh
        End Get
    End Property
#End Region

#Region "Form Events"
    ''' <summary>
    ''' Sets up the tooltip, connects to the database and fills the list view from the first query's
    ''' rows.
    ''' </summary>
    Private Sub frmLibraryRefreshLocations_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        'Setup tooltips
        Me.ToolTip1.SetToolTip(Me.chkVacuumLibrary, "Removes unused space from the database file and may return disk space to the OS. " & _
                "However because any unused space is recovered as part of this process, there is the risk of permanent data loss if Vacuuming " & _
                "is performed during a database transaction. Its preferable to vacuum the database when you don't expect to be using it.")

        'Setup the form
        Dim strBaseDirectoryMatch As String = String.Empty
        ' Both branches append to the existing value; the only difference is the suffix after the
        ' data folder.
        If intMusicLibraryID = StringDecryptor.DecryptString(493781356) Then
            strDirectoryToSearch = strDirectoryToSearch & StringDecryptor.DecryptString(493782686) & AppGlobals._paths.GetDataFolder() & StringDecryptor.DecryptString(493782707)
        Else
            strDirectoryToSearch = strDirectoryToSearch & StringDecryptor.DecryptString(493782686) & AppGlobals._paths.GetDataFolder() & StringDecryptor.DecryptString(493782701)
        End If

        ' If construction fails, Load returns early, leaving objSQL Nothing and the list empty;
        ' Begin then stops at its empty-list check before it reaches objSQL.
        Try
            objSQL = New SqliteDatabase(strDirectoryToSearch)
        Catch ex As Exception
            System.Windows.Forms.Application.DoEvents()
            MsgBox(ex.Message, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
        ' A failed open is only reported here; TestConnection below decides whether to go on.
        Try
            objSQL.OpenConnection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly)
        End Try
        ' End stops the whole application, not just this form.
        If Not objSQL.TestConnection() Then
            MsgBox("Cant connect to database server.", MsgBoxStyle.OkOnly)
            End 'Terminates the application.
        End If

        If Not objSQL.FillDataSet(dsLibRefresh, StringDecryptor.DecryptString(493782760), StringDecryptor.DecryptString(493782568)) Then
            Dim strErrMsg As String = String.Empty
            strErrMsg = String.Empty
        Else
            System.Windows.Forms.Application.DoEvents()
            ' Each row maps column 0 to Tag (the key used for later updates and deletes), column 1
            ' to the shown text and column 2 to the check box; for example, a row (5, "D:\Music",
            ' 1) gives a checked item "D:\Music" with Tag 5.
            For Each R As DataRow In dsLibRefresh.Tables(0).Rows
                Dim lvItem As New ListViewItem
                lvItem.Text = R(1).ToString
                lvItem.Checked = CBool(R(2))
                lvItem.Tag = R(0)
                Me.lvLibraryRefreshLocations.Items.Add(lvItem)
            Next
            ' Any error from Clear is ignored so that the second query below still refills the
            ' same DataSet.
            Try
                dsLibRefresh.Clear()
            Catch ex As Exception
            End Try
            objSQL.FillDataSet(dsLibRefresh, StringDecryptor.DecryptString(493782592), StringDecryptor.DecryptString(493782568))
        End If
    End Sub

    ''' <summary>
    ''' Validates the selection, saves every item's checked state, then hands the checked paths and
    ''' the two options back through the properties.
    ''' </summary>
    Private Sub btnBegin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBegin.Click
        'Confirm we have something checked.
        If Me.lvLibraryRefreshLocations.Items.Count = 0 Then
            MsgBox("No locations found to refresh!", MsgBoxStyle.OkOnly)
            Exit Sub
        ElseIf Me.lvLibraryRefreshLocations.CheckedItems.Count = 0 Then
            MsgBox("No locations selected to refresh." & vbCrLf & vbCrLf & "Please check one or more locations you want to refresh and click Begin. " & _
                   "To deselect a location you've already checked, select it in the list and press the CTRL button.", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        'Make sure all locations from the LisView are in the database.
        For Each lvItem As ListViewItem In Me.lvLibraryRefreshLocations.Items
            ' Runs for checked and unchecked items alike, so the stored @Targeted value matches
            ' each item's check box; CInt(lvItem.Tag) relies on the key loaded from column 0.
            Dim Params(0) As SqliteDatabase.ColumnValue
            Params(0).ColumnName = "@Targeted"
            Params(0).Value = lvItem.Checked
            objSQL.UpdateRow(StringDecryptor.DecryptString(493783027), StringDecryptor.DecryptString(493783013) & CInt(lvItem.Tag), Params)
        Next

        'For each item checked in the list view, add it to the result array. The calling method
        ' will handle it from there.
        For Each lviItem As ListViewItem In Me.lvLibraryRefreshLocations.CheckedItems
            ' Text is added, not Tag, so the caller gets the location strings.
            alLocationsToRefresh.Add(lviItem.Text)
        Next
        bolVacuumLibrary = chkVacuumLibrary.Checked
        bolZapLibrary = chkZapLibrary.Checked
        Result = DialogOutcome.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Result = DialogOutcome.Cancel
        Me.Close()
    End Sub
#End Region

#Region "Context Menu"
    Private Sub ctxsOptionsSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxsOptionsSelectAll.Click
        For Each lvItem As ListViewItem In lvLibraryRefreshLocations.Items
            lvItem.Selected = True
        Next
    End Sub

    ''' <summary>
    ''' Both prompts share the same wording; only the title changes with the number of selected
    ''' items.
    ''' </summary>
    Private Sub ctxsOptionsRemoveSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxsOptionsRemoveSelected.Click
        If Me.lvLibraryRefreshLocations.SelectedItems.Count > 1 Then
            If MsgBox("Are you certain you want to skip processing this location and all sub-folders? Items removed from the list will no longer be processed at this time.", MsgBoxStyle.YesNo, "Exclude Items?") = MsgBoxResult.No Then
                Exit Sub
            End If
        Else
            If MsgBox("Are you certain you want to skip processing this location and all sub-folders? Items removed from the list will no longer be processed at this time.", MsgBoxStyle.YesNo, "Exclude Location?") = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        For Each lviItem As ListViewItem In Me.lvLibraryRefreshLocations.SelectedItems
            ' An item is removed from the list only when ExecuteStatement returns True, so a
            ' failed statement leaves the location visible.
            If objSQL.ExecuteStatement(StringDecryptor.DecryptString(493783027), StringDecryptor.DecryptString(493783013) & CInt(lviItem.Tag)) Then
                'Remove it from the ListView
                lviItem.Remove()
            End If
        Next
    End Sub

    Private Sub ctxsOptionsEnableRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxsOptionsEnableRefresh.Click
        For Each lviItem As ListViewItem In Me.lvLibraryRefreshLocations.SelectedItems
            lviItem.Checked = True
        Next
    End Sub

    Private Sub ctxsOptionsDisableRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxsOptionsDisableRefresh.Click
        For Each lviItem As ListViewItem In Me.lvLibraryRefreshLocations.SelectedItems
            lviItem.Checked = False
        Next
    End Sub
#End Region

#Region ""
    ''' <summary>
    ''' Wired to chkZapLibrary, not chkVacuumLibrary; the warning appears only when the box becomes
    ''' checked, and unchecking it shows nothing.
    ''' </summary>
    Private Sub chkVacuumLibrary_CheckedChanged(sender As Object, e As EventArgs) Handles chkZapLibrary.CheckedChanged
        If chkZapLibrary.Checked Then
            MsgBox("Zapping the library removes data needed to maintain the library." & vbCrLf & vbCrLf & _
                   "Unless you suspect your database file is corrupt, you DO NOT need to zap your database!", MsgBoxStyle.OkOnly)
        End If
    End Sub
#End Region
End Class
