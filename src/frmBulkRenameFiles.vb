' A dialog that collects options for renaming a group of selected files at once: a base name,
' whether the digit mask is appended or prefixed, the mask text, a separator and a number step.
' The caller sets OrgFilename, FilePath and SelectedItemsCount before showing it. Load restores
' stored settings and proposes the original name without its last extension. OK checks the name
' and copies the control values into fields that the read-only properties expose, and FormResult
' tells the caller which button closed the form. Every close saves the layout and mask options to
' user settings.
Option Explicit On
Option Strict On
Option Infer Off
Public Class frmBulkRenameFiles

    Public Enum BulkRenameResult
        Noop
        btOk
        btCancel
        ''' <summary>
        ''' ReNameResults has the same underlying value as btOk, so the two compare equal.
        ''' </summary>
        ReNameResults = btOk
    End Enum

    ''' <summary>
    ''' Stays True until Load finishes, so text changes made during setup do not rebuild the digit
    ''' mask restored from settings.
    ''' </summary>
    Private _blFirstShow As Boolean = True

    ''' <summary>
    ''' Stays Noop when the form is closed without OK or Cancel.
    ''' </summary>
    Private _Result As BulkRenameResult


    Private _OrgFilename As String = String.Empty
    Private _FilePath As String = String.Empty
    Private _NewFilename As String = String.Empty

    Private _SelectedItemsCount As Integer = 0


    Private _AppendMode As Boolean = False
    Private _DigitMask As String = String.Empty
    Private _Separator As String = String.Empty
    Private _NumberStep As Integer = 0


    Public ReadOnly Property FormResult As BulkRenameResult
        Get
            Return Me._Result
        End Get
    End Property

    Public Property OrgFilename() As String
        Get
            Return Me._OrgFilename
        End Get
        Set(ByVal value As String)
            Me._OrgFilename = value
        End Set
    End Property

    Public Property FilePath() As String
        Get
            Return Me._FilePath
        End Get
        Set(ByVal value As String)
            Me._FilePath = value
        End Set
    End Property

    Public ReadOnly Property NewFileName() As String
        Get
            Return Me._NewFilename
        End Get
    End Property

    Public Property SelectedItemsCount() As Integer
        Get
            Return _SelectedItemsCount
        End Get
        Set(ByVal value As Integer)
            Me._SelectedItemsCount = value
        End Set
    End Property

    Public ReadOnly Property AppendMode() As Boolean
        Get
            Return Me._AppendMode
        End Get
    End Property

    Public Property DigitMask() As String
        Get
            Return Me._DigitMask
        End Get
        Set(ByVal value As String)
            Me._DigitMask = value
        End Set
    End Property

    Public ReadOnly Property MaskSeparator() As String
        Get
            Return Me._Separator
        End Get
    End Property

    Public ReadOnly Property NumberStep() As Integer
        Get
            Return Me._NumberStep
        End Get
    End Property


    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmBulkRenameFiles_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.LoadSettings()

        Me.txtNewFilename.Text = Me._NewFilename
        Dim strName As String = String.Empty

        'strip off the extension
        For i As Integer = Len(Me._OrgFilename) To 1 Step -1
            ' Scans backwards for the last dot. For example, "report.v2.txt" has its last dot at
            ' position 10, which leaves "report.v2".
            If Mid(Me._OrgFilename, i, 1) = Constants.cDot Then
                strName = Strings.Left(Me._OrgFilename, i - 1)
                Exit For
            End If
        Next

        'anything left
        If Len(strName) > 0 Then
            Me.txtNewFilename.Text = strName
        Else
            ' Used when there is no dot, or when the only dot is the first character: ".cfg" gives
            ' Left(…, 0), which is empty.
            Me.txtNewFilename.Text = Me._OrgFilename
        End If

        ' Adds the selected item count to the existing caption.
        Me.Text = Me.Text + Constants.cSpace + Constants.cLeftParenth + Me._SelectedItemsCount.ToString + ")"

        Me.ActiveControl = Me.btnOk
        Me.ActiveControl = Me.txtNewFilename

        ' From here on, edits to txtNumberStep regenerate the digit mask.
        Me._blFirstShow = False
        Me.ActiveControl = Me.txtNewFilename

    End Sub

    Private Sub frmBulkRenameFiles_FormClosing(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FormClosing
        ' Runs on OK, on Cancel and on any other close, so settings are saved whichever way the
        ' dialog ends.
        Me.SaveSettings()
    End Sub

    Private Sub frmBulkRenameFiles_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Return behaves like clicking OK, including the empty-name check.
        If e.KeyChar = Microsoft.VisualBasic.Chr(Keys.Return) Then
            Me.btnOk_Click(New Object(), New System.EventArgs())
            e.Handled = True
        End If
    End Sub


    Private Sub txtDigitMask_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumberStep.TextChanged
        If Me._blFirstShow Then Exit Sub
        ' Makes the mask one wildcard per digit of the highest number (count × step). For example,
        ' 12 items with step 10 gives 120, so three wildcards. Str adds a leading space for
        ' positive numbers, and Trim removes it. Non-numeric step text gives Val 0, so one
        ' wildcard.
        Me.txtDigitMask.Text = Utilities.RepeatChar(Constants.cWildCard, Len(Trim(Str(Me._SelectedItemsCount * Val(Me.txtNumberStep.Text)))))
    End Sub

    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click

        If Trim(Me.txtNewFilename.Text).Length = 0 Then
            ' The dialog stays open and _Result is left unchanged.
            MsgBox("The name cannot be empty.")
            Exit Sub
        End If


        Me._NewFilename = Trim(Me.txtNewFilename.Text)
        Me._AppendMode = Me.radAppendMask.Checked
        Me._DigitMask = Me.txtDigitMask.Text
        Me._Separator = Me.txtSeparator.Text
        ' Val reads the leading numeric part of the text, and CInt rounds half to even, so "2.5"
        ' becomes 2 and "abc" becomes 0.
        Me._NumberStep = CInt(Val(Me.txtNumberStep.Text))

        Me._Result = BulkRenameResult.btOk
        Me.Close()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me._Result = BulkRenameResult.btCancel
        Me.Close()
    End Sub

    Private Sub btnUseParentFolderName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUseParentFolderName.Click
        Me.txtNewFilename.Text = Utilities.GetLastPathSegment(Me._FilePath)
    End Sub

    Private Sub btnPaste_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPaste.Click
        Me.txtNewFilename.Text = CType(Clipboard.GetData(Constants.cCF_Text), String)
    End Sub

    Private Sub LoadSettings()

        ' An empty Point means no location has been stored yet.
        If My.Settings.frmBulkRenameFilesLocation.IsEmpty Then
            Me.CenterToScreen()
        Else
            Me.Location = My.Settings.frmBulkRenameFilesLocation
        End If

        If My.Settings.frmBulkRenameFilesAppendMode Then
            Me.radAppendMask.Checked = True
        Else
            Me.radPrefixMask.Checked = True
        End If

        Me.txtDigitMask.Text = My.Settings.frmBulkRenameFilesDigitMask
        ' The separator is stored in encoded form; DecodeSpaceRun here and EncodeSpaceRun in
        ' SaveSettings must stay paired.
        Me.txtSeparator.Text = Utilities.DecodeSpaceRun(My.Settings.frmBulkRenameFilesSepChar)

        Me.ToolTip1.Active = My.Settings.OptionsShowToolTips

    End Sub

    Private Sub SaveSettings()

        ' The number step is not persisted, unlike the other options.
        My.Settings.frmBulkRenameFilesLocation = Me.Location
        My.Settings.frmBulkRenameFilesAppendMode = Me.radAppendMask.Checked()
        My.Settings.frmBulkRenameFilesDigitMask = Me.txtDigitMask.Text
        My.Settings.frmBulkRenameFilesSepChar = Utilities.EncodeSpaceRun(Me.txtSeparator.Text)
        My.Settings.Save()

    End Sub

End Class
