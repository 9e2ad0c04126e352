Public Class FormsTests

    <Fact>
    Public Sub ResourcesReadThroughImageResourcesAndUiResourcesAsTheFormsDo()
        ' TextPrintForm / CdRipperForm / the main form read these at InitializeComponent or Load.
        Assert.IsType(Of System.Drawing.Bitmap)(ImageResources.LoadImage1())
        Assert.Equal(New System.Drawing.Size(120, 118), DirectCast(ImageResources.LoadImage9(), System.Drawing.Image).Size)
        Assert.IsType(Of System.Drawing.Bitmap)(UiResources.GetBitmap11())
        Assert.NotNull(UiResources.GetIcon2())
        ' A text resource holds the stand-in token of its hidden key, never a hidden text.
        Assert.Equal(StringDecryptor.DecryptString(493831866), UiResources.GetText1())
    End Sub

    <Fact>
    Public Sub SeparatorCharsDialogStoresItsValueAndItSurvivesReload()
        Dim settings As Global.Mp3TagExpress.My.MySettings = Global.Mp3TagExpress.My.MySettings.Default
        Dim old As String = settings.OptionsGlobalSeperatorChars
        Dim oldSize As System.Drawing.Size = settings.frmLyricsSize
        Try
            settings.frmLyricsSize = New System.Drawing.Size(701, 502)
            Using frm As New frmGlobalSeparatorChars()
                frm.Show()
                Assert.Equal(old, frm.txtSeparatorChars.Text)
                frm.txtSeparatorChars.Text = "+"
                frm.btnSave.PerformClick()     ' stores the setting, saves, and hands it to the tag jobs
            End Using
            Assert.Equal("+", SharedState.SharedValue)
            settings.Reload()
            Assert.Equal("+", settings.OptionsGlobalSeperatorChars)
            Assert.Equal(New System.Drawing.Size(701, 502), settings.frmLyricsSize)
            Assert.False(settings.OptionsListViewFgColor.IsEmpty)   ' an untouched setting keeps its value after Save
        Finally
            settings.OptionsGlobalSeperatorChars = old
            settings.frmLyricsSize = oldSize
            settings.Save()
        End Try
    End Sub

    ''' <summary>
    ''' The error window's Report... opens the report form; closing that form without either button
    ''' sends nothing and opens nothing more.
    ''' </summary>
    <Fact>
    Public Sub ErrorReportFormClosedWithoutAButtonSendsNothing()
        Using handler As New dlgExceptionHandler
            Dim seen As New List(Of Form)
            Dim done As Boolean = False
            Dim closer As New Threading.Thread(
                Sub()
                    While Not done
                        Threading.Thread.Sleep(100)
                        For Each frm As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible AndAlso Not seen.Contains(x)).ToList()
                            seen.Add(frm)
                            frm.Invoke(New MethodInvoker(AddressOf frm.Close))
                        Next
                    End While
                End Sub) With {.IsBackground = True}
            closer.Start()
            GetType(Button).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(handler.btnReportToSupport, New Object() {EventArgs.Empty})
            done = True
            closer.Join()
            Assert.Equal({GetType(dlgExceptionReportError)}, seen.Select(Function(x) x.GetType()).ToArray())
        End Using
    End Sub

End Class
