''' <summary>
''' A dialog that collects a dictionary term as a value to replace and a replacement value. The
''' caller sets TermMode, and for Edit also both values, before showing it. Load fills the text
''' boxes, and OK, the button or Enter, validates the input and stores the values for the caller to
''' read along with FormResult. After loading, the TextChanged handlers also copy each edit into the
''' matching field. Closing the window any other way leaves FormResult at its default of zero, which
''' is neither Valid nor Canceled.
''' </summary>
Public Class frmDictionaryEditTerm

#Region " Properties "

    'Result returned to caller form
    Private m_Result As TermResult
    Public ReadOnly Property FormResult() As TermResult
        Get
            FormResult = m_Result
        End Get
    End Property

    'Edit mode
    Private m_TermMode As TermModes
    Public Property TermMode() As TermModes
        Get
            TermMode = m_TermMode
        End Get
        Set(ByVal value As TermModes)
            m_TermMode = value
        End Set
    End Property

    'Value to replace
    Private m_ValueToReplace As String = String.Empty
    Public Property ValueToReplace() As String
        Get
            ValueToReplace = m_ValueToReplace
        End Get
        Set(ByVal value As String)
            m_ValueToReplace = value
        End Set
    End Property

    'Replacement value
    Private m_ReplacementValue As String = String.Empty
    Public Property ReplacementValue() As String
        Get
            ReplacementValue = m_ReplacementValue
        End Get
        Set(ByVal value As String)
            m_ReplacementValue = value
        End Set
    End Property

    Public Enum TermModes
        Add = 1
        Edit = 2
    End Enum

    Public Enum TermResult
        Valid = 1
        Canceled = 2
        ''' <summary>
        ''' OK is an alias of Valid, so both compare equal as 1.
        ''' </summary>
        OK = Valid
    End Enum

#End Region

#Region " Private Fields "

    ''' <summary>
    ''' Stays True until Load finishes, so the TextChanged events raised while Load fills the boxes
    ''' do not write back into the fields. Without it, Add mode would set m_ReplacementValue to
    ''' "&lt;Remove&gt;".
    ''' </summary>
    Private m_FormLoading As Boolean = True

#End Region

#Region " Form Methods "

    Private Sub frmDictionaryEditTerm_Load(sender As Object, e As EventArgs) Handles Me.Load
        If TermMode = TermModes.Add Then
            Me.Text = "Add Term"
            ' The "<Remove>" marker placed here is turned into an empty replacement when OK is
            ' pressed.
            Me.txtReplacementValue.Text = "<Remove>"
        End If

        If TermMode = TermModes.Edit Then
            Me.Text = "Edit Term"
            ' Empty values leave the text boxes as the designer set them.
            If m_ValueToReplace.Length > 0 Then
                Me.txtValueToReplace.Text = m_ValueToReplace
            End If
            If m_ReplacementValue.Length > 0 Then
                Me.txtReplacementValue.Text = m_ReplacementValue
            End If
        End If

        Me.ActiveControl = txtValueToReplace

        m_FormLoading = False
    End Sub

    Private Sub frmDictionaryEditTerm_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Chr(13) Then
            ' Enter goes through the same validation as the OK button, so an empty value to
            ' replace still keeps the form open.
            Call Me.btnOk_Click(New Object, New EventArgs)
            e.Handled = True
        End If
    End Sub

#End Region

#Region " Control Events "

    Private Sub btnPasteToValueToReplace_Click(sender As Object, e As EventArgs) Handles btnPasteToValueToReplace.Click
        Me.txtValueToReplace.Text = CType(Clipboard.GetData(DataFormats.Text), String)
    End Sub

    Private Sub btnPasteToReplacementValue_Click(sender As Object, e As EventArgs) Handles btnPasteToReplacementValue.Click
        Me.txtReplacementValue.Text = CType(Clipboard.GetData(DataFormats.Text), String)
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        ' Returning here leaves m_Result unchanged and the dialog open.
        If Me.txtValueToReplace.Text.Length = 0 Then
            MsgBox("Please enter a value to replace.")
            Exit Sub
        End If
        m_Result = TermResult.Valid
        m_ValueToReplace = Me.txtValueToReplace.Text

        ' Both the "<Remove>" marker and an empty box produce String.Empty, so the caller cannot
        ' tell them apart.
        If Me.txtReplacementValue.Text = "<Remove>" Then
            m_ReplacementValue = String.Empty
        Else
            If Me.txtReplacementValue.Text.Length = 0 Then
                m_ReplacementValue = String.Empty
            Else
                m_ReplacementValue = Me.txtReplacementValue.Text
            End If
        End If
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        m_Result = TermResult.Canceled
        Me.Close()
    End Sub

    Private Sub txtValueToReplace_TextChanged(sender As Object, e As EventArgs) Handles txtValueToReplace.TextChanged
        ' Skipped during Load; see m_FormLoading.
        If m_FormLoading = True Then Exit Sub
        m_ValueToReplace = Me.txtValueToReplace.Text
    End Sub

    Private Sub txtReplacementValue_TextChanged(sender As Object, e As EventArgs) Handles txtReplacementValue.TextChanged
        If m_FormLoading = True Then Exit Sub
        m_ReplacementValue = Me.txtReplacementValue.Text
    End Sub

#End Region

End Class
