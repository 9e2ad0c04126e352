' Types the main form builds and shows: the level meters of the audio panels, the genre list, the
' confirmation dialog with its "don't show again" box, and the separator shared by the caption and
' rename code.

''' <summary>
''' A horizontal level meter: SetLevel fills the bar in proportion to a channel level (0..8192,
''' the range the players' GetLeftLevel/GetRightLevel report).
''' </summary>
Public Class ProgressBarXp
    Inherits Control

    Private _level As Integer = 0
    Private _maximum As Integer = 8192

    Public Sub New()
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
        Me.BackColor = Color.Black
        Me.ForeColor = Color.LimeGreen
        Me.Size = New Size(100, 8)
    End Sub

    Public Sub SetLevel(ByVal value As Integer)
        _level = Math.Max(0, Math.Min(_maximum, value))
        Me.Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim fillWidth As Integer = CInt(CLng(Me.ClientSize.Width) * _level \ _maximum)
        If fillWidth > 0 Then
            Using b As New SolidBrush(Me.ForeColor)
                e.Graphics.FillRectangle(b, 0, 0, fillWidth, Me.ClientSize.Height)
            End Using
        End If
    End Sub

End Class

''' <summary>
''' The ID3v1 genre names, in genre-number order, for the V1 genre lists of the edit dialogs.
''' </summary>
Public Class GenreCatalog

    Private ReadOnly _genres As String()

    Public Sub New()
        _genres = TagLib.Genres.Audio
    End Sub

    Public Function GetArray() As String()
        Return _genres
    End Function

End Class

''' <summary>
''' The separator placed between name parts (artist, title ...) in captions and renamed files;
''' MainFormSettings fills it from the OptionsGlobalSeperatorChars setting.
''' </summary>
Public NotInheritable Class SharedState

    Public Shared SharedValue As String = " - "

End Class

Public Enum ConfirmChoice
    None = 0
    Yes = 1
    No = 2
End Enum

''' <summary>
''' A Yes/No question (or an OK notice with SetSingleButton(True)) with an optional "don't show
''' this again" box. GetResult tells which button closed it.
''' </summary>
Public Class ConfirmDialog
    Inherits Form

    Private ReadOnly _messageLabel As New Label()
    Private ReadOnly _dontShowAgainCheckBox As New CheckBox()
    Private ReadOnly _yesButton As New Button()
    Private ReadOnly _noButton As New Button()
    Private _result As ConfirmChoice = ConfirmChoice.None

    Public Sub New(ByVal message As String, ByVal caption As String, ByVal topMost As Boolean)
        Me.Text = caption
        Me.TopMost = topMost
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.ClientSize = New Size(400, 150)

        _messageLabel.Text = message
        _messageLabel.Location = New Point(12, 12)
        _messageLabel.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Bottom
        _messageLabel.Size = New Size(376, 80)

        _dontShowAgainCheckBox.Text = "Don't show this again"
        _dontShowAgainCheckBox.AutoSize = True
        _dontShowAgainCheckBox.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        _dontShowAgainCheckBox.Location = New Point(12, 118)

        _yesButton.Text = "Yes"
        _yesButton.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        _yesButton.Location = New Point(232, 113)
        _yesButton.Size = New Size(75, 25)
        _yesButton.DialogResult = DialogResult.Yes

        _noButton.Text = "No"
        _noButton.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        _noButton.Location = New Point(313, 113)
        _noButton.Size = New Size(75, 25)
        _noButton.DialogResult = DialogResult.No

        Me.Controls.AddRange(New Control() {_messageLabel, _dontShowAgainCheckBox, _yesButton, _noButton})
        Me.AcceptButton = _yesButton
        Me.CancelButton = _noButton
    End Sub

    Public Sub SetDesignWidth(ByVal value As Integer)
        Me.ClientSize = New Size(value, Me.ClientSize.Height)
    End Sub

    Public Sub SetDesignHeight(ByVal value As Integer)
        Me.ClientSize = New Size(Me.ClientSize.Width, value)
    End Sub

    Public Sub SetShowDontShowAgain(ByVal value As Boolean)
        _dontShowAgainCheckBox.Visible = value
    End Sub

    ''' <summary>
    ''' One OK button in place of Yes and No; it answers Yes.
    ''' </summary>
    Public Sub SetSingleButton(ByVal value As Boolean)
        _noButton.Visible = Not value
        _yesButton.Text = If(value, "OK", "Yes")
        _yesButton.Location = If(value, _noButton.Location, New Point(_noButton.Left - 81, _noButton.Top))
        Me.CancelButton = If(value, CType(_yesButton, IButtonControl), _noButton)
    End Sub

    Public Function GetDontShowAgainChecked() As Boolean
        Return _dontShowAgainCheckBox.Checked
    End Function

    Public Function GetResult() As ConfirmChoice
        Return _result
    End Function

    Protected Overrides Sub OnFormClosed(ByVal e As FormClosedEventArgs)
        If Me.DialogResult = DialogResult.Yes Then
            _result = ConfirmChoice.Yes
        ElseIf Me.DialogResult = DialogResult.No Then
            _result = ConfirmChoice.No
        Else
            _result = ConfirmChoice.None
        End If
        MyBase.OnFormClosed(e)
    End Sub

End Class
