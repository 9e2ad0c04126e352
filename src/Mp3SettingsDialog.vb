' Embeds an MP3 writer editor and mirrors chosen controls on its Page_Mp3Extension tab into
' private fields, which callers read and set through Get/Set pairs. Callers set the fields before
' the form loads. The Load handler then pushes them into the editor's controls and takes a
' snapshot of its Config. Any edit raises ConfigChange, which enables Apply. Apply runs
' StoreSettings to copy the controls back into the fields and the Config, then disables itself.
Imports System.Windows.Forms
Imports Yeti.MMedia.Mp3
Partial Friend NotInheritable Class Mp3SettingsDialog

    ''' <summary>
    ''' Snapshot of EditMp3Writer1.Config, taken at load and at each Apply. GetConfig returns it, so
    ''' edits made after the last Apply are not reflected.
    ''' </summary>
    Private writerConfig As Mp3WriterConfig
    Private presetName As String
    Private tagEncoding As String
    ''' <summary>
    ''' Each field pairs with one check box on the extension page, such as writeId3v1 with
    ''' chkUnsynchronisation. The pairings are fixed by the control names used in
    ''' ApplyStoredSettings and StoreSettings.
    ''' </summary>
    Private writeId3v1, writeId3v2, stripExistingTags, preserveTimestamps, useAdvancedOptions As Boolean
    ''' <summary>
    ''' These map, in order, to cmbLameVersion, cmbBitRate and cmbMode inside grpLameOptions.
    ''' </summary>
    Private bitrateMode, channelMode, sampleRateMode As String
    ''' <summary>
    ''' Becomes the Value of tbVBR when advanced options are on. It must then lie between that track
    ''' bar's Minimum and Maximum, or loading throws ArgumentOutOfRangeException.
    ''' </summary>
    Private quality As Integer

    ''' <summary>
    ''' Set only from the txtPresetName box, at load and on Apply; there is no setter.
    ''' </summary>
    Public Function GetPresetName() As String
        Return presetName
    End Function

    Public Function GetTagEncoding() As String
        Return tagEncoding
    End Function

    Public Sub SetTagEncoding(ByVal value As String)
        tagEncoding = value
    End Sub

    Public Function GetWriteId3v1() As Boolean
        Return writeId3v1
    End Function

    Public Sub SetWriteId3v1(ByVal value As Boolean)
        writeId3v1 = value
    End Sub

    Public Function GetWriteId3v2() As Boolean
        Return writeId3v2
    End Function

    Public Sub SetWriteId3v2(ByVal value As Boolean)
        writeId3v2 = value
    End Sub

    Public Function GetStripExistingTags() As Boolean
        Return stripExistingTags
    End Function

    Public Sub SetStripExistingTags(ByVal value As Boolean)
        stripExistingTags = value
    End Sub

    Public Function GetPreserveTimestamps() As Boolean
        Return preserveTimestamps
    End Function

    Public Sub SetPreserveTimestamps(ByVal value As Boolean)
        preserveTimestamps = value
    End Sub

    Public Function GetUseAdvancedOptions() As Boolean
        Return useAdvancedOptions
    End Function

    Public Sub SetUseAdvancedOptions(ByVal value As Boolean)
        useAdvancedOptions = value
    End Sub

    Public Function GetBitrateMode() As String
        Return bitrateMode
    End Function

    Public Sub SetBitrateMode(ByVal value As String)
        bitrateMode = value
    End Sub

    Public Function GetChannelMode() As String
        Return channelMode
    End Function

    Public Sub SetChannelMode(ByVal value As String)
        channelMode = value
    End Sub

    Public Function GetSampleRateMode() As String
        Return sampleRateMode
    End Function

    Public Sub SetSampleRateMode(ByVal value As String)
        sampleRateMode = value
    End Sub

    Public Function GetQuality() As Integer
        Return quality
    End Function

    Public Sub SetQuality(ByVal value As Integer)
        quality = value
    End Sub

    Public Function GetConfig() As Mp3WriterConfig
        Return writerConfig
    End Function

    Private Sub IgnoreEvent(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Runs on Load, after callers have used the setters. A name lookup returns Nothing for a
    ''' missing control, and DirectCast throws for a control of another type, so renaming an editor
    ''' control breaks this method.
    ''' </summary>
    Private Sub ApplyStoredSettings(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim page As System.Windows.Forms.Control = EditMp3Writer1.Controls("TabControl1").Controls("Page_Mp3Extension")
        ' The preset name is read from the box here rather than written to it, so it holds the
        ' editor's initial text.
        presetName = page.Controls("txtPresetName").Text
        DirectCast(page.Controls("cmbDescription"), ComboBox).Text = tagEncoding
        DirectCast(page.Controls("chkUnsynchronisation"), CheckBox).Checked = writeId3v1
        DirectCast(page.Controls("chkExtendedHeaderExists"), CheckBox).Checked = writeId3v2
        DirectCast(page.Controls("chkHasExperimentalTag"), CheckBox).Checked = stripExistingTags
        DirectCast(page.Controls("chkDoRewriteExistingMp3FrameHeader"), CheckBox).Checked = preserveTimestamps
        DirectCast(page.Controls("chkDoCompress"), CheckBox).Checked = useAdvancedOptions
        ' With advanced options off, the combo boxes and track bar keep the editor's own values.
        If useAdvancedOptions Then
            DirectCast(page.Controls("grpLameOptions").Controls("cmbLameVersion"), ComboBox).Text = bitrateMode
            DirectCast(page.Controls("grpLameOptions").Controls("cmbBitRate"), ComboBox).Text = channelMode
            DirectCast(page.Controls("grpLameOptions").Controls("cmbMode"), ComboBox).Text = sampleRateMode
            DirectCast(page.Controls("grpLameOptions").Controls("tbVBR"), TrackBar).Value = quality
        End If
        page = Nothing
        writerConfig = EditMp3Writer1.Config
    End Sub

    Private Sub EditMp3Writer1_ConfigChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditMp3Writer1.ConfigChange
        ' Apply stays disabled until the editor reports a change.
        btnApply.Enabled = True
    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        StoreSettings()
        ' Disabled until the next ConfigChange, since the fields now match the controls.
        btnApply.Enabled = False
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' Closes without calling StoreSettings, so the fields keep only values that were already
        ' applied.
        Me.Close()
    End Sub

    Private Sub btnDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDefaults.Click
        ' Resets the editor's controls only; the fields change once Apply runs StoreSettings.
        EditMp3Writer1.DoSetInitialValues()
    End Sub


    ''' <summary>
    ''' Reverse of ApplyStoredSettings, reading from the same controls found by the same names.
    ''' </summary>
    Private Sub StoreSettings()
        Dim page As System.Windows.Forms.Control = EditMp3Writer1.Controls("TabControl1").Controls("Page_Mp3Extension")
        presetName = page.Controls("txtPresetName").Text
        tagEncoding = DirectCast(page.Controls("cmbDescription"), ComboBox).Text
        writeId3v1 = DirectCast(page.Controls("chkUnsynchronisation"), CheckBox).Checked
        writeId3v2 = DirectCast(page.Controls("chkExtendedHeaderExists"), CheckBox).Checked
        stripExistingTags = DirectCast(page.Controls("chkHasExperimentalTag"), CheckBox).Checked
        preserveTimestamps = DirectCast(page.Controls("chkDoRewriteExistingMp3FrameHeader"), CheckBox).Checked
        useAdvancedOptions = DirectCast(page.Controls("chkDoCompress"), CheckBox).Checked
        ' When the box is unchecked, the advanced fields keep their last stored values, and
        ' ApplyStoredSettings then skips them too.
        If useAdvancedOptions Then
            bitrateMode = DirectCast(page.Controls("grpLameOptions").Controls("cmbLameVersion"), ComboBox).Text
            channelMode = DirectCast(page.Controls("grpLameOptions").Controls("cmbBitRate"), ComboBox).Text
            sampleRateMode = DirectCast(page.Controls("grpLameOptions").Controls("cmbMode"), ComboBox).Text
            quality = DirectCast(page.Controls("grpLameOptions").Controls("tbVBR"), TrackBar).Value
        End If
        page = Nothing
        writerConfig = EditMp3Writer1.Config
    End Sub

End Class
