''' <summary>
''' Asks the user whether a file that already exists in the target directory should be overwritten,
''' shows details of both the incoming and the existing file, and reports the choice as an integer
''' code. Callers set the path, size and date strings through the properties before the form loads,
''' because the Load handler reads the backing fields only once to fill the labels. Each button
''' stores its code and closes the form, and the caller then reads dlgResult. Window position and
''' tooltip visibility are read from shared settings on load, and the position is written back when
''' the form closes.
''' </summary>
Public Class dlgFileOverwriteConfirm

    ''' <summary>
    ''' Only the button handlers assign this, so it stays 0 if the form is closed any other way,
    ''' such as from the title bar.
    ''' </summary>
    Dim _dialogResult As Integer
    Dim _fileToCopy As String
    Dim _sizeofCopy As String
    Dim _dateOfCopy As String
    Dim _timeOfCopy As String

    Dim _sizeofReplace As String
    Dim _dateOfReplace As String
    Dim _timeOfReplace As String

    ''' <summary>
    ''' Gives callers direct access to the label so they can change its text or appearance from
    ''' outside the form.
    ''' </summary>
    Public Function GetFileToCopyLabel() As Label
        Return lblFileToCopy
    End Function

    Property FullFileName() As String
        Get
            Return _fileToCopy
        End Get
        Set(ByVal value As String)
            _fileToCopy = value
        End Set
    End Property
    Property CopySize() As String
        Get
            Return _sizeofCopy
        End Get
        Set(ByVal value As String)
            _sizeofCopy = value
        End Set
    End Property
    Property CopyDate() As String
        Get
            Return _dateOfCopy
        End Get
        Set(ByVal value As String)
            _dateOfCopy = value
        End Set
    End Property
    Property CopyTime() As String
        Get
            Return _timeOfCopy
        End Get
        Set(ByVal value As String)
            _timeOfCopy = value
        End Set
    End Property

    Property ReplaceSize() As String
        Get
            Return _sizeofReplace
        End Get
        Set(ByVal value As String)
            _sizeofReplace = value
        End Set
    End Property
    Property ReplaceDate() As String
        Get
            Return _dateOfReplace
        End Get
        Set(ByVal value As String)
            _dateOfReplace = value
        End Set
    End Property
    Property ReplaceTime() As String
        Get
            Return _timeOfReplace
        End Get
        Set(ByVal value As String)
            _timeOfReplace = value
        End Set
    End Property
    ReadOnly Property dlgResult() As Integer
        Get
            Return _dialogResult
        End Get
    End Property

    Private Sub dlgFileOverwriteConfirm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ApplySettings()
        ' The message uses only the file name returned for the full path set through FullFileName,
        ' not the whole path.
        txtTargetFileName.Text = "A file already exists in the target directory" & vbCrLf & Utilities.GetFileNameFromPath(_fileToCopy) & vbCrLf

        ' Each label reads "date - size", so a CopyDate of "D" and a CopySize of "S" show "D - S".
        ' The time properties are not part of this text.
        lblFileToCopyDetails.Text = _dateOfCopy & " - " & _sizeofCopy
        lblFileToReplaceDetails.Text = _dateOfReplace & " - " & _sizeofReplace
    End Sub

    ''' <summary>
    ''' FormClosing fires on every close, including the Me.Close calls in the button handlers, so
    ''' the location is saved however the dialog ends.
    ''' </summary>
    Private Sub dlgFileOverwriteConfirm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveSettings()

    End Sub
    Private Sub btnYesToAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYesToAll.Click
        ' The codes are: Yes to All sets 6, No to All 8, Yes 2, No 4 and Make Copies 10. Callers
        ' compare dlgResult against these values.
        _dialogResult = 6
        Me.Close()
    End Sub
    Private Sub btnNoToAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNoToAll.Click
        _dialogResult = 8
        Me.Close()
    End Sub
    Private Sub btnYes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYes.Click
        _dialogResult = 2
        Me.Close()
    End Sub
    Private Sub btnNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNo.Click
        _dialogResult = 4
        Me.Close()
    End Sub
    Private Sub btnMakeCopies_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMakeCopies.Click
        _dialogResult = 10
        Me.Close()
    End Sub
    Private Sub ApplySettings()

        ' Point.IsEmpty is true when both X and Y are 0, which covers the case where no location
        ' has been stored yet. A window that was actually saved at (0,0) is therefore also
        ' centred.
        If SettingsHolder.Settings().dlgFileOverwriteConfirmLocation.IsEmpty Then
            CenterToScreen()
        Else
            Me.Location = SettingsHolder.Settings().dlgFileOverwriteConfirmLocation
        End If

        ToolTip1.Active = SettingsHolder.Settings().OptionsShowToolTips

    End Sub
    Private Sub SaveSettings()
        SettingsHolder.Settings().dlgFileOverwriteConfirmLocation = Me.Location
        ' The settings are persisted each time the dialog closes, not only when the application
        ' exits.
        SettingsHolder.Settings().Save()
    End Sub
End Class
