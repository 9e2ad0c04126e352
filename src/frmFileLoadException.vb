''' <summary>
''' Shows a list of file load failures in a printable rich text box, one entry per failure with the
''' file name and the error message. On load the form restores its saved window geometry and fills
''' the box from ExceptionList, and on closing it writes the geometry back to settings. Toolbar
''' buttons print through a preview dialog that pages through the text using printIndex, choose a
''' font through a picker whose Apply button restyles the box while the picker is still open, and
''' save a report through shared application state. RefreshLyrics fills the box from Lyrics instead.
''' </summary>
Public Class frmFileLoadException

    Private _checkChanged As Boolean = True
    Private _hasClosed As Boolean = False
    Private _hasFontSet As Boolean = False
    Private _currentControlToFont As Control = Nothing
    ''' <summary>
    ''' Character offset where the next printed page starts; BeginPrint resets it and each PrintPage
    ''' call advances it.
    ''' </summary>
    Private printIndex As Integer
    Private _lyrics As String = String.Empty
    ''' <summary>
    ''' Starts as an empty list, so if the caller never assigns ExceptionList, Load shows an empty
    ''' box.
    ''' </summary>
    Private _exceptionList As List(Of FileLoadErrorLog.FileLoadExceptions) = New List(Of FileLoadErrorLog.FileLoadExceptions)

    Public Property Lyrics() As String
        Get
            Return _lyrics
        End Get
        Set(ByVal value As String)
            _lyrics = value
        End Set
    End Property


    Public Property ExceptionList As List(Of FileLoadErrorLog.FileLoadExceptions)
        Get
            Return _exceptionList
        End Get
        Set(ByVal value As List(Of FileLoadErrorLog.FileLoadExceptions))
            _exceptionList = value
        End Set
    End Property


    Private Sub frmLyrics_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        SetGeometry()
        Dim objException As FileLoadErrorLog.FileLoadExceptions
        ' Clearing first keeps a repeated load from appending to earlier text.
        Me.RichTextBoxPrintCtrl1.Clear()
        For Each objException In _exceptionList
            RichTextBoxPrintCtrl1.SelectionAlignment = HorizontalAlignment.Left
            Me.RichTextBoxPrintCtrl1.AppendText(objException.strFileName & vbLf)
            Me.RichTextBoxPrintCtrl1.AppendText(Resources.ResourceEn.l095_Msg & objException.strExceptionMessage & vbLf)
            ' The empty line separates entries, so two exceptions give six lines: name, message,
            ' blank, name, message, blank.
            Me.RichTextBoxPrintCtrl1.AppendText(String.Empty & vbLf)
        Next
        ' Moving the caret to the start scrolls the view back to the top after all the appending.
        Me.RichTextBoxPrintCtrl1.Select(0, 0)
        Me.ActiveControl = Me.RichTextBoxPrintCtrl1
        _checkChanged = False
    End Sub

    Private Sub frmLyrics_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        SaveGeometry()
    End Sub

#Region " Select Font "

    Public Function SelectFont(ByVal fntControlCurrFont As Font) As Font
        Me.FontPickerDialog.Font = fntControlCurrFont
        Me.FontPickerDialog.ShowApply = True
        ' The incoming font is kept so that Cancel returns it unchanged.
        Dim fntResultFont As Font = fntControlCurrFont
        _hasFontSet = True
        Dim dr As DialogResult = FontPickerDialog.ShowDialog
        _hasFontSet = False
        Dim fntSelected As Font
        ' OK returns the picked font, Cancel returns the original, and any other result returns
        ' Nothing, which the caller then assigns to the box.
        If dr = DialogResult.OK Then
            fntSelected = FontPickerDialog.Font
        ElseIf dr = DialogResult.Cancel Then
            fntSelected = fntResultFont
        Else
            fntSelected = Nothing
        End If
        Return fntSelected
    End Function

    Private Sub FontPickerDialog_Apply(ByVal sender As Object, ByVal e As System.EventArgs) Handles FontPickerDialog.Apply
        ' Depends on _currentControlToFont being set before the picker opens, which the font
        ' button handler does.
        _currentControlToFont.Font = CType(sender, FontDialog).Font
    End Sub

    Public Sub RefreshLyrics(Optional ByVal booIsLocalForm As Boolean = False)
        _hasClosed = True
        Me.RichTextBoxPrintCtrl1.Clear()
        Dim strSplitVariable As String = String.Empty
        strSplitVariable = _lyrics
        ' Splitting on a double line feed and appending each piece with a single one collapses
        ' blank lines, so "a", two line feeds, "b" becomes "a", line feed, "b", line feed.
        Dim strList() As String = Split(strSplitVariable, StrDup(2, vbLf))
        Dim strVulgar As String
        For Each strVulgar In strList
            RichTextBoxPrintCtrl1.SelectionAlignment = HorizontalAlignment.Left
            Me.RichTextBoxPrintCtrl1.AppendText(strVulgar & vbLf)
        Next
        Me.RichTextBoxPrintCtrl1.Select(0, 0)
        _hasClosed = False
    End Sub

#End Region

#Region " Print "
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        printIndex = 0
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' PrintPage returns the offset just past the last character that fit. With 5000 characters
        ' and 2000 fitting, it returns 2000, which is below 5000, so another page follows.
        printIndex = RichTextBoxPrintCtrl1.PrintPage(printIndex, RichTextBoxPrintCtrl1.TextLength, e)
        If printIndex < RichTextBoxPrintCtrl1.TextLength Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If
    End Sub

    Private Sub tsbtnLyricsPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbtnLyricsPrint.Click
        ' TopMost is dropped so the preview can appear above this form, and it is restored once
        ' the preview closes.
        Me.TopMost = False
        Me.PrintPreviewDialog1.TopLevel = True
        Me.PrintPreviewDialog1.ShowDialog()
        Me.TopMost = True
    End Sub

#End Region

#Region " Save Geometry / Set Geometry "

    Private Sub SetGeometry()

        ' An empty saved location, as on first use, centers the form instead.
        If (My.Settings.frmFileLoadExceptionLocation.IsEmpty) Then
            Me.CenterToScreen()
        Else
            Me.Location = My.Settings.frmFileLoadExceptionLocation
        End If
        Me.Size = My.Settings.frmFileLoadExceptionSize
        ' A saved minimized state opens as Normal, so the form never starts minimized.
        If My.Settings.frmFileLoadExceptionWindowState <> FormWindowState.Minimized Then
            Me.WindowState = My.Settings.frmFileLoadExceptionWindowState
        Else
            Me.WindowState = FormWindowState.Normal
        End If

    End Sub

    Private Sub SaveGeometry()

        ' Bounds are saved only in the Normal state, so maximized bounds never overwrite the
        ' restore size.
        If Me.WindowState = FormWindowState.Normal Then
            My.Settings.frmFileLoadExceptionLocation = Me.Location
            My.Settings.frmFileLoadExceptionSize = Me.Size
        End If

        My.Settings.frmFileLoadExceptionWindowState = Me.WindowState
        My.Settings.Save()


    End Sub

#End Region

#Region " Close "

    Private Sub tsbtnLyricsClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbtnLyricsClose.Click
        Me.Close()
    End Sub

#End Region

#Region " Font Selection "

    Private Sub tsbtnLyricsSelectFont_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbtnLyricsSelectFont.Click
        _currentControlToFont = RichTextBoxPrintCtrl1
        AppGlobals.FontSelected = Me.SelectFont(_currentControlToFont.Font)
        RichTextBoxPrintCtrl1.Font = AppGlobals.FontSelected
    End Sub

#End Region

#Region " Save Report "

    Private Sub tsbtnLyricsSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbtnLyricsSave.Click

        Dim resultDialog As DialogResult = Me.SaveFileDialog1.ShowDialog

        ' The report is written only on OK with a non-empty name, and the shared state produces it
        ' rather than the text box contents.
        If resultDialog = DialogResult.OK AndAlso Me.SaveFileDialog1.FileName.Length > 0 Then
            AppGlobals._sharedState.SaveReport(Me.SaveFileDialog1.FileName)
        End If

    End Sub

#End Region

End Class
