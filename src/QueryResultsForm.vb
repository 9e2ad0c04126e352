Friend Class QueryResultsForm

    ''' <summary>
    ''' the query result that was selected by the user
    ''' </summary>

    Private mqr As Freedb.QueryResult

    Private mqrc As Freedb.QueryResultCollection

    Sub New(ByVal qrc As Freedb.QueryResultCollection)

        Me.mqrc = qrc

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Dim qr As Freedb.QueryResult
        Dim ie As Freedb.IQueryResultEnumerator
        ' The results are added in enumerator order, and the list box shows each one by its
        ' ToString.
        ie = Me.mqrc.GetEnumerator()
        While ie.MoveNext()
            qr = ie.Current
            Me.LBQueryResults.Items.Add(qr)
        End While

    End Sub

    ''' <summary>
    ''' query result selected
    ''' </summary>

    Public Function GetSelectedResult() As Freedb.QueryResult
        Return Me.mqr
    End Function

    Public Sub SetSelectedResult(ByVal Value As Freedb.QueryResult)
        Me.mqr = Value
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        ' If nothing is selected, OK still returns DialogResult.OK and keeps the previous
        ' selection, which is Nothing unless SetSelectedResult was called. Callers must check
        ' GetSelectedResult for Nothing.
        If (Me.LBQueryResults.SelectedIndex <> -1) Then
            Me.mqr = DirectCast(Me.LBQueryResults.SelectedItem, Freedb.QueryResult)
        End If

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub


End Class
