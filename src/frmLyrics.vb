''' <summary>
''' Shows a song's lyrics with its artist and title, and lets the user edit, look up, restyle, copy,
''' paste, print and save them. The caller sets the text properties, and Shown calls RefreshLyrics
''' to fill the rich text box from strLyrics_. TextChanged compares edits against that text and sets
''' booHasChanges, unless one of the three busy or loading flags is raised. Saving passes the form
''' to the main form and makes the current text the new baseline. Closing asks before discarding
''' pending changes, then stores the window's location and size.
''' </summary>
Public Class frmLyrics

    ''' <summary>
    ''' Stays True until Load finishes, so TextChanged events raised while the form initializes are
    ''' not counted as edits.
    ''' </summary>
    Dim booIsLoading As Boolean = True
    ''' <summary>
    ''' Raised only while the modal font dialog is open.
    ''' </summary>
    Dim booIsBusy As Boolean = False
    ''' <summary>
    ''' Raised while RefreshLyrics rebuilds the text box, so programmatic refills are not treated as
    ''' user edits.
    ''' </summary>
    Dim booFormIsBusy As Boolean = False
    ''' <summary>
    ''' Target of the font dialog's Apply button; it must be assigned before SelectFont opens the
    ''' dialog, because the Apply handler writes to it directly.
    ''' </summary>
    Dim ctrlToResetFont As Control = Nothing
    ''' <summary>
    ''' Character offset where the next printed page starts.
    ''' </summary>
    Private selectCharFrom As Integer
    Private stringToPrint As String
    Private strTitle_ As String = String.Empty
    Private strArtist_ As String = String.Empty
    ''' <summary>
    ''' Last loaded, looked-up or saved lyrics; TextChanged compares the box text against this
    ''' value.
    ''' </summary>
    Private strLyrics_ As String = String.Empty
    Private strComposer_ As String = String.Empty
    Private booHasChanges As Boolean = False

    Public Sub New()
        InitializeComponent()
        ' The Save button is wired here rather than through a Handles clause.
        AddHandler tsbtnLyricsSave.Click, AddressOf tsbtnLyricsSave_Click
    End Sub

    Public Property Artist() As String
        Get
            Return strArtist_
        End Get
        Set(ByVal value As String)
            strArtist_ = value
        End Set
    End Property

    Public Property Composer() As String
        Get
            Return strComposer_
        End Get
        Set(ByVal value As String)
            strComposer_ = value
        End Set
    End Property

    Public Property SongTitle() As String
        Get
            Return strTitle_
        End Get
        Set(ByVal value As String)
            strTitle_ = value
        End Set
    End Property

    Public Property Lyrics() As String
        Get
            Return strLyrics_
        End Get
        Set(ByVal value As String)
            strLyrics_ = value
        End Set
    End Property

    Public Property HasChanges() As Boolean
        Get
            Return booHasChanges
        End Get
        Set(ByVal value As Boolean)
            booHasChanges = value
        End Set
    End Property

    Public Function GetLyricsTextBox() As RichTextBox
        Return RichTextBoxPrintCtrl1
    End Function

    Public Function GetTextControl() As RichTextBox
        Return RichTextBoxPrintCtrl1
    End Function

    Public Property ShowToolTips() As Boolean
        Get
            Return ToolTip1.Active
        End Get
        Set(ByVal value As Boolean)
            ToolTip1.Active = value
        End Set
    End Property

    Private Sub frmLyrics_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call SetLyricsFormSettings()
        Me.ActiveControl = RichTextBoxPrintCtrl1
        ' Cleared last, so text set during settings restore and focus changes is ignored by
        ' TextChanged.
        booIsLoading = False
    End Sub

    Private Sub frmLyrics_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If booHasChanges Then
            ' Answering No cancels the close and refocuses the lyrics; any other answer drops the
            ' changes, and settings are saved only when the close goes ahead.
            If MsgBox(My.Resources.MessageBoxInformation2272 & vbCrLf & My.Resources.MessageBoxInformation2273, MsgBoxStyle.YesNo, My.Resources.MessageBoxInformation2274) = MsgBoxResult.No Then
                e.Cancel = True
                Me.ActiveControl = RichTextBoxPrintCtrl1
                Exit Sub
            Else
                booHasChanges = False
            End If
        End If
        Call SaveLyricsFormSettings()
    End Sub

    Private Sub frmLyrics_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Runs after the form is visible, so properties assigned between construction and Show are
        ' the ones displayed.
        RefreshLyrics()
    End Sub

#Region "Textbox Global Context Menus"

    ''' <summary>
    ''' Returns the chosen font on OK, the incoming font on Cancel, and Nothing for any other dialog
    ''' result.
    ''' </summary>
    Public Function SelectFont(ByVal fntControlCurrFont As Font) As Font
        FontPickerDialog.Font = fntControlCurrFont
        FontPickerDialog.ShowApply = True
        Dim fontReturn As Font = fntControlCurrFont
        booIsBusy = True
        Dim fontDialogResult As DialogResult = FontPickerDialog.ShowDialog
        booIsBusy = False
        If fontDialogResult = Windows.Forms.DialogResult.OK Then
            Return FontPickerDialog.Font
        ElseIf fontDialogResult = Windows.Forms.DialogResult.Cancel Then
            Return fontReturn
        End If
        Return Nothing
    End Function

    Private Sub FontPickerDialog_Apply(ByVal sender As Object, ByVal e As System.EventArgs) Handles FontPickerDialog.Apply
        ' Previews the font on the target control while the dialog is still open.
        ctrlToResetFont.Font = DirectCast(sender, System.Windows.Forms.FontDialog).Font
    End Sub

    Private Sub RichTextBoxPrintCtrl1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RichTextBoxPrintCtrl1.TextChanged
        If booIsLoading Or booFormIsBusy Or booIsBusy Then Exit Sub
        ' The flag is only ever set here, never cleared, so editing the text back to the original
        ' still leaves it True.
        If booHasChanges = False AndAlso RichTextBoxPrintCtrl1.Text <> strLyrics_ Then
            booHasChanges = True
        End If
    End Sub

#End Region 'Textbox Global Context Menus

    ''' <summary>
    ''' Rebuilds the box from strLyrics_, turning every "?" into an apostrophe and splitting on LF.
    ''' For example, "a" LF "b" becomes two centered lines, each ending in CRLF.
    ''' </summary>
    Sub RefreshLyrics(Optional ByVal booIsLocalForm As Boolean = False)
        booFormIsBusy = True
        RichTextBoxPrintCtrl1.Clear()
        txtArtist.Text = strArtist_
        txtTitle.Text = strTitle_

        Dim _strLyrics As String = String.Empty
        _strLyrics = strLyrics_.Replace("?"c, "'"c)
        Dim strLyricsLines() As String = Split(_strLyrics, vbLf)
        For Each chapterline As String In strLyricsLines
            ' Alignment is set before each append so every appended line is centered.
            RichTextBoxPrintCtrl1.SelectionAlignment = HorizontalAlignment.Center
            RichTextBoxPrintCtrl1.AppendText(chapterline & vbCrLf)
        Next
        ' Puts the caret at the start instead of after the last appended line.
        RichTextBoxPrintCtrl1.Select(0, 0)

        booFormIsBusy = False
    End Sub

#Region "PrintDocument1"

    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Resets the offset for each print job, so a preview followed by a real print both start
        ' from the first character.
        selectCharFrom = 0
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' PrintPage returns the offset just past the last character that fit. With 1000 characters
        ' and 600 fitting on page one, it returns 600 and another page follows; the next call
        ' returns 1000 and printing stops.
        selectCharFrom = RichTextBoxPrintCtrl1.PrintPage(selectCharFrom, RichTextBoxPrintCtrl1.TextLength, e)
        If selectCharFrom < RichTextBoxPrintCtrl1.TextLength Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If
    End Sub

#End Region 'PrintDocument1

#Region "ToolStrip Buttons Event Handlers"

    Private Sub ClosePlaylistLyricsForm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnLyricsClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes the edited lyrics into the focused row's file through the main form, then takes the
    ''' saved text as the unchanged state.
    ''' </summary>
    Private Sub tsbtnLyricsSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The main form reads this form's values first; only then is the current text taken as the
        ' unchanged baseline.
        AppGlobals.MainForm.UpdateUIFromLyricsForm(Me)
        strLyrics_ = RichTextBoxPrintCtrl1.Text
        booHasChanges = False
    End Sub

    Private Sub tsbtnLyricsPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnLyricsPrint.Click
        ' TopMost is dropped so the preview can appear above this form, then restored once the
        ' modal preview closes.
        Me.TopMost = False
        PrintPreviewDialog1.TopLevel = True
        PrintPreviewDialog1.ShowDialog()
        Me.TopMost = True
    End Sub

    Private Sub tsbtnLyricsSelectFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnLyricsSelectFont.Click
        ctrlToResetFont = Me.RichTextBoxPrintCtrl1
        ' The font is stored on the main form first and then applied here, so both hold the same
        ' font.
        AppGlobals.MainForm.LyricsFont = SelectFont(ctrlToResetFont.Font)
        Me.RichTextBoxPrintCtrl1.Font = AppGlobals.MainForm.LyricsFont
    End Sub

#End Region 'ToolStrip Buttons Event Handlers

#Region "PlaceHolder Textboxes"

    Private Sub TextBoxLyricsSearch_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtArtist.KeyPress
        Select Case e.KeyChar
            ' Pressing Enter in the artist box starts the same lookup as the button.
            Case Chr(13)
                Call btnLookupLyrics_Click(New System.Object(), New System.EventArgs())
        End Select
    End Sub

    Private Sub TxtTitle_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTitle.KeyPress
        Select Case e.KeyChar
            ' Pressing Enter in the title box starts the same lookup as the button.
            Case Chr(13)
                Call btnLookupLyrics_Click(New System.Object(), New System.EventArgs())
        End Select
    End Sub

#End Region 'PlaceHolder Textboxes

#Region "RichTextBox Context Menus"

    Private Sub ctxMnuItmCopyLyrics_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxMnuItmCopyLyrics.Click
        Dim strLyricsCopyString As String = String.Empty
        ' Rejoins the lines with LF; Trim then strips leading and trailing whitespace, including
        ' the final LF.
        For Each chapterline As String In RichTextBoxPrintCtrl1.Lines
            strLyricsCopyString &= chapterline & vbLf
        Next
        Clipboard.SetDataObject(Trim(strLyricsCopyString))
    End Sub

    Private Sub ctxMnuItmPasteLyrics_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxMnuItmPasteLyrics.Click
        Dim mystring As String = Clipboard.GetData("System.String")
        ' Replaces the whole text rather than inserting at the caret; TextChanged then marks a
        ' change if the text differs from the baseline.
        RichTextBoxPrintCtrl1.Text = mystring
    End Sub

#End Region 'RichTextBox Context Menus

    Private Sub btnLookupLyrics_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLookupLyrics.Click
        tsslStatus.Text = My.Resources.StatusBarInformation2275
        ' Lets the status text repaint before the lookup blocks the UI thread.
        Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        Dim myGetLyrics As New GenreLookup(txtArtist.Text, txtTitle.Text)
        Try
            myGetLyrics.LookupGenre()
            Me.Lyrics = myGetLyrics.Genre()
        Catch ex As Exception
            ' On failure the status shows the exception message, Lyrics is emptied and the method
            ' returns; the text box keeps its current contents.
            tsslStatus.Text = My.Resources.MessageBoxInformation2276 & ex.Message
            Me.Cursor = Cursors.Arrow
            Me.Lyrics = String.Empty
            Application.DoEvents()
            Exit Sub
        End Try
        ' A non-empty result copies artist and title from the boxes, redraws the lyrics and marks
        ' changes, so closing will prompt. An empty result shows a different status message.
        If Me.Lyrics.Length > 0 Then
            Me.SongTitle = txtTitle.Text
            Me.Artist = txtArtist.Text
            Call RefreshLyrics(True)
            tsslStatus.Text = My.Resources.StatusBarInformation2277
            booHasChanges = True
        Else
            tsslStatus.Text = My.Resources.TreeNodes2204
        End If
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub SetLyricsFormSettings()
        'Restore last-saved lyrics form size and location, or set form top and left to default if this is the first time using this app.
        If SettingsHolder.Settings().frmLyricsLocation.IsEmpty Then
            Me.Left = 25
            Me.Top = 50
        Else
            Me.Location = SettingsHolder.Settings().frmLyricsLocation
        End If
        Me.Size = SettingsHolder.Settings().frmLyricsSize

        Me.ToolTip1.Active = SettingsHolder.Settings().OptionsShowToolTips
    End Sub

    Private Sub SaveLyricsFormSettings()
        'Only save the form's top and left if it isn't maximized or minimized.
        If Me.WindowState = FormWindowState.Normal Then
            SettingsHolder.Settings().frmLyricsLocation = Me.Location
            SettingsHolder.Settings().frmLyricsSize = Me.Size
        End If
        'Save our settings.
        SettingsHolder.Settings().Save()
    End Sub

End Class
