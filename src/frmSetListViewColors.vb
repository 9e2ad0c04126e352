''' <summary>
''' Lets the user choose list-view text and background colours and grid-line display, previewing
''' each choice on lvSampleList. Loading copies the saved settings onto the sample, and the colour
''' buttons, Defaults and the checkbox change only the sample. OK alone copies the sample's state
''' into the public properties, saves them to My.Settings and clears the cancelled flag, so
''' WasCancelled stays True after any other way of closing.
''' </summary>
Public Class frmSetListViewColors

#Region "Properties"

	Public Property ListViewFgColor As Color

	Public Property ListViewBgColor As Color

	Public Property ShowGridLines As Boolean = False

	Public ReadOnly Property WasCancelled As Boolean
		Get
			Return wasCancelledFlag
		End Get
	End Property

	''' <summary>
	''' Starts True so that Cancel or the window's close box reports cancellation.
	''' </summary>
	Private wasCancelledFlag As Boolean = True

#End Region

#Region "Event Handlers"

	Private Sub frmSetlistViewColors_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
		InitializeThisForm()
	End Sub

	Private Sub chkShowGridLines_CheckedChanged(sender As Object, e As EventArgs) Handles chkShowGridLines.CheckedChanged
		' sender is a late-bound Object, so Checked is looked up at run time on the checkbox that
		' raised the event.
		If CBool(sender.Checked) = True Then
			lvSampleList.GridLines = True
		Else
			lvSampleList.GridLines = False
		End If
	End Sub

	Private Sub btnSetTextColor_Click(sender As Object, e As EventArgs) Handles btnSetTextColor.Click
		If ColorDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
			Dim tmpColor As Color = ColorDialog1.Color
			lvSampleList.ForeColor = tmpColor
		End If
	End Sub

	Private Sub btnSetBackgroundColor_Click(sender As Object, e As EventArgs) Handles btnSetBackgroundColor.Click
		If ColorDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
			Dim tmpColor As Color = ColorDialog1.Color
			lvSampleList.BackColor = tmpColor
		End If
	End Sub

	Private Sub btnDefaults_Click(sender As Object, e As EventArgs) Handles btnDefaults.Click
		' These are system theme colours, not fixed values, and grid lines are left as they are.
		lvSampleList.ForeColor = Color.FromKnownColor(KnownColor.WindowText)
		lvSampleList.BackColor = Color.FromKnownColor(KnownColor.Window)
	End Sub

	Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
		ListViewFgColor = lvSampleList.ForeColor
		ListViewBgColor = lvSampleList.BackColor
		ShowGridLines = chkShowGridLines.Checked
		' The properties must be set first, because SaveOptions writes them rather than the
		' controls.
		SaveOptions()
		wasCancelledFlag = False
		Close()
	End Sub

	Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
		Close()
	End Sub

#End Region

#Region "Private Methods"

	Private Sub InitializeThisForm()
		lvSampleList.ForeColor = My.Settings.OptionsListViewFgColor
		lvSampleList.BackColor = My.Settings.OptionsListViewBgColor
		chkShowGridLines.Checked = My.Settings.OptionsListViewShowGridLines
	End Sub

	Private Sub SaveOptions()
		My.Settings.OptionsListViewFgColor = ListViewFgColor
		My.Settings.OptionsListViewBgColor = ListViewBgColor
		My.Settings.OptionsListViewShowGridLines = ShowGridLines
		My.Settings.Save()
	End Sub

#End Region

End Class
