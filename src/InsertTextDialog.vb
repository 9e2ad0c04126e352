' Lets the user enter a text value to insert, with its title and radio buttons set by the
' InsertMode given to the constructor. On load it restores its screen position, the tooltip switch
' and the separator checkbox from SettingsHolder, then applies mode-specific text and the saved
' radio choice. OK (or Enter) keeps the typed text and checkbox state and sets the result to
' INSERT, while Cancel sets CANCEL. Every close writes the location and checkbox back to settings
' and saves them. Callers read the outcome through the getters after the form closes, and must
' call SetSavedRadioChoice before showing it for the value to reach RadioButton1.
Partial Public NotInheritable Class InsertTextDialog
    ''' <summary>
    ''' Stays True until the Load handler finishes, so the CheckedChanged handler ignores the check
    ''' state that Load sets from savedRadioChoice.
    ''' </summary>
    Private loading As Boolean = True
    Private mode As InsertMode
    Private closeResult As CloseAction
    Private savedRadioChoice As Boolean = False
    Private insertedValue As String = String.Empty
    Private useSeparatorValue As Boolean = False

    ''' <summary>
    ''' Constructor for this class
    ''' </summary>
    ''' <param name="ocd">InsertMode value telling the dialog where it was called from</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal ocd As InsertMode)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mode = ocd

    End Sub

    Public Function GetMode() As InsertMode
        Return mode
    End Function

    Public Function GetResult() As CloseAction
        Return closeResult
    End Function

    Public Function GetSavedRadioChoice() As Boolean
        Return savedRadioChoice
    End Function

    ''' <summary>
    ''' Only takes effect on screen if called before Load, because Load is the only place that
    ''' copies it into RadioButton1.
    ''' </summary>
    Public Sub SetSavedRadioChoice(ByVal value As Boolean)
        savedRadioChoice = value
    End Sub

    Public Function GetInsertedValue() As String
        Return insertedValue
    End Function

    Public Function GetUseSeparator() As Boolean
        Return useSeparatorValue
    End Function

    Private Sub InsertTextDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitialiseGUI()
        'Set text depending on where called from
        If mode = InsertMode.POSTSEP Then
            Me.Text = "Insert text at point in string that data from sdata seperator is used to insert"
            RadioButton1.Visible = True
            RadioButton2.Visible = True
            ' Setting Checked here fires CheckedChanged, but loading is still True, so the saved
            ' value is not overwritten.
            RadioButton1.Checked = savedRadioChoice
        ElseIf mode = InsertMode.REGEXP Then
            Me.Text = "Insert text at point in string that $ represents in regular expression mode"
            RadioButton1.Visible = False
            RadioButton2.Visible = False
        End If

        Me.ActiveControl = btnOk
        ' The text box is assigned last, so it is the control that ends up with focus.
        Me.ActiveControl = txtValueToInsert
        loading = False
    End Sub

    Private Sub InsertTextDialog_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        StoreGUILocation()
    End Sub


    ''' <summary>
    ''' Display clipboard content in text box
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnInsertValuePaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInsertValuePaste.Click
        ' Replaces the whole text box content instead of inserting at the caret.
        txtValueToInsert.Text = CStr(Clipboard.GetData("Text"))
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' On empty text the method returns after the message without closing, and closeResult and
        ' useSeparatorValue keep their earlier values.
        If (txtValueToInsert.Text.Length > 0) Then
            insertedValue = txtValueToInsert.Text

        Else
            MsgBox("No text to be inserted entered. Enter text to be inserted or click cancel to close", MsgBoxStyle.OkOnly)
            Return
        End If
        closeResult = CloseAction.INSERT
        useSeparatorValue = chkUseSeparator.Checked

        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        closeResult = CloseAction.CANCEL
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter is routed to the OK logic, so it gets the same empty-text check. Handled stops the key
    ''' from being processed further.
    ''' </summary>
    Private Sub InsertTextDialog_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If (e.KeyChar = ChrW(Keys.Return)) Then
            btnOk_Click(New Object(), New EventArgs())
            e.Handled = True
        End If
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If loading Then Return
        ' The flag follows RadioButton1 alone, so any other way of clearing it reads as False.
        If (RadioButton1.Checked) Then
            savedRadioChoice = True
        Else
            savedRadioChoice = False
        End If
    End Sub

    ''' <summary>
    ''' Restore form screen location from configuration file
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub InitialiseGUI()
        ' A saved location of 0,0 counts as empty and is treated as never stored, so the form is
        ' centered instead.
        If (SettingsHolder.Settings().frmInsertTitleTextLocation.IsEmpty) Then
            Me.CenterToScreen()
        Else
            Me.Location = SettingsHolder.Settings().frmInsertTitleTextLocation
        End If

        ToolTip1.Active = SettingsHolder.Settings().OptionsShowToolTips
        chkUseSeparator.Checked = SettingsHolder.Settings().frmInsertTextUseSeperator
    End Sub

    ''' <summary>
    ''' Store the forms screen location 
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub StoreGUILocation()
        ' Runs on every close, including Cancel, so the checkbox state is persisted even when
        ' nothing is inserted.
        SettingsHolder.Settings().frmInsertTitleTextLocation = Me.Location
        SettingsHolder.Settings().frmInsertTextUseSeperator = chkUseSeparator.Checked
        SettingsHolder.Settings().Save()
    End Sub
End Class
