''' <summary>
''' Collects, checks and stores the user's choice of which special characters to strip or replace in
''' artist, album, title and file-name text. The Load handler fills every checkbox and text box from
''' My.Settings, and the Closing handler writes them back, so the form reopens as it was left. OK,
''' from the button or the Enter key, copies the control state into four parallel public arrays,
''' sets FormResult to pMainOK and closes; Cancel only sets pMainCancel and closes. Replacement
''' boxes use the literal text "None" to mean an empty replacement, and each quantity box stores a
''' count as the length of its text.
''' </summary>
Public Class frmTrimSpecialChars
#Region "Declarations"
    ''' <summary>
    ''' The three arrays below share index positions: 0–1 square brackets, 2–3 round brackets, 4–5
    ''' curly braces, 6 "#", 7 "%20", 8 dash, 9 underscore, 10 space. btnOk_Click always sets each
    ''' bracket pair's two slots together, so "[" and "]" never differ.
    ''' </summary>
    Public arrReplaceTypes() As String = {"[", "]", "(", ")", "{", "}", "#", "%20", "-", "_", " "}
    ''' <summary>
    ''' Replacement text for each slot. Every slot starts empty except "%20", which starts as a
    ''' single space.
    ''' </summary>
    Public arrReplaceValues() As String = {String.Empty, String.Empty, String.Empty, String.Empty, String.Empty, String.Empty, String.Empty, " ", String.Empty, String.Empty, String.Empty}
    ''' <summary>
    ''' Quantity for each slot. btnOk_Click only ever rewrites slots 8 to 10, taking each from the
    ''' length of the matching quantity text box; slots 0 to 7 keep their starting value of 1.
    ''' </summary>
    Public arrReplaceQty() As Integer = {1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1}
    ''' <summary>
    ''' Marks which slots are active. All start False, and each successful OK rewrites every slot
    ''' from the checkboxes.
    ''' </summary>
    Public arrReplaceTypesEnabled() As Boolean = {False, False, False, False, False, False, False, False, False, False, False}
    ''' <summary>
    ''' Location flags in a fixed order: 0 artist, 1 album, 2 title, 3 file name.
    ''' </summary>
    Public arrReplaceInEnabled() As Boolean = {False, False, False, False}
    ''' <summary>
    ''' Set only by a successful OK or by Cancel; other ways of closing the form leave it as it was.
    ''' </summary>
    Private pFormResult As TrimResult
#End Region
#Region "Properties"
    Public ReadOnly Property FormResult As TrimResult
        Get
            Return pFormResult
        End Get
    End Property
#End Region
#Region "UI Events"
    ''' <summary>
    ''' Settings are restored before the form is placed. Point.IsEmpty is true only at (0,0), so the
    ''' form is centred when no location has been saved, and also when the saved location is exactly
    ''' the top-left corner.
    ''' </summary>
    Private Sub frmTrimSpecialChars_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FormLoadSettings()
        If My.Settings.frmTrimSpecialCharsLocation.IsEmpty Then
            Me.CenterToScreen()
        Else
            Me.Location = My.Settings.frmTrimSpecialCharsLocation
        End If
    End Sub
    ''' <summary>
    ''' Runs on every close path, including OK, Cancel and the window's close box, so the settings
    ''' are saved even when the user cancels.
    ''' </summary>
    Private Sub frmTrimSpecialChars_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        FormClosingSettings()
    End Sub
    Private Sub frmTrimSpecialChars_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Select Case e.KeyChar
            ' Enter runs the same logic as the OK button. Marking the key as handled stops it from
            ' being processed further.
            Case ControlChars.Cr
                btnOk_Click(New Object, New System.EventArgs)
                e.Handled = True
        End Select
    End Sub
    ''' <summary>
    ''' Builds the public arrays from the controls after two checks. arrReplaceInEnabled is written
    ''' before the checks run. If a check fails, those four flags are already updated, but the type,
    ''' value and quantity arrays keep their old contents, the form stays open and FormResult is
    ''' unchanged.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click

        If chkReplaceInArtist.Checked Then
            arrReplaceInEnabled(0) = True
        Else
            arrReplaceInEnabled(0) = False
        End If

        If chkReplaceInAlbum.Checked Then
            arrReplaceInEnabled(1) = True
        Else
            arrReplaceInEnabled(1) = False
        End If

        If chkReplaceInTitle.Checked Then
            arrReplaceInEnabled(2) = True
        Else
            arrReplaceInEnabled(2) = False
        End If

        If chkReplaceInFileName.Checked Then
            arrReplaceInEnabled(3) = True
        Else
            arrReplaceInEnabled(3) = False
        End If

        ' At least one location must be chosen; otherwise a message is shown and nothing else
        ' changes.
        If arrReplaceInEnabled(0) = False AndAlso arrReplaceInEnabled(1) = False AndAlso arrReplaceInEnabled(2) = False AndAlso arrReplaceInEnabled(3) = False Then
            MsgBox("Error: You must choose at least 1 location for the trimming of the special characters.")
            Exit Sub
        End If

        ' All eight type checkboxes count here, including "%20".
        If chkReplaceSquareBrackets.Checked = False AndAlso chkReplaceRoundBrackets.Checked = False AndAlso chkReplaceCurlyBraces.Checked = False AndAlso chkReplaceSharpChar.Checked = False AndAlso chkReplacePercentTwenty.Checked = False AndAlso chkReplaceDashes.Checked = False AndAlso chkReplaceUnderscores.Checked = False AndAlso chkReplaceSpaces.Checked = False Then
            MsgBox("Error: You must choose at least 1 special character to trim.")
            Exit Sub
        End If

        ' Example: checked with text "None" makes slots 0 and 1 active with empty values, so both
        ' brackets are deleted. Checked with text "x" replaces both "[" and "]" with "x".
        ' Unchecked disables both slots and blanks their values.
        If chkReplaceSquareBrackets.Checked = True Then
            arrReplaceTypesEnabled(0) = True
            arrReplaceTypesEnabled(1) = True
            If Not txtReplaceSquareBracketsWith.Text = "None" Then
                arrReplaceValues(0) = txtReplaceSquareBracketsWith.Text
                arrReplaceValues(1) = txtReplaceSquareBracketsWith.Text
            Else
                arrReplaceValues(0) = String.Empty
                arrReplaceValues(1) = String.Empty
            End If
        Else
            arrReplaceTypesEnabled(0) = False
            arrReplaceTypesEnabled(1) = False
            arrReplaceValues(0) = String.Empty
            arrReplaceValues(1) = String.Empty
        End If

        ' Same pattern as square brackets, applied to slots 2 and 3.
        If chkReplaceRoundBrackets.Checked = True Then
            arrReplaceTypesEnabled(2) = True
            arrReplaceTypesEnabled(3) = True
            If Not txtReplaceRoundBracketsWith.Text = "None" Then
                arrReplaceValues(2) = txtReplaceRoundBracketsWith.Text
                arrReplaceValues(3) = txtReplaceRoundBracketsWith.Text
            Else
                arrReplaceValues(2) = String.Empty
                arrReplaceValues(3) = String.Empty
            End If
        Else
            arrReplaceTypesEnabled(2) = False
            arrReplaceTypesEnabled(3) = False
            arrReplaceValues(2) = String.Empty
            arrReplaceValues(3) = String.Empty
        End If

        ' Same pattern again for slots 4 and 5.
        If chkReplaceCurlyBraces.Checked = True Then
            arrReplaceTypesEnabled(4) = True
            arrReplaceTypesEnabled(5) = True
            If Not txtReplaceCurlyBracesWith.Text = "None" Then
                arrReplaceValues(4) = txtReplaceCurlyBracesWith.Text
                arrReplaceValues(5) = txtReplaceCurlyBracesWith.Text
            Else
                arrReplaceValues(4) = String.Empty
                arrReplaceValues(5) = String.Empty
            End If
        Else
            arrReplaceTypesEnabled(4) = False
            arrReplaceTypesEnabled(5) = False
            arrReplaceValues(4) = String.Empty
            arrReplaceValues(5) = String.Empty
        End If

        ' Single-slot form of the same pattern, for "#" in slot 6.
        If chkReplaceSharpChar.Checked = True Then
            arrReplaceTypesEnabled(6) = True
            If Not txtReplaceSharpCharWith.Text = "None" Then
                arrReplaceValues(6) = txtReplaceSharpCharWith.Text
            Else
                arrReplaceValues(6) = String.Empty
            End If
        Else
            arrReplaceTypesEnabled(6) = False
            arrReplaceValues(6) = String.Empty
        End If

        If chkReplacePercentTwenty.Checked = True Then
            arrReplaceTypesEnabled(7) = True
            ' Unlike the other slots, "None" for "%20" becomes one space rather than an empty
            ' string.
            If Not txtReplacePercentTwentyWith.Text = "None" Then
                arrReplaceValues(7) = txtReplacePercentTwentyWith.Text
            Else
                arrReplaceValues(7) = " " 'can't be null or RegExp fails
            End If
        Else
            arrReplaceTypesEnabled(7) = False
            arrReplaceValues(7) = String.Empty
        End If

        ' The count is the quantity box's length; for example, "---" stores 3 in slot 8. When the
        ' replacement text is "None", the value is emptied and the quantity keeps whatever it held
        ' before.
        If chkReplaceDashes.Checked = True Then
            arrReplaceTypesEnabled(8) = True
            ' These three replacement boxes get no "None" default on load. An empty box therefore
            ' passes this test, and its empty text is stored as the replacement.
            If Not txtReplaceDashWith.Text = "None" Then
                arrReplaceValues(8) = txtReplaceDashWith.Text
                arrReplaceQty(8) = txtReplaceDashQty.Text.Length
            Else
                arrReplaceValues(8) = String.Empty
            End If
        Else
            arrReplaceTypesEnabled(8) = False
            arrReplaceValues(8) = String.Empty
            arrReplaceQty(8) = 1
        End If

        ' Same handling as dashes, applied to slot 9 and the underscore quantity box.
        If chkReplaceUnderscores.Checked = True Then
            arrReplaceTypesEnabled(9) = True
            If Not txtReplaceUnderscoreWith.Text = "None" Then
                arrReplaceValues(9) = txtReplaceUnderscoreWith.Text
                arrReplaceQty(9) = txtReplaceUnderscoreQty.Text.Length
            Else
                arrReplaceValues(9) = String.Empty
            End If
        Else
            arrReplaceTypesEnabled(9) = False
            arrReplaceValues(9) = String.Empty
            arrReplaceQty(9) = 1
        End If

        ' Same handling for spaces in slot 10.
        If chkReplaceSpaces.Checked = True Then
            arrReplaceTypesEnabled(10) = True
            If Not txtReplaceSpaceWith.Text = "None" Then
                arrReplaceValues(10) = txtReplaceSpaceWith.Text
                arrReplaceQty(10) = txtReplaceSpaceQty.Text.Length
            Else
                arrReplaceValues(10) = String.Empty
            End If
        Else
            arrReplaceTypesEnabled(10) = False
            arrReplaceValues(10) = String.Empty
            arrReplaceQty(10) = 0
        End If

        ' Reached only after both checks have passed.
        pFormResult = TrimResult.pMainOK
        Me.Close()

    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        pFormResult = TrimResult.pMainCancel
        Me.Close()
    End Sub
    ''' <summary>
    ''' Entering the box clears it so the user types over the "None" placeholder. This throws away
    ''' any earlier replacement as soon as the box gets focus. The word "None" itself can never be a
    ''' replacement, because btnOk_Click reads it as empty.
    ''' </summary>
    Private Sub txtReplaceSquareBracketsWith_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReplaceSquareBracketsWith.Enter
        txtReplaceSquareBracketsWith.Text = String.Empty
    End Sub
    ''' <summary>
    ''' Puts the "None" placeholder back if the user leaves the box empty. The other Leave handlers
    ''' test for zero length instead, which amounts to the same thing.
    ''' </summary>
    Private Sub txtReplaceSquareBracketsWith_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReplaceSquareBracketsWith.Leave
        If txtReplaceSquareBracketsWith.Text = String.Empty Then
            txtReplaceSquareBracketsWith.Text = "None"
        End If
    End Sub
    Private Sub txtReplaceRoundBracketsWith_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReplaceRoundBracketsWith.Enter
        txtReplaceRoundBracketsWith.Text = String.Empty
    End Sub
    Private Sub txtReplaceRoundBracketsWith_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReplaceRoundBracketsWith.Leave
        If txtReplaceRoundBracketsWith.Text.Length = 0 Then
            txtReplaceRoundBracketsWith.Text = "None"
        End If
    End Sub
    Private Sub txtReplaceCurlyBracesWith_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReplaceCurlyBracesWith.Enter
        txtReplaceCurlyBracesWith.Text = String.Empty
    End Sub
    Private Sub txtReplaceCurlyBracesWith_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReplaceCurlyBracesWith.Leave
        If txtReplaceCurlyBracesWith.Text.Length = 0 Then
            txtReplaceCurlyBracesWith.Text = "None"
        End If
    End Sub
    Private Sub txtReplaceSharpCharWith_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReplaceSharpCharWith.Enter
        txtReplaceSharpCharWith.Text = String.Empty
    End Sub
    Private Sub txtReplaceSharpCharWith_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReplaceSharpCharWith.Leave
        If txtReplaceSharpCharWith.Text.Length = 0 Then
            txtReplaceSharpCharWith.Text = "None"
        End If
    End Sub
    Private Sub txtReplaceDashWith_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReplaceDashWith.Enter
        txtReplaceDashWith.Text = String.Empty
    End Sub
    Private Sub txtReplaceDashWith_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReplaceDashWith.Leave
        If txtReplaceDashWith.Text.Length = 0 Then
            txtReplaceDashWith.Text = "None"
        End If
    End Sub
    Private Sub txtReplaceUnderscoreWith_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReplaceUnderscoreWith.Enter
        txtReplaceUnderscoreWith.Text = String.Empty
    End Sub
    Private Sub txtReplaceUnderscoreWith_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReplaceUnderscoreWith.Leave
        If txtReplaceUnderscoreWith.Text.Length = 0 Then
            txtReplaceUnderscoreWith.Text = "None"
        End If
    End Sub
    Private Sub txtReplaceSpaceWith_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReplaceSpaceWith.Enter
        txtReplaceSpaceWith.Text = String.Empty
    End Sub
    Private Sub txtReplaceSpaceWith_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReplaceSpaceWith.Leave
        If txtReplaceSpaceWith.Text.Length = 0 Then
            txtReplaceSpaceWith.Text = "None"
        End If
    End Sub
    ''' <summary>
    ''' The count is the text length, and it can never fall below 1: clearing the box inserts one
    ''' dash and moves the caret after it. Setting Text here raises TextChanged again, but the
    ''' length is then 1, so the second pass only updates the caption. Example: "--" gives "2 now
    ''' dash(s)".
    ''' </summary>
    Private Sub txtReplaceDashQty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtReplaceDashQty.TextChanged
        If txtReplaceDashQty.Text.Length = 0 Then
            txtReplaceDashQty.Text = "-"
            txtReplaceDashQty.SelectionStart = 1
        End If
        chkReplaceDashes.Text = txtReplaceDashQty.Text.Length & " now dash(s)"
    End Sub
    ''' <summary>
    ''' Underscore version of the same rule: at least one character, and the caption shows the
    ''' length.
    ''' </summary>
    Private Sub txtReplaceUnderscoreQty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtReplaceUnderscoreQty.TextChanged
        If txtReplaceUnderscoreQty.Text.Length = 0 Then
            txtReplaceUnderscoreQty.Text = "_"
            txtReplaceUnderscoreQty.SelectionStart = 1
        End If
        chkReplaceUnderscores.Text = txtReplaceUnderscoreQty.Text.Length & " now underscore(s)"
    End Sub
    ''' <summary>
    ''' Space version. Because the content is spaces, the caption is the only visible sign of the
    ''' count.
    ''' </summary>
    Private Sub txtReplaceSpaceQty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtReplaceSpaceQty.TextChanged
        If txtReplaceSpaceQty.Text.Length = 0 Then
            txtReplaceSpaceQty.Text = " "
            txtReplaceSpaceQty.SelectionStart = 1
        End If
        chkReplaceSpaces.Text = txtReplaceSpaceQty.Text.Length & " now space(s)"
    End Sub
    ''' <summary>
    ''' The replacement box can be edited only while its type is checked. It also runs when
    ''' FormLoadSettings assigns Checked, so the restored state sets which boxes are enabled.
    ''' </summary>
    Private Sub chkReplaceSquareBrackets_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkReplaceSquareBrackets.CheckedChanged
        If chkReplaceSquareBrackets.Checked = True Then
            txtReplaceSquareBracketsWith.Enabled = True
        Else
            txtReplaceSquareBracketsWith.Enabled = False
        End If
    End Sub
    Private Sub chkReplaceRoundBrackets_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkReplaceRoundBrackets.CheckedChanged
        If chkReplaceRoundBrackets.Checked = True Then
            txtReplaceRoundBracketsWith.Enabled = True
        Else
            txtReplaceRoundBracketsWith.Enabled = False
        End If
    End Sub
    Private Sub chkReplaceCurlyBraces_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkReplaceCurlyBraces.CheckedChanged
        If chkReplaceCurlyBraces.Checked = True Then
            txtReplaceCurlyBracesWith.Enabled = True
        Else
            txtReplaceCurlyBracesWith.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' No handler here touches txtReplacePercentTwentyWith, so its enabled state is not tied to any
    ''' checkbox.
    ''' </summary>
    Private Sub chkReplaceSharpChar_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkReplaceSharpChar.CheckedChanged
        If chkReplaceSharpChar.Checked = True Then
            txtReplaceSharpCharWith.Enabled = True
        Else
            txtReplaceSharpCharWith.Enabled = False
        End If
    End Sub
    Private Sub chkReplacePercentTwenty_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkReplacePercentTwenty.CheckedChanged
    End Sub
    ''' <summary>
    ''' The replacement box and the quantity box are both enabled or disabled with the checkbox.
    ''' </summary>
    Private Sub chkReplaceDashes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkReplaceDashes.CheckedChanged
        If chkReplaceDashes.Checked = True Then
            txtReplaceDashWith.Enabled = True
            txtReplaceDashQty.Enabled = True
        Else
            txtReplaceDashWith.Enabled = False
            txtReplaceDashQty.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Underscore version: both related boxes follow the checkbox.
    ''' </summary>
    Private Sub chkReplaceUnderscores_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkReplaceUnderscores.CheckedChanged
        If chkReplaceUnderscores.Checked = True Then
            txtReplaceUnderscoreWith.Enabled = True
            txtReplaceUnderscoreQty.Enabled = True
        Else
            txtReplaceUnderscoreWith.Enabled = False
            txtReplaceUnderscoreQty.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Space version: both related boxes follow the checkbox.
    ''' </summary>
    Private Sub chkReplaceSpaces_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkReplaceSpaces.CheckedChanged
        If chkReplaceSpaces.Checked = True Then
            txtReplaceSpaceWith.Enabled = True
            txtReplaceSpaceQty.Enabled = True
        Else
            txtReplaceSpaceWith.Enabled = False
            txtReplaceSpaceQty.Enabled = False
        End If
    End Sub
#End Region
#Region "Form Load / Closing Settings"
    ''' <summary>
    ''' Each Checked assignment that changes a value raises its CheckedChanged handler, which sets
    ''' the companion boxes' Enabled state. Each quantity assignment raises TextChanged, which
    ''' updates the checkbox caption and turns an empty result into one character.
    ''' </summary>
    Private Sub FormLoadSettings()
        chkReplaceInArtist.Checked = My.Settings.frmTrimSpecialCharsReplaceInArtist
        chkReplaceInAlbum.Checked = My.Settings.frmTrimSpecialCharsReplaceInAlbum
        chkReplaceInTitle.Checked = My.Settings.frmTrimSpecialCharsReplaceInTitle
        chkReplaceInFileName.Checked = My.Settings.frmTrimSpecialCharsReplaceInFileName
        chkReplaceSquareBrackets.Checked = My.Settings.frmTrimSpecialCharsReplaceSquareBrackets
        chkReplaceRoundBrackets.Checked = My.Settings.frmTrimSpecialCharsReplaceRoundBrackets
        chkReplaceCurlyBraces.Checked = My.Settings.frmTrimSpecialCharsReplaceCurlyBraces
        chkReplaceSharpChar.Checked = My.Settings.frmTrimSpecialCharsReplaceSharpChar
        chkReplacePercentTwenty.Checked = My.Settings.frmTrimSpecialCharsReplacePercentTwenty
        chkReplaceDashes.Checked = My.Settings.frmTrimSpecialCharsReplaceDashes
        chkReplaceUnderscores.Checked = My.Settings.frmTrimSpecialCharsReplaceUnderscores
        chkReplaceSpaces.Checked = My.Settings.frmTrimSpecialCharsReplaceSpaces

        ' Stored text goes through Utilities.DecodeSpaceRun, the partner of the EncodeSpaceRun
        ' call used when saving. An empty result falls back to the "None" placeholder.
        txtReplaceSquareBracketsWith.Text = Utilities.DecodeSpaceRun(My.Settings.frmTrimSpecialCharsReplaceSquareBracketsWith)
        If txtReplaceSquareBracketsWith.Text.Length = 0 Then txtReplaceSquareBracketsWith.Text = "None"

        txtReplaceRoundBracketsWith.Text = Utilities.DecodeSpaceRun(My.Settings.frmTrimSpecialCharsReplaceRoundBracketsWith)
        If txtReplaceRoundBracketsWith.Text.Length = 0 Then txtReplaceRoundBracketsWith.Text = "None"

        txtReplaceCurlyBracesWith.Text = Utilities.DecodeSpaceRun(My.Settings.frmTrimSpecialCharsReplaceCurlyBracesWith)
        If txtReplaceCurlyBracesWith.Text.Length = 0 Then txtReplaceCurlyBracesWith.Text = "None"

        txtReplaceSharpCharWith.Text = Utilities.DecodeSpaceRun(My.Settings.frmTrimSpecialCharsReplaceSharpCharWith)
        If txtReplaceSharpCharWith.Text.Length = 0 Then txtReplaceSharpCharWith.Text = "None"

        txtReplacePercentTwentyWith.Text = Utilities.DecodeSpaceRun(My.Settings.frmTrimSpecialCharsReplacePercentTwentyWith)
        If txtReplacePercentTwentyWith.Text.Length = 0 Then txtReplacePercentTwentyWith.Text = "None"

        ' The stored count becomes the box's content. FormClosingSettings saves the content's
        ' length, so the count survives a round trip.
        txtReplaceDashQty.Text = Utilities.RepeatChar("-", My.Settings.frmTrimSpecialCharsReplaceDashQty)
        txtReplaceUnderscoreQty.Text = Utilities.RepeatChar("_", My.Settings.frmTrimSpecialCharsReplaceUnderscoreQty)
        txtReplaceSpaceQty.Text = Utilities.RepeatChar(" ", My.Settings.frmTrimSpecialCharsReplaceSpaceQty)

        ' Unlike the boxes above, these three get no "None" fallback, so they can reload empty.
        txtReplaceDashWith.Text = Utilities.DecodeSpaceRun(My.Settings.frmTrimSpecialCharsReplaceDashesWith)
        txtReplaceUnderscoreWith.Text = Utilities.DecodeSpaceRun(My.Settings.frmTrimSpecialCharsReplaceUnderscoresWith)
        txtReplaceSpaceWith.Text = Utilities.DecodeSpaceRun(My.Settings.frmTrimSpecialCharsReplaceSpacesWith)

        ' Tooltips follow the global option each time the form loads.
        ToolTip1.Active = My.Settings.OptionsShowToolTips
    End Sub
    ''' <summary>
    ''' Writes back everything FormLoadSettings restores, plus the window position. Replacement
    ''' boxes are saved as shown, so a "None" placeholder is encoded and stored like any other text.
    ''' </summary>
    Private Sub FormClosingSettings()
        My.Settings.frmTrimSpecialCharsLocation = Me.Location

        My.Settings.frmTrimSpecialCharsReplaceInArtist = chkReplaceInArtist.Checked
        My.Settings.frmTrimSpecialCharsReplaceInAlbum = chkReplaceInAlbum.Checked
        My.Settings.frmTrimSpecialCharsReplaceInTitle = chkReplaceInTitle.Checked
        My.Settings.frmTrimSpecialCharsReplaceInFileName = chkReplaceInFileName.Checked
        My.Settings.frmTrimSpecialCharsReplaceSquareBrackets = chkReplaceSquareBrackets.Checked
        My.Settings.frmTrimSpecialCharsReplaceRoundBrackets = chkReplaceRoundBrackets.Checked
        My.Settings.frmTrimSpecialCharsReplaceCurlyBraces = chkReplaceCurlyBraces.Checked
        My.Settings.frmTrimSpecialCharsReplaceSharpChar = chkReplaceSharpChar.Checked
        My.Settings.frmTrimSpecialCharsReplacePercentTwenty = chkReplacePercentTwenty.Checked
        My.Settings.frmTrimSpecialCharsReplaceDashes = chkReplaceDashes.Checked
        My.Settings.frmTrimSpecialCharsReplaceUnderscores = chkReplaceUnderscores.Checked
        My.Settings.frmTrimSpecialCharsReplaceSpaces = chkReplaceSpaces.Checked

        My.Settings.frmTrimSpecialCharsReplaceSquareBracketsWith = Utilities.EncodeSpaceRun(txtReplaceSquareBracketsWith.Text)
        My.Settings.frmTrimSpecialCharsReplaceRoundBracketsWith = Utilities.EncodeSpaceRun(txtReplaceRoundBracketsWith.Text)
        My.Settings.frmTrimSpecialCharsReplaceCurlyBracesWith = Utilities.EncodeSpaceRun(txtReplaceCurlyBracesWith.Text)
        My.Settings.frmTrimSpecialCharsReplaceSharpCharWith = Utilities.EncodeSpaceRun(txtReplaceSharpCharWith.Text)
        My.Settings.frmTrimSpecialCharsReplacePercentTwentyWith = Utilities.EncodeSpaceRun(txtReplacePercentTwentyWith.Text)

        ' Counts are stored as text lengths. A quantity box always holds at least one character,
        ' so after an edit the saved value is at least 1.
        My.Settings.frmTrimSpecialCharsReplaceDashQty = txtReplaceDashQty.Text.Length
        My.Settings.frmTrimSpecialCharsReplaceUnderscoreQty = txtReplaceUnderscoreQty.Text.Length
        My.Settings.frmTrimSpecialCharsReplaceSpaceQty = txtReplaceSpaceQty.Text.Length

        My.Settings.frmTrimSpecialCharsReplaceDashesWith = Utilities.EncodeSpaceRun(txtReplaceDashWith.Text)
        My.Settings.frmTrimSpecialCharsReplaceUnderscoresWith = Utilities.EncodeSpaceRun(txtReplaceUnderscoreWith.Text)
        My.Settings.frmTrimSpecialCharsReplaceSpacesWith = Utilities.EncodeSpaceRun(txtReplaceSpaceWith.Text)

        ' Commits the values assigned above to the settings store.
        My.Settings.Save()
    End Sub
#End Region
End Class
