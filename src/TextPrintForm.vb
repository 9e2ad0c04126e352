' Displays a block of plain text in a rich text box, lets the user choose its font and prints it
' through a preview dialog. Callers store the text with SetDocumentText and then call RenderText
' to fill the box. A font given with SetPreviewFont before the form loads is applied on Load.
' Printing is paged: BeginPrint resets StartingPoint, and each PrintPage call resumes from the
' index the previous page returned.
Imports System.Windows.Forms
Imports System.Drawing.Font
Imports System.Drawing.Printing
Imports System.Drawing

Friend NotInheritable Class TextPrintForm
    Dim IsFirstShow As Boolean = True
    Dim FrmInPrn As Boolean = False
    Dim DoingDialog As Boolean = False
    Dim StartingPoint As Integer
    Dim mSaveTo As String = String.Empty
    Dim CurrentFont As Font
    'the control currently selected
    Private ctrl_sel As Control = Nothing
#Region "Form Events"
    Private Sub TextPrintForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RichTextBoxPrintCtrl1.Font = CurrentFont
        Me.ActiveControl = RichTextBoxPrintCtrl1
        IsFirstShow = False
    End Sub

    ''' <summary>
    ''' StartingPoint must be reset here, or a second print run or preview refresh would resume
    ''' where the last one ended and print nothing.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, _
    ByVal e As PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Start at the beginning of the text.
        StartingPoint = 0
    End Sub

    ''' <summary>
    ''' With 5000 characters, if the first page fits 3000 the call returns 3000, which is less than
    ''' 5000, so another page is requested and starts at index 3000.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Print as much text as can fit on a page. The return value is the index of the first character not printed.
        StartingPoint = RichTextBoxPrintCtrl1.PrintPage(StartingPoint, RichTextBoxPrintCtrl1.TextLength, e)

        ' Check for more pages.
        If StartingPoint < RichTextBoxPrintCtrl1.TextLength Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If
    End Sub

    Private Sub tsbtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnClose.Click
        Me.Close()
    End Sub


    Private Sub tsbtnSelectFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnSelectFont.Click
        ' Prepare.
        ctrl_sel = RichTextBoxPrintCtrl1

        ' Set the font.
        CurrentFont = ChooseFont(ctrl_sel.Font)
        ' After Cancel this restores the starting font, undoing any font that Apply previewed.
        RichTextBoxPrintCtrl1.Font = CurrentFont
    End Sub
    Private Sub tsbtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnPrint.Click
        ' TopMost is dropped so the modal preview can appear above this form, then restored once
        ' the preview closes.
        Me.TopMost = False
        Me.PrintPreviewDialog1.TopLevel = True
        Me.PrintPreviewDialog1.ShowDialog()
        Me.TopMost = True
    End Sub
#End Region
#Region "Public Methods"
    Public Function ChooseFont(ByVal fnt As Font) As Font
        FontPickerDialog.Font = fnt
        FontPickerDialog.ShowApply = True
        ' The incoming font is kept so Cancel can hand it back unchanged.
        Dim now_fnt As Font = fnt
        DoingDialog = True
        ' Show the dialog.
        Dim result As DialogResult = FontPickerDialog.ShowDialog()
        DoingDialog = False

        ' See what they decided.
        If result = Windows.Forms.DialogResult.OK Then ' They clicked OK.
            Return FontPickerDialog.Font
        ElseIf result = Windows.Forms.DialogResult.Cancel Then ' They clicked Cancel.
            Return now_fnt
        Else
            Return Nothing
        End If
    End Function
    ' Changes in the font selection.
    Private Sub FontPickerDialog_Apply(ByVal sender As Object, ByVal e As EventArgs) Handles FontPickerDialog.Apply
        ' This relies on ctrl_sel having been set by the caller before ChooseFont runs.
        ctrl_sel.Font = CType(sender, FontDialog).Font
    End Sub
    Public Sub RenderText(ByVal PrintFont As Boolean)
        FrmInPrn = True
        Me.RichTextBoxPrintCtrl1.Clear()
        Dim Colum As String = String.Empty
        ' Each line is appended with a trailing newline, so "a" + newline + "b" becomes "a" +
        ' newline + "b" + newline.
        For Each Colum In Split(mSaveTo, vbNewLine)
            Me.RichTextBoxPrintCtrl1.SelectionAlignment = HorizontalAlignment.Left
            Me.RichTextBoxPrintCtrl1.AppendText(Colum & vbNewLine)
        Next
        ' Moves the caret to the start of the box with no selection.
        Me.RichTextBoxPrintCtrl1.Select(0, 0)
        FrmInPrn = False
    End Sub
#End Region
#Region "Properties"
    Public Function GetDocumentText() As String
        GetDocumentText = mSaveTo
    End Function
    ' Set method
    Public Sub SetDocumentText(ByVal strSaveTo As String)
        mSaveTo = strSaveTo
    End Sub
    Public Function GetPreviewFont() As Font
        GetPreviewFont = CurrentFont
    End Function
    ' Set method
    Public Sub SetPreviewFont(ByVal fnt As Font)
        CurrentFont = fnt
    End Sub
#End Region
End Class
