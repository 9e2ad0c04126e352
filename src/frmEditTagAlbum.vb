Public Class frmEditTagAlbum
    ''' <summary>
    ''' Callers read these from FormResult after the dialog closes. Accepted and resOK are aliases
    ''' with the same value 1 as Ok, so comparing against any of the three gives the same answer.
    ''' </summary>
    Public Enum EditResult As Integer
        Ok = 1
        Cancel = 2
        Accepted = Ok
        resOK = Ok
    End Enum

    ''' <summary>
    ''' Holds its default 0, which matches no member, until OK or Cancel sets it, so closing the
    ''' window any other way leaves it at 0.
    ''' </summary>
    Private _formResult As EditResult          ' Form Result
    Private _album As String                   ' Album
    ''' <summary>
    ''' Zero means no year: Load leaves the box blank for 0, and clearing the box resets this to 0.
    ''' </summary>
    Private _year As UInteger                  ' Year
    ''' <summary>
    ''' Zero means no disc number, with the same blank-box rules as the year.
    ''' </summary>
    Private _discNumber As UInteger            ' Disc Number

    ''' <summary>
    ''' The form property that the designer binds to a setting; both names are hidden ids
    ''' (StringDecryptor 493776696 and 493776681), so the binding needs a property of that name.
    ''' </summary>
    Public Property s493776696 As String

    ''' <summary>
    ''' Fields get defaults before InitializeComponent, so a caller can overwrite them through the
    ''' properties after construction and before showing the form.
    ''' </summary>
    Public Sub New()
        _album = String.Empty
        _year = 0
        _discNumber = 0
        InitializeComponent()
    End Sub

    Public ReadOnly Property FormResult() As EditResult
        Get
            Return Me._formResult
        End Get
    End Property

    Public Property Album() As String
        Get
            Return Me._album
        End Get
        Set(ByVal value As String)
            Me._album = value
        End Set
    End Property

    Public Property Year() As UInteger
        Get
            Return Me._year
        End Get
        Set(ByVal value As UInteger)
            Me._year = value
        End Set
    End Property

    Public Property DiscNumber() As UInteger
        Get
            Return Me._discNumber
        End Get
        Set(ByVal value As UInteger)
            Me._discNumber = value
        End Set
    End Property

    ''' <summary>
    ''' Copies the caller's values into the text boxes. Setting each Text raises its TextChanged
    ''' handler, which writes the same value back into the field.
    ''' </summary>
    Private Sub frmEditTagAlbum_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.LoadFormLocation()

        Me.txtAlbum.Text = Me._album
        If Me._year > 0 Then
            Me.txtYear.Text = Utilities.ToStringOrEmpty(Me._year)
        End If

        If Me._discNumber > 0 Then
            Me.txtDiscNumber.Text = Utilities.ToStringOrEmpty(Me._discNumber)
        End If

        Me.ActiveControl = txtAlbum
    End Sub

    Private Sub frmEditTagAlbum_FormClosing(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.FormClosing
        Me.SaveFormLocation()
    End Sub

    ''' <summary>
    ''' Enter takes the same path as the OK button, so the form closes with Ok.
    ''' </summary>
    Private Sub frmEditTagAlbum_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Select Case e.KeyChar
            Case ControlChars.Cr
                Me.btnOk_Click(New Object, New System.EventArgs())
                e.Handled = True
        End Select
    End Sub

    ''' <summary>
    ''' Text that fails CUInt is skipped without a message and keeps the value the last successful
    ''' TextChanged parse stored. For example, typing "19" and then "19x" leaves the year at 19.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Me._formResult = EditResult.Ok
        Me._album = Me.txtAlbum.Text

        If Me.txtYear.Text.Length > 0 Then
            Try
                Me._year = CUInt(Me.txtYear.Text)
            Catch ex As Exception
            End Try
        End If

        If Me.txtDiscNumber.Text.Length > 0 Then
            Try
                Me._discNumber = CUInt(Me.txtDiscNumber.Text)
            Catch ex As Exception
            End Try
        End If

        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me._formResult = EditResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Parses on every edit. Text such as "abc" or "-1" makes CUInt throw, which shows a message
    ''' box and leaves _year at its previous value.
    ''' </summary>
    Private Sub txtYear_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtYear.TextChanged
        If Me.txtYear.Text.Length = 0 Then
            Me._year = 0
            Exit Sub
        End If

        Try
            Me._year = CUInt(Me.txtYear.Text)
        Catch ex As Exception
            MsgBox(StringDecryptor.DecryptString(493776016))
        End Try
    End Sub

    ''' <summary>
    ''' Follows the year box's rules: empty text resets to 0, and text that won't parse shows a
    ''' message and keeps the previous number.
    ''' </summary>
    Private Sub txtDiscNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDiscNumber.TextChanged
        If Me.txtDiscNumber.Text.Length = 0 Then
            Me._discNumber = 0
            Exit Sub
        End If

        Try
            Me._discNumber = CUInt(Me.txtDiscNumber.Text)
        Catch ex As Exception
            MsgBox(StringDecryptor.DecryptString(493776012))
        End Try
    End Sub

    Private Sub txtAlbum_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAlbum.TextChanged
        If Me.txtAlbum.Text.Length = 0 Then
            Me._album = String.Empty
            Exit Sub
        End If

        Me._album = Me.txtAlbum.Text
    End Sub

    ''' <summary>
    ''' Point.IsEmpty is true only for (0,0), so both a never-saved setting and a saved top-left
    ''' position center the form.
    ''' </summary>
    Private Sub LoadFormLocation()
        If My.Settings.frmEditTagAlbumLocation.IsEmpty Then
            Me.CenterToScreen()
        Else
            Me.Location = My.Settings.frmEditTagAlbumLocation
        End If
    End Sub

    ''' <summary>
    ''' Runs on every close, whether by OK or Cancel, and saves the settings at once.
    ''' </summary>
    Private Sub SaveFormLocation()
        My.Settings.frmEditTagAlbumLocation = Me.Location
        My.Settings.Save()
    End Sub
End Class
