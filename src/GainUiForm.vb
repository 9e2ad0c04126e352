''' <summary>
''' The MP3 gain window that ResultsDialog shows: it lists the tracks handed over in LoadResults,
''' takes a volume in percent (100 keeps the level) and runs Mp3Converter over them, showing its
''' progress. Closing the window during a run asks the converter to stop after the current file.
''' </summary>
Friend Class GainUiForm
    Inherits System.Windows.Forms.Form

    Private m_results As List(Of ResultsDialog.ResultItem)
    Private m_converter As Mp3Converter
    Friend WithEvents lstTracks As System.Windows.Forms.ListView
    Friend WithEvents colFile As System.Windows.Forms.ColumnHeader
    Friend WithEvents colBitRate As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblVolume As System.Windows.Forms.Label
    Friend WithEvents numVolume As System.Windows.Forms.NumericUpDown
    Friend WithEvents pbProgress As System.Windows.Forms.ProgressBar
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents btnStart As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.lstTracks = New System.Windows.Forms.ListView
        Me.colFile = New System.Windows.Forms.ColumnHeader
        Me.colBitRate = New System.Windows.Forms.ColumnHeader
        Me.lblVolume = New System.Windows.Forms.Label
        Me.numVolume = New System.Windows.Forms.NumericUpDown
        Me.pbProgress = New System.Windows.Forms.ProgressBar
        Me.lblStatus = New System.Windows.Forms.Label
        Me.btnStart = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        CType(Me.numVolume, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lstTracks
        '
        Me.lstTracks.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colFile, Me.colBitRate})
        Me.lstTracks.FullRowSelect = True
        Me.lstTracks.Location = New System.Drawing.Point(8, 8)
        Me.lstTracks.Name = "lstTracks"
        Me.lstTracks.Size = New System.Drawing.Size(456, 180)
        Me.lstTracks.View = System.Windows.Forms.View.Details
        Me.colFile.Text = "File"
        Me.colFile.Width = 370
        Me.colBitRate.Text = "kbit/s"
        Me.colBitRate.Width = 60
        '
        'lblVolume
        '
        Me.lblVolume.Location = New System.Drawing.Point(8, 200)
        Me.lblVolume.Name = "lblVolume"
        Me.lblVolume.Size = New System.Drawing.Size(90, 18)
        Me.lblVolume.Text = "Volume (%):"
        '
        'numVolume
        '
        Me.numVolume.Location = New System.Drawing.Point(100, 197)
        Me.numVolume.Maximum = New Decimal(New Integer() {400, 0, 0, 0})
        Me.numVolume.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numVolume.Name = "numVolume"
        Me.numVolume.Size = New System.Drawing.Size(70, 20)
        Me.numVolume.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'pbProgress
        '
        Me.pbProgress.Location = New System.Drawing.Point(8, 228)
        Me.pbProgress.Name = "pbProgress"
        Me.pbProgress.Size = New System.Drawing.Size(456, 18)
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(8, 256)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(290, 18)
        '
        'btnStart
        '
        Me.btnStart.Location = New System.Drawing.Point(308, 252)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(75, 24)
        Me.btnStart.Text = "Start"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(389, 252)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 24)
        Me.btnClose.Text = "Close"
        '
        'GainUiForm
        '
        Me.ClientSize = New System.Drawing.Size(472, 284)
        Me.Controls.Add(Me.lstTracks)
        Me.Controls.Add(Me.lblVolume)
        Me.Controls.Add(Me.numVolume)
        Me.Controls.Add(Me.pbProgress)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.btnStart)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "GainUiForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "MP3 Gain"
        CType(Me.numVolume, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

    ''' <summary>Title holds the file path and DiscId the bit rate to encode at.</summary>
    Public Sub LoadResults(ByVal results As List(Of ResultsDialog.ResultItem))
        m_results = results
        lstTracks.Items.Clear()
        If m_results Is Nothing Then Exit Sub
        For Each item As ResultsDialog.ResultItem In m_results
            lstTracks.Items.Add(New ListViewItem(New String() {item.Title, item.DiscId.ToString()}))
        Next
        pbProgress.Maximum = Math.Max(1, m_results.Count)
        pbProgress.Value = 0
    End Sub

    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        If m_results Is Nothing OrElse m_results.Count = 0 Then Exit Sub
        btnStart.Enabled = False
        numVolume.Enabled = False
        pbProgress.Value = 0
        m_converter = New Mp3Converter()
        m_converter.SetItems(m_results)
        m_converter.SetVolume(CSng(numVolume.Value) / 100.0F)
        m_converter.AddProgressHandler(AddressOf OnConverterProgress)
        m_converter.AddFinishedHandler(AddressOf OnConverterFinished)
        m_converter.Start()
    End Sub

    ''' <summary>The converter calls back on its own thread, so the window is updated through BeginInvoke.</summary>
    Private Sub OnConverterProgress(ByVal processNumber As Integer)
        If Me.IsDisposed OrElse Not Me.IsHandleCreated Then Exit Sub
        Me.BeginInvoke(New Action(Sub()
                                      pbProgress.Value = Math.Min(processNumber, pbProgress.Maximum)
                                      lblStatus.Text = processNumber.ToString() & " / " & m_results.Count.ToString()
                                  End Sub))
    End Sub

    Private Sub OnConverterFinished()
        If Me.IsDisposed OrElse Not Me.IsHandleCreated Then Exit Sub
        Me.BeginInvoke(New Action(Sub()
                                      m_converter = Nothing
                                      lblStatus.Text = "Done"
                                      btnStart.Enabled = True
                                      numVolume.Enabled = True
                                  End Sub))
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub GainUiForm_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If m_converter IsNot Nothing Then m_converter.Stop()
    End Sub

End Class
