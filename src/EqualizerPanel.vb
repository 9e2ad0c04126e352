''' <summary>
''' A user control that groups ten equalizer band trackbars, a master gain trackbar, an enable
''' checkbox, a save button and a loop menu item, keeping a private field in step with each value.
''' The host reads and writes values through the Get/Set pairs. Each setter writes the field and
''' then pushes it into the control. The events are Private, so the host can subscribe only through
''' the Add/Remove methods. User actions run the Scroll, CheckedChanged and Click handlers, which
''' update the field first and then raise the matching event. When the control loads, trackbar
''' heights and some positions are multiplied by the screen DPI divided by 96.
''' </summary>
Public NotInheritable Class EqualizerPanel

#Region "Properties"
    ''' <summary>
    ''' Backing store for SaveOptionVisible property
    ''' </summary>
    ''' <remarks></remarks>
    Private mySaveOptionVisible As Boolean = False

    ''' <summary>
    ''' Backing store for EqEnabled property
    ''' </summary>
    ''' <remarks></remarks>
    Private myEqEnabled As Boolean = False

    ''' <summary>
    ''' Backing store for MasterGain property
    ''' </summary>
    ''' <remarks></remarks>
    Private myMasterGain As Integer = 0

    ''' <summary>
    ''' Backing store for EqBand1 property
    ''' </summary>
    ''' <remarks></remarks>
    Private myEqBand1 As Integer = 0

    ''' <summary>
    ''' Backing store for EqBand2 property
    ''' </summary>
    ''' <remarks></remarks>
    Private myEqBand2 As Integer = 0

    ''' <summary>
    ''' Backing store for EqBand3 property
    ''' </summary>
    ''' <remarks></remarks>
    Private myEqBand3 As Integer = 0

    ''' <summary>
    ''' Backing store for EqBand4 property
    ''' </summary>
    ''' <remarks></remarks>
    Private myEqBand4 As Integer = 0

    ''' <summary>
    ''' Backing store for EqBand5 property
    ''' </summary>
    ''' <remarks></remarks>
    Private myEqBand5 As Integer = 0

    ''' <summary>
    ''' Backing store for EqBand6 property
    ''' </summary>
    ''' <remarks></remarks>
    Private myEqBand6 As Integer = 0

    ''' <summary>
    ''' Backing store for EqBand7 property
    ''' </summary>
    ''' <remarks></remarks>
    Private myEqBand7 As Integer = 0

    ''' <summary>
    ''' Backing store for EqBand8 property
    ''' </summary>
    ''' <remarks></remarks>
    Private myEqBand8 As Integer = 0

    ''' <summary>
    ''' Backing store for EqBand9 property
    ''' </summary>
    ''' <remarks></remarks>
    Private myEqBand9 As Integer = 0

    ''' <summary>
    ''' Backing store for EqBand10 property
    ''' </summary>
    ''' <remarks></remarks>
    Private myEqBand10 As Integer = 0

    ''' <summary>
    ''' Loop switch the host reads for its player with GetLoopMenuItem and sets with SetLoop.
    ''' </summary>
    Private myLoopMenuItem As New ToolStripMenuItem With {.CheckOnClick = True}

#End Region

#Region "Custom events"
    ''' <summary>
    ''' Fired when a band value is adjusted
    ''' </summary>
    ''' <param name="sender">A trackbar object</param>
    ''' <remarks></remarks>
    Public Delegate Sub Band1ChangedHandler(ByVal sender As TrackBar)
    ''' <summary>
    ''' Bands 2 to 10 use the same signature as band 1, but each is a distinct delegate type. A
    ''' delegate instance built for one band cannot be passed to another band's Add method; a new
    ''' one must be created with AddressOf.
    ''' </summary>
    Public Delegate Sub Band2ChangedHandler(ByVal sender As TrackBar)
    Public Delegate Sub Band3ChangedHandler(ByVal sender As TrackBar)
    Public Delegate Sub Band4ChangedHandler(ByVal sender As TrackBar)
    Public Delegate Sub Band5ChangedHandler(ByVal sender As TrackBar)
    Public Delegate Sub Band6ChangedHandler(ByVal sender As TrackBar)
    Public Delegate Sub Band7ChangedHandler(ByVal sender As TrackBar)
    Public Delegate Sub Band8ChangedHandler(ByVal sender As TrackBar)
    Public Delegate Sub Band9ChangedHandler(ByVal sender As TrackBar)
    Public Delegate Sub Band10ChangedHandler(ByVal sender As TrackBar)
    Public Delegate Sub MasterGainChangedHandler(ByVal sender As TrackBar)
    ''' <summary>
    ''' The enable handler receives the checkbox rather than a trackbar, so subscribers read Checked
    ''' instead of Value.
    ''' </summary>
    Public Delegate Sub EqEnabledChangedHandler(ByVal sender As CheckBox)
    ''' <summary>
    ''' The save handler receives the button and no value, because the control keeps no state for
    ''' this action.
    ''' </summary>
    Public Delegate Sub SavePlaylistClickedHandler(ByVal sender As Button)

    ''' <summary>
    ''' Declaring these events Private stops outside code from using AddHandler on them directly.
    ''' The Add/Remove methods below are the only way to subscribe. RaiseEvent with no subscribers
    ''' does nothing.
    ''' </summary>
    Private Event Band1Changed As Band1ChangedHandler
    Private Event Band2Changed As Band2ChangedHandler
    Private Event Band3Changed As Band3ChangedHandler
    Private Event Band4Changed As Band4ChangedHandler
    Private Event Band5Changed As Band5ChangedHandler
    Private Event Band6Changed As Band6ChangedHandler
    Private Event Band7Changed As Band7ChangedHandler
    Private Event Band8Changed As Band8ChangedHandler
    Private Event Band9Changed As Band9ChangedHandler
    Private Event Band10Changed As Band10ChangedHandler
    Private Event MasterGainChanged As MasterGainChangedHandler
    Private Event EqEnabledChanged As EqEnabledChangedHandler
    Private Event SavePlaylistClicked As SavePlaylistClickedHandler

    ''' <summary>
    ''' Adding the same handler twice subscribes it twice, so it runs twice for each scroll. Each
    ''' Remove call takes off one occurrence. Removing a handler that was never added does nothing.
    ''' </summary>
    Public Sub AddBand1Changed(ByVal handler As Band1ChangedHandler)
        AddHandler Band1Changed, handler
    End Sub

    Public Sub RemoveBand1Changed(ByVal handler As Band1ChangedHandler)
        RemoveHandler Band1Changed, handler
    End Sub

    Public Sub AddBand2Changed(ByVal handler As Band2ChangedHandler)
        AddHandler Band2Changed, handler
    End Sub

    Public Sub RemoveBand2Changed(ByVal handler As Band2ChangedHandler)
        RemoveHandler Band2Changed, handler
    End Sub

    Public Sub AddBand3Changed(ByVal handler As Band3ChangedHandler)
        AddHandler Band3Changed, handler
    End Sub

    Public Sub RemoveBand3Changed(ByVal handler As Band3ChangedHandler)
        RemoveHandler Band3Changed, handler
    End Sub

    Public Sub AddBand4Changed(ByVal handler As Band4ChangedHandler)
        AddHandler Band4Changed, handler
    End Sub

    Public Sub RemoveBand4Changed(ByVal handler As Band4ChangedHandler)
        RemoveHandler Band4Changed, handler
    End Sub

    Public Sub AddBand5Changed(ByVal handler As Band5ChangedHandler)
        AddHandler Band5Changed, handler
    End Sub

    Public Sub RemoveBand5Changed(ByVal handler As Band5ChangedHandler)
        RemoveHandler Band5Changed, handler
    End Sub

    Public Sub AddBand6Changed(ByVal handler As Band6ChangedHandler)
        AddHandler Band6Changed, handler
    End Sub

    Public Sub RemoveBand6Changed(ByVal handler As Band6ChangedHandler)
        RemoveHandler Band6Changed, handler
    End Sub

    Public Sub AddBand7Changed(ByVal handler As Band7ChangedHandler)
        AddHandler Band7Changed, handler
    End Sub

    Public Sub RemoveBand7Changed(ByVal handler As Band7ChangedHandler)
        RemoveHandler Band7Changed, handler
    End Sub

    Public Sub AddBand8Changed(ByVal handler As Band8ChangedHandler)
        AddHandler Band8Changed, handler
    End Sub

    Public Sub RemoveBand8Changed(ByVal handler As Band8ChangedHandler)
        RemoveHandler Band8Changed, handler
    End Sub

    Public Sub AddBand9Changed(ByVal handler As Band9ChangedHandler)
        AddHandler Band9Changed, handler
    End Sub

    Public Sub RemoveBand9Changed(ByVal handler As Band9ChangedHandler)
        RemoveHandler Band9Changed, handler
    End Sub

    Public Sub AddBand10Changed(ByVal handler As Band10ChangedHandler)
        AddHandler Band10Changed, handler
    End Sub

    Public Sub RemoveBand10Changed(ByVal handler As Band10ChangedHandler)
        RemoveHandler Band10Changed, handler
    End Sub

    ''' <summary>
    ''' Master gain subscriptions follow the same rules as the band events. They fire only when the
    ''' user drags the master gain trackbar.
    ''' </summary>
    Public Sub AddMasterGainChanged(ByVal handler As MasterGainChangedHandler)
        AddHandler MasterGainChanged, handler
    End Sub

    Public Sub RemoveMasterGainChanged(ByVal handler As MasterGainChangedHandler)
        RemoveHandler MasterGainChanged, handler
    End Sub

    ''' <summary>
    ''' EqEnabledChanged subscribers are notified for user clicks and also for SetEqEnabled calls
    ''' that change the state.
    ''' </summary>
    Public Sub AddEqEnabledChanged(ByVal handler As EqEnabledChangedHandler)
        AddHandler EqEnabledChanged, handler
    End Sub

    Public Sub RemoveEqEnabledChanged(ByVal handler As EqEnabledChangedHandler)
        RemoveHandler EqEnabledChanged, handler
    End Sub

    ''' <summary>
    ''' Save subscriptions fire once per click of the save button.
    ''' </summary>
    Public Sub AddSavePlaylistClicked(ByVal handler As SavePlaylistClickedHandler)
        AddHandler SavePlaylistClicked, handler
    End Sub

    Public Sub RemoveSavePlaylistClicked(ByVal handler As SavePlaylistClickedHandler)
        RemoveHandler SavePlaylistClicked, handler
    End Sub

#End Region

#Region "Public properties"

    ''' <summary>
    ''' Returns the same instance on every call, so the host can insert it into its own menu and
    ''' read its Checked state later. CheckOnClick makes each click toggle Checked without any code
    ''' here.
    ''' </summary>
    Public Function GetLoopMenuItem() As ToolStripMenuItem
        Return myLoopMenuItem
    End Function

    ''' <summary>
    ''' Only sets Checked. This class raises no event for the loop item, so the host must watch the
    ''' menu item itself if it needs to know about changes.
    ''' </summary>
    Public Sub SetLoop(ByVal value As Boolean)
        myLoopMenuItem.Checked = value
    End Sub

    Public Function GetSaveOptionVisible() As Boolean
        Return mySaveOptionVisible
    End Function

    ''' <summary>
    ''' The fixed widths 157 and 180 are not DPI-scaled. A call made after Load replaces the width
    ''' that UserControl_Load scaled. For example, at 144 DPI Load turns a width of 180 into 270,
    ''' but SetSaveOptionVisible(False) sets it back to 180.
    ''' </summary>
    Public Sub SetSaveOptionVisible(ByVal value As Boolean)
        mySaveOptionVisible = value

        ' When the button is shown, the master gain bar is 23 pixels narrower (157 instead of
        ' 180).
        If mySaveOptionVisible Then
            btnPlaylistSaveEqSettingsForTracks.Visible = True
            tbEqMasterGain.Width = 157
        Else
            btnPlaylistSaveEqSettingsForTracks.Visible = False
            tbEqMasterGain.Width = 180
        End If

    End Sub

    Public Function GetEqEnabled() As Boolean
        Return myEqEnabled
    End Function

    ''' <summary>
    ''' Setting Checked raises CheckedChanged only when the state actually changes. That handler
    ''' writes myEqEnabled again and raises EqEnabledChanged, so programmatic changes reach
    ''' subscribers too.
    ''' </summary>
    Public Sub SetEqEnabled(ByVal value As Boolean)
        myEqEnabled = value
        chkEqEnabled.Checked = myEqEnabled
    End Sub

    Public Function GetMasterGain() As Int32
        Return myMasterGain
    End Function

    ''' <summary>
    ''' TrackBar.Value throws ArgumentOutOfRangeException outside Minimum..Maximum. The field is
    ''' written first, so on failure the field holds the new value while the trackbar keeps the old
    ''' one. Setting Value in code does not raise Scroll, so MasterGainChanged is not raised.
    ''' </summary>
    Public Sub SetMasterGain(ByVal value As Int32)
        myMasterGain = value
        tbEqMasterGain.Value = myMasterGain
    End Sub

    Public Function GetBand1Value() As Int32
        Return myEqBand1
    End Function

    ''' <summary>
    ''' Like every band setter, this stores the value and moves the trackbar without raising
    ''' Band1Changed, because Scroll fires only for user moves. Out-of-range values throw from the
    ''' trackbar after the field is already updated.
    ''' </summary>
    Public Sub SetBand1Value(ByVal value As Int32)
        myEqBand1 = value
        tbEqBand1.Value = myEqBand1
    End Sub

    Public Function GetBand2Value() As Int32
        Return myEqBand2
    End Function

    Public Sub SetBand2Value(ByVal value As Int32)
        myEqBand2 = value
        tbEqBand2.Value = myEqBand2
    End Sub

    Public Function GetBand3Value() As Int32
        Return myEqBand3
    End Function

    Public Sub SetBand3Value(ByVal value As Int32)
        myEqBand3 = value
        tbEqBand3.Value = myEqBand3
    End Sub

    Public Function GetBand4Value() As Int32
        Return myEqBand4
    End Function

    Public Sub SetBand4Value(ByVal value As Int32)
        myEqBand4 = value
        tbEqBand4.Value = myEqBand4
    End Sub

    Public Function GetBand5Value() As Int32
        Return myEqBand5
    End Function

    Public Sub SetBand5Value(ByVal value As Int32)
        myEqBand5 = value
        tbEqBand5.Value = myEqBand5
    End Sub


    Public Function GetBand6Value() As Int32
        Return myEqBand6
    End Function

    Public Sub SetBand6Value(ByVal value As Int32)
        myEqBand6 = value
        tbEqBand6.Value = myEqBand6
    End Sub

    Public Function GetBand7Value() As Int32
        Return myEqBand7
    End Function

    Public Sub SetBand7Value(ByVal value As Int32)
        myEqBand7 = value
        tbEqBand7.Value = myEqBand7
    End Sub

    Public Function GetBand8Value() As Int32
        Return myEqBand8
    End Function

    Public Sub SetBand8Value(ByVal value As Int32)
        myEqBand8 = value
        tbEqBand8.Value = myEqBand8
    End Sub

    Public Function GetBand9Value() As Int32
        Return myEqBand9
    End Function

    Public Sub SetBand9Value(ByVal value As Int32)
        myEqBand9 = value
        tbEqBand9.Value = myEqBand9
    End Sub

    Public Function GetBand10Value() As Int32
        Return myEqBand10
    End Function

    Public Sub SetBand10Value(ByVal value As Int32)
        myEqBand10 = value
        tbEqBand10.Value = myEqBand10
    End Sub

#End Region

#Region "DPI scaling"
    ''' <summary>
    ''' Runs once when the control is first loaded. The DPI is truncated to an integer before
    ''' dividing, so 120 DPI gives 1.25 and 96 DPI gives 1.0. A 104-pixel trackbar at 120 DPI
    ''' becomes 130. Each product is a Double assigned to an Integer property, so the result is
    ''' rounded.
    ''' </summary>
    Private Sub UserControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim dpiScale As Double = CInt(GetDpi()) / 96.0F
        tbEqBand1.Height = tbEqBand1.Height * dpiScale
        tbEqBand2.Height = tbEqBand2.Height * dpiScale
        tbEqBand3.Height = tbEqBand3.Height * dpiScale
        tbEqBand4.Height = tbEqBand4.Height * dpiScale
        tbEqBand5.Height = tbEqBand5.Height * dpiScale
        tbEqBand6.Height = tbEqBand6.Height * dpiScale
        tbEqBand7.Height = tbEqBand7.Height * dpiScale
        tbEqBand8.Height = tbEqBand8.Height * dpiScale
        tbEqBand9.Height = tbEqBand9.Height * dpiScale
        tbEqBand10.Height = tbEqBand10.Height * dpiScale

        ' Top and Left values are multiplied, not offset, so a control at Top 200 moves to 250 at
        ' 120 DPI. This keeps it below the band trackbars that were just made taller.
        chkEqEnabled.Top = chkEqEnabled.Top * dpiScale
        tbEqMasterGain.Top = tbEqMasterGain.Top * dpiScale
        ' Only the master gain width is scaled here. Its height, and the band trackbar widths,
        ' keep their design-time sizes.
        tbEqMasterGain.Width = tbEqMasterGain.Width * dpiScale

        ' The button is moved but not resized, so its size stays at the design-time value.
        btnPlaylistSaveEqSettingsForTracks.Top = btnPlaylistSaveEqSettingsForTracks.Top * dpiScale
        btnPlaylistSaveEqSettingsForTracks.Left = btnPlaylistSaveEqSettingsForTracks.Left * dpiScale

    End Sub

    ''' <summary>
    ''' Creates a Graphics object for this control to read the screen DPI. The Using block disposes
    ''' it before returning.
    ''' </summary>
    Private Function GetDpi() As Single
        Using g As Graphics = Me.CreateGraphics
            Dim dpix As Single = g.DpiX    ' on 96 DPI monitors this will be 96
            Dim dpiy As Single = g.DpiY    ' on 96 DPI monitors this will be 96
            ' Only the horizontal DPI is returned, and UserControl_Load applies it to heights as
            ' well as widths.
            Return dpix
        End Using
    End Function
#End Region

#Region "Track bar value changes"

    ''' <summary>
    ''' The field is updated before the event is raised, so a subscriber that calls GetBand1Value
    ''' sees the new value. The same order holds for every band below.
    ''' </summary>
    Private Sub tbEqBand1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbEqBand1.Scroll
        myEqBand1 = CType(sender, TrackBar).Value
        RaiseEvent Band1Changed(CType(sender, TrackBar))
    End Sub

    Private Sub tbEqBand2_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbEqBand2.Scroll
        myEqBand2 = CType(sender, TrackBar).Value
        RaiseEvent Band2Changed(CType(sender, TrackBar))
    End Sub

    Private Sub tbEqBand3_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbEqBand3.Scroll
        myEqBand3 = CType(sender, TrackBar).Value
        RaiseEvent Band3Changed(CType(sender, TrackBar))
    End Sub

    Private Sub tbEqBand4_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbEqBand4.Scroll
        myEqBand4 = CType(sender, TrackBar).Value
        RaiseEvent Band4Changed(CType(sender, TrackBar))
    End Sub

    Private Sub tbEqBand5_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbEqBand5.Scroll
        myEqBand5 = CType(sender, TrackBar).Value
        RaiseEvent Band5Changed(CType(sender, TrackBar))
    End Sub

    Private Sub tbEqBand6_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbEqBand6.Scroll
        myEqBand6 = CType(sender, TrackBar).Value
        RaiseEvent Band6Changed(CType(sender, TrackBar))
    End Sub

    Private Sub tbEqBand7_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbEqBand7.Scroll
        myEqBand7 = CType(sender, TrackBar).Value
        RaiseEvent Band7Changed(CType(sender, TrackBar))
    End Sub

    Private Sub tbEqBand8_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbEqBand8.Scroll
        myEqBand8 = CType(sender, TrackBar).Value
        RaiseEvent Band8Changed(CType(sender, TrackBar))
    End Sub

    Private Sub tbEqBand9_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbEqBand9.Scroll
        myEqBand9 = CType(sender, TrackBar).Value
        RaiseEvent Band9Changed(CType(sender, TrackBar))
    End Sub

    Private Sub tbEqBand10_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbEqBand10.Scroll
        myEqBand10 = CType(sender, TrackBar).Value
        RaiseEvent Band10Changed(CType(sender, TrackBar))
    End Sub

    ''' <summary>
    ''' Mirrors the band handlers: the field is stored first, then the trackbar is passed on so
    ''' subscribers can read Value from either source.
    ''' </summary>
    Private Sub tbEqMasterGain_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbEqMasterGain.Scroll
        myMasterGain = CType(sender, TrackBar).Value
        RaiseEvent MasterGainChanged(CType(sender, TrackBar))
    End Sub

    ''' <summary>
    ''' Unlike the trackbar Scroll events, CheckedChanged also fires when SetEqEnabled changes the
    ''' state. This handler therefore runs for host-driven changes as well as clicks.
    ''' </summary>
    Private Sub chkEqEnabled_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEqEnabled.CheckedChanged
        myEqEnabled = CType(sender, CheckBox).Checked
        RaiseEvent EqEnabledChanged(CType(sender, CheckBox))
    End Sub

    ''' <summary>
    ''' Clicks arrive only while the button is visible, which SetSaveOptionVisible controls. The
    ''' handler stores nothing and only passes the button to subscribers.
    ''' </summary>
    Private Sub btnPlaylistSaveEqSettingsForTracks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlaylistSaveEqSettingsForTracks.Click
        RaiseEvent SavePlaylistClicked(CType(sender, Button))
    End Sub

#End Region

End Class
