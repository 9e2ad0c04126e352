' Declares the main form's delegates and small structures, and moves progress reporting and
' library binding onto the form's UI thread. A worker calls ReportProgress with a row index and
' file name, and Invoke runs OnProgressChanged on the form's thread to update the progress bar and
' status label. InvokeBindLibrary marshals BindLibrary the same way. BindLibrary reloads the
' library data from the data file when the global dataset has rows, then binds the result list and
' restores the cursor and buttons. It ends by disposing that global dataset.
Option Explicit On
Option Infer Off

Partial Public Class frmMainForm
    Inherits System.Windows.Forms.Form

#Region "Delegates"
    Public Delegate Sub ProgressHandler(ByVal p0 As Object)
    Public Delegate Sub ObjectHandler(ByVal p0 As Object)
    Public Delegate Sub StatusTextSetter(ByVal p0 As String)
    Public Delegate Sub FileExplorerCallback(ByVal p0 As FileExplorer)

    Public Structure TagOptions
        Public FirstFlag As Boolean
        Public SecondFlag As Boolean
        Public ThirdFlag As Boolean
    End Structure

    Public Delegate Sub MarkItemDelegate(ByVal p0 As String)
    Public Delegate Sub IntCallback(ByVal p0 As Integer)
    Public Delegate Sub CountCallback(ByVal p0 As Integer)
    Public Delegate Sub NameCallback(ByVal p0 As String)
    Public Delegate Sub VoidCallback()

    Public Structure AppSettings
        Public FirstText As String
        Public SecondText As String
        Public ThirdText As String
        Public FourthText As String
        Public FifthText As String
    End Structure

    Public Delegate Sub ListLoadDelegate(ByVal p0 As Object)
    Public Delegate Sub BusyStateCallback(ByVal p0 As Object)
    Public Delegate Sub LyricsCallback(ByVal p0 As frmLyrics)

    Private Structure ListItemRecord
        Public Key As String
        Public Value As String
        Public Item As ListViewItem
    End Structure

    Public Structure BusyState
        Public FirstFlag As Boolean
        Public SecondFlag As Boolean
    End Structure

#End Region

#Region "Sub: ReportProgress"
    Private Sub ReportProgress(ByVal index As Integer, ByVal playingFileName As String)
        ' Both values travel in one two-element array because the delegate takes a single
        ' parameter.
        Dim parameterValueArray() As Object = New Object(1) {}
        parameterValueArray(0) = index
        parameterValueArray(1) = playingFileName

        ' The array is wrapped in a second array so that Invoke passes it as the one argument.
        ' Passed bare, its two elements would be spread out as two arguments to a one-parameter
        ' method.
        Me.Invoke(New ProgressHandler(AddressOf OnProgressChanged), New Object() {parameterValueArray})
    End Sub

    Friend Sub OnProgressChanged(ByVal curRow As Object)
        'Column 0 represents Index column
        GetProgressBar.Value = CInt(curRow(0))
        GetStatusLabel2.Text = ResString("lblLoad") & curRow(1)
    End Sub

#End Region

#Region "Sub: BindLibrary"

    Private Sub InvokeBindLibrary(ByVal doSearch As Boolean)
        Me.Invoke(New BusyStateCallback(AddressOf BindLibrary), New Object() {doSearch})
    End Sub

    ''' <summary>
    ''' Runs on the UI thread. It reloads and rebinds the library, then releases the global dataset.
    ''' </summary>
    Friend Sub BindLibrary(ByVal doSearch As Boolean)
        Dim sourceDataSet As DataSet

        GetProgressBar.Visible = False
        If g_mp3LibraryDataSet.Tables("AudioLibrary").Rows.Count > 0 Then
            GetStatusLabel2.Text = ResString("lblEstablish")
            ' DoEvents lets the status text repaint before the file load blocks the thread.
            Application.DoEvents()

            sourceDataSet = GetAudioLibrary02
            ' Fills the dataset's "AudioLibrary" table from the library file under the data
            ' folder, then stores the filled set back.
            _library.FillDataSet(sourceDataSet, _DataFilesPath & _LibraryFile, "AudioLibrary")
            SetAudioLibrary02(CType(sourceDataSet, dsAudioLibrary))

            ' For example, 120 rows gives "120" followed by the localized song label.
            GetStatusLabel2.Text = g_mp3LibraryDataSet.Tables("AudioLibrary").Rows.Count.ToString & ResString("lblsong")
        Else
            GetStatusLabel2.Text = ResString("lblno")
        End If

        tsProgressBar1.Visible = True
        Application.DoEvents()

        tvResultList.DataSource = GetBindingSource02
        Cursor = Cursors.Arrow
        tvResultList.Cursor = Cursors.Arrow
        GetDropDownButton02.Text = ResString("cmdSearch")
        GetDropDownButton02.Image = UiResources.GetBitmap11()

        If GetDropDownButton03.Text = ResString("lblReady") Then
            GetDropDownButton03.Text = Application.ProductName
        End If

        ' After this the global dataset is Nothing, so later code that reads it must assign a new
        ' one first. Any failure while disposing is ignored.
        Try
            g_mp3LibraryDataSet.Dispose()
            g_mp3LibraryDataSet = Nothing
        Catch ex As Exception
        End Try

        Application.DoEvents()
    End Sub

#End Region

End Class
