''' <summary>
''' Dialog for editing a comment string: the caller sets Comments, the load handler shows it in a
''' text box, and FormResult reports whether OK or Cancel closed the window. Each edit is copied
''' back to the backing field as it is typed. The window's position is restored from application
''' settings on load and saved again whenever the form closes.
''' </summary>
Public Class frmEditTagComments
   Private penOOK As EditResult
   Private pvsCommentsToEdit As String = String.Empty
   Public ReadOnly Property FormResult() As EditResult
      Get
         Return Me.penOOK
      End Get
   End Property
   Public Sub New()
      ' This method is required by the Windows Form Designer.
      InitializeComponent()
      ' Add any initialization after the InitializeComponent() call.
   End Sub
   Public Property Comments() As String
      Get
         Return Me.pvsCommentsToEdit
      End Get
      Set(ByVal Value As String)
         Me.pvsCommentsToEdit = Value
      End Set
   End Property
   Private Sub frmComments_Load(ByVal pobjSender As Object, ByVal pe As EventArgs) Handles MyBase.Load
      Me.Position()
      Me.txtComments.Text = Me.pvsCommentsToEdit
      Me.ActiveControl = Me.txtComments
   End Sub
   Private Sub frmComments_Closing(ByVal pobjSender As Object, ByVal pe As EventArgs) Handles MyBase.FormClosing
      Me.Save()
   End Sub
   Private Sub frmComments_KeyPress(ByVal pobjSender As Object, ByVal pe As KeyPressEventArgs) Handles MyBase.KeyPress
      ' Enter triggers the same handler as the OK button, and marking the key handled stops any
      ' further processing of it.
      If pe.KeyChar = Chr(Keys.Enter) Then
         btnOk_Click(New Object, New EventArgs)
         pe.Handled = True
      End If
   End Sub
   Private Sub btnOk_Click(ByVal pobjSender As Object, ByVal pe As EventArgs) Handles btnOk.Click
      Me.penOOK = EditResult.Ok
      Me.pvsCommentsToEdit = Me.txtComments.Text
      Me.Close()
   End Sub
   Private Sub btnCancel_Click(ByVal pobjSender As Object, ByVal pe As EventArgs) Handles btnCancel.Click
      Me.penOOK = EditResult.Cancel
      Me.Close()
   End Sub
   Private Sub txtComments_TextChanged(ByVal pobjSender As Object, ByVal pe As EventArgs) Handles txtComments.TextChanged
      Me.pvsCommentsToEdit = Me.txtComments.Text
   End Sub
   Private Sub Position()
      ' An empty saved location means no position has been stored yet, so the form is centered on
      ' screen instead.
      If My.Settings.frmEditTagCommentsLocation.IsEmpty Then Me.CenterToScreen() Else Me.Location = My.Settings.frmEditTagCommentsLocation
   End Sub
   Private Sub Save()
      ' This runs on every close, whether by OK, Cancel or the window's close box, so the next
      ' opening reuses the last position.
      My.Settings.frmEditTagCommentsLocation = Me.Location
      My.Settings.Save()
   End Sub
End Class
