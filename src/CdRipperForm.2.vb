Partial Friend NotInheritable Class CdRipperForm
    Inherits System.Windows.Forms.Form

#Region " Member Variables "
    Friend WithEvents TrackEventsTimer As System.Windows.Forms.Timer

    Friend WithEvents CurrentDrive As Ripper.CDDrive
    Friend WithEvents GenreList As NameTable = New NameTable()
    Private WithEvents CdDevice As DeviceController.CDDevice
    Private WithEvents FreeDbLookup As FreedbClient
    Private WithEvents RipTask As TrackRipper
#End Region

#Region " Form Events "

    Public Event RipStarted As ProgressCompletedHandler
    Public Event RipFinished As PlaybackState
    Public Shadows Event FormClosing As EjectState

    Public Function IsTooltipActive() As Boolean
        Return ToolTip8.Active
    End Function

    Public Sub SetTooltipActive(ByVal value As Boolean)
        ToolTip8.Active = value
    End Sub

    Public Function GetStatusText() As String
        Return _discId
    End Function

    Public Sub SetStatusText(ByVal value As String)
        _discId = value
    End Sub

    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            CdDevice = New DeviceController.CDDevice
            EncodingBox.DataSource = GenreList.GetSortedNames()

            ' Letters already assigned before load are kept; the drive list is queried only when
            ' none were set.
            If _driveLetters Is Nothing Then
                _driveLetters = Ripper.CDDrive.GetCDDriveLetters()
            End If

            If _driveLetters.Length >= 1 Then

                For i As Integer = 0 To _driveLetters.Length - 1
                    PresetCombo.Items.Add(_driveLetters(i) & StringDecryptor.DecryptString(493764554))
                Next

                ' CdDrive must be non-Nothing here, otherwise the Catch below reports the failure;
                ' an empty value selects the first drive found.
                If CdDrive.Length = 0 Then
                    CdDrive = _driveLetters(0) & StringDecryptor.DecryptString(493764554)
                End If
                PresetCombo.Text = CdDrive
                CurrentDrive = New Ripper.CDDrive
                ' Refresh runs while the drive is locked, and the drive is left unlocked once it
                ' finishes.
                CurrentDrive.UnLockCD()
                CurrentDrive.LockCD()
                CurrentDrive.Refresh()
                CurrentDrive.UnLockCD()
            Else
                MsgBox(StringDecryptor.DecryptString(493841413), MsgBoxStyle.OkOnly)
                ' Close does not leave this method, so the lines after the If still run.
                Me.Close()
            End If
            EncodingBox.Text = String.Empty
            SearchBox.Text = DiscTitle
            Me.ActiveControl = Toolbar

        Catch ex As Exception
            AutoTagEnabled = False
            MsgBox(StringDecryptor.DecryptString(493841797) & ex.Message, MsgBoxStyle.OkOnly)
        End Try

        ' Auto-tagging ends up off on every path, whether loading succeeded or failed.
        AutoTagEnabled = False

    End Sub

    Private Sub OnFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        'stop any cd playing
        If CdDevice IsNot Nothing Then
            If CdDevice.Status = DeviceController.CDDevice.PlayStatus.Playing Then
                CdDevice.Stop()
                ' The timer is stopped only when playback was running.
                TrackEventsTimer.Enabled = False
            End If
        End If
        CdDevice = Nothing
        ' Subscribers receive this form as the sender after the CD device has been released.
        RaiseEvent FormClosing(Me)
    End Sub

#End Region

#Region " Disc Lookup Code "

    Private Sub CheckCDReady()
        ' Errors are discarded, and a failed Open leaves the status text unchanged.
        Try
            If CurrentDrive.Open(CChar(GetDriveLetter(CdDrive))) Then
                If CurrentDrive.IsCDReady() Then
                    StatusLabel.Text = StringDecryptor.DecryptString(493841832)
                    ToolsMenuButton.Visible = True
                Else
                    StatusLabel.Text = StringDecryptor.DecryptString(493841669)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Const WM_DEVICECHANGE As Long = &H219
        Const DBT_DEVICEARRIVAL As Integer = &H8000
        Const DBT_DEVICEREMOVEPENDING As Integer = &H8003
        Const DBT_DEVICEREMOVECOMPLETE As Integer = &H8004

        If m.Msg = WM_DEVICECHANGE Then
            Dim wParam As Integer = m.WParam.ToInt32
            Select Case wParam
                Case DBT_DEVICEARRIVAL
                    Dim DriveLetter As String
                    ' Setting Msg to 0 means MyBase.WndProc below receives message 0 instead of
                    ' WM_DEVICECHANGE for an arrival, and the drive letter is read from the
                    ' message after that change.
                    m.Msg = 0
                    DriveLetter = DriveTypeHelper.GetDriveTypeText(m, wParam)
                    LoadDisc(GetDriveLetter(DriveLetter))
                Case DBT_DEVICEREMOVEPENDING
                    ' A pending removal only updates the status text; the message keeps its number
                    ' and still reaches MyBase.WndProc.
                    StatusLabel.Text = StringDecryptor.DecryptString(493841779) & GetDriveLetter(DriveTypeHelper.GetDriveTypeText(m, wParam)) & StringDecryptor.DecryptString(493758948)
                Case DBT_DEVICEREMOVECOMPLETE
                    Dim strCloseDriveLetter As String
                    ' As with arrival, the base handler receives message 0 for a completed
                    ' removal.
                    m.Msg = 0
                    strCloseDriveLetter = DriveTypeHelper.GetDriveTypeText(m, wParam)
                    ResetDisplay(GetDriveLetter(strCloseDriveLetter))
            End Select

        ElseIf m.Msg = _currentTrackIndex Then
            m.Result = New IntPtr(1)
            Exit Sub
        End If

        MyBase.WndProc(m)
    End Sub

#Region " Command Button Events "

    Private Sub OnRefreshDeviceClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshDeviceButton.Click
        If CurrentDrive Is Nothing Then
            MsgBox(StringDecryptor.DecryptString(493841773), MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        TrackList.Items.Clear()
        TotalTimeTextBox.Text = String.Empty
        ArtPicture.Image = ImageResources.LoadImage9()
        ' Lets the cleared list and placeholder image paint before the drive is opened; other
        ' queued events, including this button's own click, can run here.
        Application.DoEvents()

        If CurrentDrive.Open(CChar(GetDriveLetter(CdDrive))) Then
            If CurrentDrive.IsCDReady() Then
                LoadDiscInfo(CdDrive)
            Else
                StatusLabel.Text = StringDecryptor.DecryptString(493843087) & CdDrive
            End If
        Else
            StatusLabel.Text = StringDecryptor.DecryptString(493843153) & CdDrive
        End If

    End Sub

#End Region

#End Region

End Class
