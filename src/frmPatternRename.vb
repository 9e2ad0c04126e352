''' <summary>
''' Lets the user build a file-name pattern from up to four tag choices and a separator, shows a
''' live preview of it, and hands the choices back through properties once the form closes. Each
''' combo or checkbox change rebuilds the preview through ShowPreview, which shares the
''' GetSeparatorText and GetFormatTagName helpers with the OK path. OK and Cancel set FormResult and
''' then close the form. Closing by any route runs SaveFormOptions, and the next Load restores those
''' choices through LoadFormOptions. The tag and separator fields are filled from the controls only
''' on the OK path, so callers should check FormResult first.
''' </summary>
Public Class frmPatternRename

    Private FirstLoad As Boolean = True
    ''' <summary>
    ''' Stays None when the window is closed without OK or Cancel, so a caller can tell a dismissed
    ''' form from an explicit cancel.
    ''' </summary>
    Private _FormResult As PatternRenameResult = PatternRenameResult.None
    Private _Tag1 As String = String.Empty
    Private _Tag2 As String = String.Empty
    Private _Tag3 As String = String.Empty
    Private _Tag4 As String = String.Empty
    Private _Separator As String = String.Empty

    Public ReadOnly Property FormResult() As PatternRenameResult
        Get
            Return _FormResult
        End Get
    End Property

    Public Property Tag1() As String
        Get
            Return _Tag1
        End Get
        Set(ByVal value As String)
            _Tag1 = value
        End Set
    End Property

    Public Property Tag2() As String
        Get
            Return _Tag2
        End Get
        Set(ByVal value As String)
            _Tag2 = value
        End Set
    End Property

    Public Property Tag3() As String
        Get
            Return _Tag3
        End Get
        Set(ByVal value As String)
            _Tag3 = value
        End Set
    End Property

    Public Property Tag4() As String
        Get
            Return _Tag4
        End Get
        Set(ByVal value As String)
            _Tag4 = value
        End Set
    End Property

    Public Property Separator() As String
        Get
            Return _Separator
        End Get
        Set(ByVal value As String)
            _Separator = value
        End Set
    End Property

    Private Sub frmPatternRename_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadFormOptions()
        ' Focus starts on OK, so the first Enter or Space press accepts the restored pattern.
        Me.ActiveControl = btnOk
    End Sub

    Private Sub frmPatternRename_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        FirstLoad = False
    End Sub

    ''' <summary>
    ''' Runs for OK, Cancel and the window's close box alike, so the last control state is saved
    ''' whether or not the pattern was accepted.
    ''' </summary>
    Private Sub frmPatternRename_FormClosing(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FormClosing
        SaveFormOptions()
    End Sub

    Private Sub frmPatternRename_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter (character 13) takes the same path as clicking OK, including the duplicate-tag
        ' prompt.
        If e.KeyChar = Chr(13) Then
            btnOk_Click(New Object, New EventArgs)
            e.Handled = True
        End If
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' A False result means some non-None tag is chosen more than once. Answering Yes leaves
        ' the form open with FormResult unchanged, and answering No falls through and accepts the
        ' pattern.
        If AreFileNameFormatTagsMatchingException(cboTag1.Text, cboTag2.Text, cboTag3.Text, cboTag4.Text) = False Then
            If MsgBox("There was no need to modify this file. The file name matches the current tags. Would you like to keep this file as it is?", MsgBoxStyle.YesNo, "File name already proper") = MsgBoxResult.Yes Then
                Exit Sub
            End If
        End If
        _FormResult = PatternRenameResult.OK
        _Tag1 = cboTag1.Text
        ' A "None" choice is not copied, so that field keeps whatever it held before: String.Empty
        ' unless a caller set the property.
        If cboTag2.Text <> "None" Then
            _Tag2 = cboTag2.Text
        End If
        If cboTag3.Text <> "None" Then
            _Tag3 = cboTag3.Text
        End If
        If cboTag4.Text <> "None" Then
            _Tag4 = cboTag4.Text
        End If
        ' Stores the literal separator text, not the combo label. For example, Dash with padding
        ' stores " - ".
        _Separator = GetSeparatorText(cboSeparator.Text, chkUsePadding.Checked)
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        _FormResult = PatternRenameResult.Cancel
        Me.Close()
    End Sub

    Private Sub cboTag1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTag1.SelectedIndexChanged
        ShowPreview()
    End Sub

    Private Sub cboTag2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTag2.SelectedIndexChanged
        ShowPreview()
    End Sub

    Private Sub cboTag3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTag3.SelectedIndexChanged
        ShowPreview()
    End Sub

    Private Sub cboTag4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTag4.SelectedIndexChanged
        ShowPreview()
    End Sub

    Private Sub cboSeparator_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSeparator.SelectedIndexChanged
        ' Comma switches padding off whenever it is picked, but the user can tick the box again
        ' afterwards.
        If cboSeparator.Text = "Comma" Then
            chkUsePadding.Checked = False
        End If
        ShowPreview()
    End Sub

    Private Sub chkUsePadding_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUsePadding.CheckedChanged
        ShowPreview()
    End Sub

#Region "Form Functions"

    ''' <summary>
    ''' The preview joins the chosen tags with the separator and appends ".mp3". For example, with
    ''' Tag1 "Track number", Tag2 "Artist name", the rest "None", and Dash with padding, it shows
    ''' "Track no. - Artist name.mp3".
    ''' </summary>
    Private Sub ShowPreview()
        lblFormatPreview.Text = String.Empty
        Dim previewString As String = String.Empty
        'Start building format display
        previewString = GetFormatTagName(cboTag1.Text)
        ' A separator is added only in front of a tag that is actually used, so "None" slots leave
        ' no stray separators.
        If cboTag2.Text <> "None" Then
            previewString &= GetSeparatorText(cboSeparator.Text, chkUsePadding.Checked) & GetFormatTagName(cboTag2.Text)
        End If
        If cboTag3.Text <> "None" Then
            previewString &= GetSeparatorText(cboSeparator.Text, chkUsePadding.Checked) & GetFormatTagName(cboTag3.Text)
        End If
        If cboTag4.Text <> "None" Then
            previewString &= GetSeparatorText(cboSeparator.Text, chkUsePadding.Checked) & GetFormatTagName(cboTag4.Text)
        End If
        lblFormatPreview.Text = previewString & ".mp3"
    End Sub

    ''' <summary>
    ''' Maps the separator combo label to the literal text that goes between tags. Any unknown label
    ''' gives an empty string, which makes the tags run together.
    ''' </summary>
    Private Function GetSeparatorText(ByVal sepText As String, ByVal UsePadding As Boolean) As String
        Select Case sepText
            Case "Space"
                ' Padded Space gives the same " - " as padded Dash.
                If UsePadding Then Return " - " Else Return " "
            Case "Dash"
                If UsePadding Then Return " - " Else Return "-"
            Case "Comma"
                If UsePadding Then Return ", " Else Return ","
            Case "Period"
                If UsePadding Then Return ". " Else Return "."
            Case Else
                Return String.Empty
        End Select
    End Function

    ''' <summary>
    ''' Only "Track number" is shortened for display. Every other label passes through unchanged.
    ''' </summary>
    Private Function GetFormatTagName(ByVal tagName As String) As String
        If tagName = "Track number" Then
            Return "Track no."
        Else
            Return tagName
        End If
    End Function

    ''' <summary>
    ''' "And" binds tighter than "Or", so each line reads as "the two tags are equal and the
    ''' matching tag is not None". Returns False as soon as any pair of real tags matches. For
    ''' example, "Artist name", "Title", "Artist name", "None" fails on Tag1 = Tag3. Several "None"
    ''' slots never count as a duplicate of each other.
    ''' </summary>
    Private Function AreFileNameFormatTagsMatchingException(ByVal sTag1 As String, ByVal sTag2 As String, ByVal dTag3 As String, ByVal dTag4 As String) As Boolean
        'Purpose:   This function needs to account for the "None" tag. Chech for valid duplicate only is one is not a "None" tag.
        If sTag1 = sTag2 And sTag2 <> "None" Or _
            sTag1 = dTag3 And dTag3 <> "None" Or _
            sTag1 = dTag4 And dTag4 <> "None" Then
            Return False
        ElseIf sTag2 = sTag1 And sTag1 <> "None" Or _
            sTag2 = dTag3 And dTag3 <> "None" Or _
            sTag2 = dTag4 And dTag4 <> "None" Then
            Return False
        ElseIf dTag3 = sTag1 And sTag1 <> "None" Or _
            dTag3 = sTag2 And sTag2 <> "None" Or _
            dTag3 = dTag4 And dTag4 <> "None" Then
            Return False
        ElseIf dTag4 = sTag1 And sTag1 <> "None" Or _
            dTag4 = sTag2 And sTag2 <> "None" Or _
            dTag4 = dTag3 And dTag3 <> "None" Then
            Return False
        Else
            ' Reached only when every non-None tag is distinct.
            Return True
        End If
    End Function
#End Region

#Region "Settings"

    Private Sub LoadFormOptions()
        ' An empty saved point means no position has been stored yet, so the form is centred
        ' instead.
        If My.Settings.frmPatternRenameLocation.IsEmpty Then
            Me.CenterToScreen()
        Else
            Me.Location = My.Settings.frmPatternRenameLocation
        End If
        ' An empty saved string falls back to a default: "Artist name" for Tag1, "None" for Tags 2
        ' to 4, and "Dash" for the separator.
        If My.Settings.frmPatternRenameOptionTag1.Length > 0 Then
            cboTag1.Text = My.Settings.frmPatternRenameOptionTag1
        Else
            cboTag1.Text = "Artist name"
        End If
        If My.Settings.frmPatternRenameOptionTag2.Length > 0 Then
            cboTag2.Text = My.Settings.frmPatternRenameOptionTag2
        Else
            cboTag2.Text = "None"
        End If
        If My.Settings.frmPatternRenameOptionTag3.Length > 0 Then
            cboTag3.Text = My.Settings.frmPatternRenameOptionTag3
        Else
            cboTag3.Text = "None"
        End If
        If My.Settings.frmPatternRenameOptionTag4.Length > 0 Then
            cboTag4.Text = My.Settings.frmPatternRenameOptionTag4
        Else
            cboTag4.Text = "None"
        End If
        If My.Settings.frmPatternRenameOptionSeparator.Length > 0 Then
            cboSeparator.Text = My.Settings.frmPatternRenameOptionSeparator
        Else
            cboSeparator.Text = "Dash"
        End If
        ' Padding is applied after the separator, so a saved padded Comma keeps its padding even
        ' though picking Comma would clear it.
        If My.Settings.frmPatternRenameOptionUsePadding Then
            chkUsePadding.Checked = True
        Else
            chkUsePadding.Checked = False
        End If
    End Sub

    Private Sub SaveFormOptions()
        My.Settings.frmPatternRenameLocation = Me.Location
        My.Settings.frmPatternRenameOptionTag1 = cboTag1.Text
        My.Settings.frmPatternRenameOptionTag2 = cboTag2.Text
        My.Settings.frmPatternRenameOptionTag3 = cboTag3.Text
        My.Settings.frmPatternRenameOptionTag4 = cboTag4.Text
        My.Settings.frmPatternRenameOptionSeparator = cboSeparator.Text
        My.Settings.frmPatternRenameOptionUsePadding = chkUsePadding.Checked
        ' Without Save the assigned values would live only for the current session.
        My.Settings.Save()
    End Sub

#End Region

End Class
