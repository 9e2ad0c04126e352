''' <summary>
''' A dialog for editing a track title and track number. The caller sets TrackTitle and TrackNumber
''' before showing it, and Form_Load copies them into the text boxes and restores the saved window
''' position. The TextChanged handlers update the backing fields as the user types, so the
''' properties can change even when the user cancels. After the form closes, the caller reads
''' FormResult and the two properties, and every close saves the window location to settings.
''' </summary>
Public Class frmEditTagTrackTitle

#Region "Form result enum"
  Public Enum EditResult
    None
    Ok
    Cancel
    ''' <summary>
    ''' Accepted shares Ok's value, so either name tests the same result.
    ''' </summary>
    Accepted = Ok
  End Enum
#End Region

  ''' <summary>
  ''' Starts as None, stays None if the window is closed without a button, and is reset to None when
  ''' OK meets an invalid number.
  ''' </summary>
  Private _formResult As EditResult
  Private _trackTitle As String = String.Empty
  Private _trackNumber As UInt32 = 0

  Public ReadOnly Property FormResult() As EditResult
    Get
      Return _formResult
    End Get
  End Property

  Public Property TrackTitle() As String
    Get
      Return _trackTitle
    End Get
    Set(ByVal value As String)
      _trackTitle = value
    End Set
  End Property

  Public Property TrackNumber() As UInt32
    Get
      Return _trackNumber
    End Get
    Set(ByVal value As UInt32)
      _trackNumber = value
    End Set
  End Property

  Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    CenterForm()
    txtTrackTitle.Text = _trackTitle
    ' Zero means no number, so the box is left blank rather than showing "0".
    If Me._trackNumber > 0 Then
      Me.txtTrackNumber.Text = Utilities.ToStringOrEmpty(Me._trackNumber)
    End If
    Me.ActiveControl = txtTrackTitle
  End Sub

  Private Sub Form_FormCLosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
    SaveDialogLocation()
  End Sub

  Private Sub FormKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
    If e.KeyChar = Chr(Windows.Forms.Keys.Return) Then
      btnOk_Click(New Object, New System.EventArgs)
      e.Handled = True
    End If
  End Sub

#Region "Click events for Ok and Cancel buttons"

  Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
    _formResult = EditResult.Ok
    _trackTitle = txtTrackTitle.Text
    ' An empty box keeps _trackNumber as is; the TextChanged handler has already set it to 0.
    If Me.txtTrackNumber.Text.Length > 0 Then
      Try
        ' CUInt throws on text that is not numeric or lies outside 0 to 4294967295, such as "-1",
        ' and the form then stays open.
        Me._trackNumber = CUInt(txtTrackNumber.Text)
      Catch ex As Exception
        _formResult = EditResult.None
        MsgBox("This is not a valid number", MsgBoxStyle.OkOnly)
        Exit Sub
      End Try
    End If
    Me.Close()
  End Sub

  Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
    _formResult = EditResult.Cancel
    Me.Close()
  End Sub

#End Region

  Private Sub txtTrackTitle_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtTrackTitle.TextChanged
    ' Clearing the box keeps the last non-empty title in the field until OK copies the empty text.
    If txtTrackTitle.Text.Length = 0 Then Exit Sub

    Me._trackTitle = txtTrackTitle.Text
  End Sub

  Private Sub txtTrackNumber_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtTrackNumber.TextChanged

    If txtTrackNumber.Text.Length = 0 Then
      Me._trackNumber = 0
      Exit Sub
    Else
      Try
        ' A failed parse keeps the last valid number and shows the message again on each bad
        ' keystroke.
        Me._trackNumber = CUInt(txtTrackNumber.Text)
      Catch ex As Exception
        MsgBox("This is not a valid number", MsgBoxStyle.OkOnly)
        Exit Sub
      End Try
    End If
  End Sub

#Region "Dialog load and save location"
  Private Sub CenterForm()
    ' An empty Point, at 0,0, means no position has been saved yet.
    If SettingsHolder.Settings.frmEditTagTrackTitleLocation.IsEmpty Then
      Me.CenterToScreen()
    Else
      Me.Location = SettingsHolder.Settings.frmEditTagTrackTitleLocation
    End If
  End Sub

  Private Sub SaveDialogLocation()
    SettingsHolder.Settings.frmEditTagTrackTitleLocation = Me.Location
    SettingsHolder.Settings.Save()
  End Sub
#End Region

End Class
