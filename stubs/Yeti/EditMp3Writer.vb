' Stand-in for Yeti.MMedia.Mp3.EditMp3Writer (the MP3 settings control of the Yeti LAME wrapper),
' which no registry serves. It holds the child controls its callers look up by name (the ripper's
' "CD2MP3settings"/"LabelMp3Pageo"/"CDR_Combo", the settings dialog's "TabControl1"/"Page_Mp3Extension"
' page) and DoApply builds the Mp3WriterConfig from the chosen bit rate.
Namespace Global.Yeti.MMedia.Mp3

    Public Class EditMp3Writer
        Inherits System.Windows.Forms.UserControl

        Public Event ConfigChange As EventHandler

        Private Shared ReadOnly BitRates As String() = {"32", "40", "48", "56", "64", "80", "96", "112", "128", "160", "192", "224", "256", "320"}
        Private Const DefaultBitRate As String = "128"

        Private m_Config As Mp3WriterConfig = New Mp3WriterConfig()
        Private m_Loading As Boolean = False

        Private ReadOnly settingsPanel As New Panel()
        Private ReadOnly bitRatePanel As New Panel()
        Private ReadOnly bitRateCaption As New Label()
        Private ReadOnly bitRateCombo As New ComboBox()
        Private ReadOnly tabs As New TabControl()
        Private ReadOnly page As New TabPage()
        Private ReadOnly txtPresetName As New TextBox()
        Private ReadOnly cmbDescription As New ComboBox()
        Private ReadOnly chkUnsynchronisation As New CheckBox()
        Private ReadOnly chkExtendedHeaderExists As New CheckBox()
        Private ReadOnly chkHasExperimentalTag As New CheckBox()
        Private ReadOnly chkDoRewriteExistingMp3FrameHeader As New CheckBox()
        Private ReadOnly chkDoCompress As New CheckBox()
        Private ReadOnly grpLameOptions As New GroupBox()
        Private ReadOnly cmbLameVersion As New ComboBox()
        Private ReadOnly cmbBitRate As New ComboBox()
        Private ReadOnly cmbMode As New ComboBox()
        Private ReadOnly tbVBR As New TrackBar()

        Public Sub New()
            settingsPanel.Name = "CD2MP3settings"
            settingsPanel.Dock = DockStyle.Top
            settingsPanel.Height = 30
            bitRatePanel.Name = "LabelMp3Pageo"
            bitRatePanel.Dock = DockStyle.Fill
            bitRateCaption.Text = "Bit rate (kbit/s):"
            bitRateCaption.SetBounds(4, 6, 100, 18)
            bitRateCombo.Name = "CDR_Combo"
            bitRateCombo.Items.AddRange(BitRates)
            bitRateCombo.SetBounds(108, 3, 80, 21)
            bitRatePanel.Controls.Add(bitRateCaption)
            bitRatePanel.Controls.Add(bitRateCombo)
            settingsPanel.Controls.Add(bitRatePanel)

            tabs.Name = "TabControl1"
            tabs.Dock = DockStyle.Fill
            page.Name = "Page_Mp3Extension"
            page.Text = "MP3"
            txtPresetName.Name = "txtPresetName"
            txtPresetName.SetBounds(8, 8, 200, 20)
            cmbDescription.Name = "cmbDescription"
            cmbDescription.SetBounds(8, 32, 200, 21)
            AddCheck(chkUnsynchronisation, "chkUnsynchronisation", "Unsynchronisation", 56)
            AddCheck(chkExtendedHeaderExists, "chkExtendedHeaderExists", "Extended header", 76)
            AddCheck(chkHasExperimentalTag, "chkHasExperimentalTag", "Experimental tag", 96)
            AddCheck(chkDoRewriteExistingMp3FrameHeader, "chkDoRewriteExistingMp3FrameHeader", "Rewrite frame header", 116)
            AddCheck(chkDoCompress, "chkDoCompress", "Advanced LAME options", 136)
            grpLameOptions.Name = "grpLameOptions"
            grpLameOptions.Text = "LAME"
            grpLameOptions.SetBounds(8, 158, 290, 80)
            cmbLameVersion.Name = "cmbLameVersion"
            cmbLameVersion.SetBounds(6, 18, 85, 21)
            cmbBitRate.Name = "cmbBitRate"
            cmbBitRate.SetBounds(96, 18, 85, 21)
            cmbMode.Name = "cmbMode"
            cmbMode.SetBounds(186, 18, 95, 21)
            tbVBR.Name = "tbVBR"
            tbVBR.Minimum = 0
            tbVBR.Maximum = 9
            tbVBR.SetBounds(6, 44, 275, 30)
            grpLameOptions.Controls.AddRange(New Control() {cmbLameVersion, cmbBitRate, cmbMode, tbVBR})
            page.Controls.AddRange(New Control() {txtPresetName, cmbDescription, grpLameOptions})
            tabs.TabPages.Add(page)

            Me.Controls.Add(tabs)
            Me.Controls.Add(settingsPanel)
            Me.Size = New Size(316, 270)

            AddHandler bitRateCombo.TextChanged, AddressOf OnEdited
            AddHandler txtPresetName.TextChanged, AddressOf OnEdited
            AddHandler cmbDescription.TextChanged, AddressOf OnEdited
            AddHandler chkDoCompress.CheckedChanged, AddressOf OnEdited
            DoSetInitialValues()
        End Sub

        Private Sub AddCheck(ByVal box As CheckBox, ByVal name As String, ByVal caption As String, ByVal top As Integer)
            box.Name = name
            box.Text = caption
            box.SetBounds(8, top, 280, 18)
            AddHandler box.CheckedChanged, AddressOf OnEdited
            page.Controls.Add(box)
        End Sub

        Private Sub OnEdited(ByVal sender As Object, ByVal e As EventArgs)
            If Not m_Loading Then RaiseEvent ConfigChange(Me, EventArgs.Empty)
        End Sub

        ''' <summary>
        ''' The writer settings as the controls show them; setting it shows its bit rate in the bit-rate box.
        ''' </summary>
        Public Property Config() As AudioWriterConfig
            Get
                DoApply()
                Return m_Config
            End Get
            Set(ByVal value As AudioWriterConfig)
                Dim cfg As Mp3WriterConfig = TryCast(value, Mp3WriterConfig)
                If cfg Is Nothing Then Return
                m_Config = cfg
                m_Loading = True
                bitRateCombo.Text = cfg.Mp3Config.dwBitrate.ToString()
                m_Loading = False
            End Set
        End Property

        ''' <summary>
        ''' Builds the config from the bit-rate box (the advanced box when that is on and the first is
        ''' empty), keeping the current wave format.
        ''' </summary>
        Public Sub DoApply()
            Dim rate As UInteger
            Dim text As String = bitRateCombo.Text.Trim()
            If text.Length = 0 AndAlso chkDoCompress.Checked Then text = cmbBitRate.Text.Trim()
            If Not UInteger.TryParse(text, rate) OrElse rate = 0 Then rate = m_Config.Mp3Config.dwBitrate
            Dim format As WaveLib.WaveFormat = m_Config.Format
            m_Config = New Mp3WriterConfig(format, New Yeti.Lame.BE_CONFIG(format, rate))
        End Sub

        Public Sub DoSetInitialValues()
            m_Loading = True
            bitRateCombo.Text = DefaultBitRate
            txtPresetName.Text = String.Empty
            cmbDescription.Text = String.Empty
            For Each box As CheckBox In New CheckBox() {chkUnsynchronisation, chkExtendedHeaderExists, chkHasExperimentalTag, chkDoRewriteExistingMp3FrameHeader, chkDoCompress}
                box.Checked = False
            Next
            cmbBitRate.Text = DefaultBitRate
            tbVBR.Value = 0
            m_Loading = False
            m_Config = New Mp3WriterConfig(m_Config.Format, New Yeti.Lame.BE_CONFIG(m_Config.Format, CUInt(DefaultBitRate)))
            RaiseEvent ConfigChange(Me, EventArgs.Empty)
        End Sub
    End Class

End Namespace
