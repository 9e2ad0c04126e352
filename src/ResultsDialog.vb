''' <summary>
''' holds the gain window and the results it shows
''' </summary>
Friend NotInheritable Class ResultsDialog
    Implements IDisposable

    Public Delegate Sub DialogEventHandler(ByVal sender As ResultsDialog)

    Public Event Changed As DialogEventHandler

    Private mResults As List(Of ResultItem)
    Private mIsDisposed As Boolean
    Private mIsConfirmed As Boolean
    Private mDisposed As Boolean

    Public Sub New(ByVal key As String)
        mDisposed = False
        If key <> StringDecryptor.DecryptString(493757217) Then
            MsgBox(StringDecryptor.DecryptString(493838027), MsgBoxStyle.OkOnly, Nothing)
            Application.Exit()
        End If
        ' Every other method reaches the gain form through FormGainUiHolder, so it must be created
        ' here before ShowResults, Restore, CloseDialog or Activate run.
        FormGainUiHolder.SetFormGainUI(New GainUiForm())
    End Sub

#Region "properties"

    Public Function GetResults() As List(Of ResultItem)
        Return mResults
    End Function

    Public Sub SetResults(ByVal value As List(Of ResultItem))
        mResults = value
    End Sub

    Public Function IsDisposed() As Boolean
        Return mIsDisposed
    End Function

    Public Function IsConfirmed() As Boolean
        Return mIsConfirmed
    End Function

#End Region

#Region "methods"

    Protected Sub Dispose(ByVal disposing As Boolean)

        ' Only the first call with disposing True disposes the shared form and clears the holder.
        ' Both flags are still set on every call.
        If Not mDisposed Then

            If disposing Then
                FormGainUiHolder.GetFormGainUI().Dispose()
                FormGainUiHolder.SetFormGainUI(Nothing)
            End If

        End If

        mDisposed = True
        mIsDisposed = True

    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    Public Sub ShowResults()
        Dim gainForm As GainUiForm = FormGainUiHolder.GetFormGainUI()
        ' mResults stays Nothing until SetResults is called, so that must happen first.
        gainForm.LoadResults(Me.mResults)
        FormGainUiHolder.GetFormGainUI().ShowDialog()
    End Sub

    Public Sub Restore()
        ' A minimized window is restored first, because BringToFront alone would leave it
        ' minimized.
        If FormGainUiHolder.GetFormGainUI().WindowState = FormWindowState.Minimized Then
            FormGainUiHolder.GetFormGainUI().WindowState = FormWindowState.Normal
        End If
        FormGainUiHolder.GetFormGainUI().BringToFront()
    End Sub

    Public Sub CloseDialog()
        FormGainUiHolder.GetFormGainUI().Close()
    End Sub

    Public Sub Activate()
        FormGainUiHolder.GetFormGainUI().BringToFront()
    End Sub

#End Region

    Public Structure ResultItem
        Dim Title As String
        Dim DiscId As UInteger
    End Structure

End Class
