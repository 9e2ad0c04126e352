''' <summary>
''' Provides a numeric sort for list view columns and an album lookup wrapper around a
''' ZuneAlbumLoader. ListViewItemComparer reads one column of each item as a Decimal and orders by
''' it, reversing the result for descending order. AlbumSearcher builds a new loader for each search
''' and first clears the shared album info with ResetSearchParams. It then runs one load and copies
''' the loader's answers into that album info and into Results, raising eAlertMessage with status
''' text along the way. Callers read the outcome afterwards through GetSearchParams and GetResults.
''' </summary>
Public Class ListViewItemComparer
    Implements IComparer
    Private intItemIndex As Integer
    Private udtOrder As SortOrder
    ''' <summary>
    ''' An itemIndex of 0 sorts on the item's own text, and any other value sorts on that subitem.
    ''' </summary>
    Public Sub New(ByVal itemIndex As Integer, ByVal order As SortOrder)
        intItemIndex = itemIndex
        udtOrder = order
    End Sub
    ''' <summary>
    ''' Because both texts go through CDec, the sort is numeric rather than textual, and text that
    ''' is not a number throws. For example, "10" against "9" compares 10 to 9 and returns 1,
    ''' whereas a string compare would put "10" first.
    ''' </summary>
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer _
    Implements IComparer.Compare
        ' Cast the objects to be compared to ListViewItem objects.
        Dim itemx As ListViewItem = CType(x, ListViewItem)
        Dim itemy As ListViewItem = CType(y, ListViewItem)
        Dim returnValue As Integer

        ' Compare the two items.
        If (intItemIndex = 0) Then
            returnValue = Decimal.Compare(CDec(itemx.Text), CDec(itemy.Text))
        Else
            returnValue = Decimal.Compare(CDec(itemx.SubItems(intItemIndex).Text), _
                    CDec(itemy.SubItems(intItemIndex).Text))
        End If

        ' Determine whether the sort order is descending.
        If (udtOrder = SortOrder.Descending) Then
            ' Invert the value returned by Compare.
            returnValue = -returnValue
        End If

        ' In descending order that same 1 becomes -1, so the larger value sorts first.
        Return returnValue
    End Function
End Class


Friend Class AlbumSearcher

    Public Event eAlertMessage As StatusHandler

    ''' <summary>
    ''' This field is replaced on every search, so the ErrorMessage handler is always attached to
    ''' the newest loader.
    ''' </summary>
    Private WithEvents clsZuneApiGet As ZuneAlbumLoader

    ''' <summary>
    ''' ResetSearchParams does not clear this field, so it keeps an earlier search's value until a
    ''' search assigns it again.
    ''' </summary>
    Public Results As ZuneApi.dsArtistAlbumResults

    Private _albumInfo As ZuneAlbumLoader.AlbumInfo

    Public Sub Reset()

    End Sub

    Public Function GetSearchParams() As ZuneAlbumLoader.AlbumInfo
        Return _albumInfo
    End Function

    Public Function GetResults() As ZuneApi.dsArtistAlbumResults
        Return Results
    End Function

    Private Sub clsZuneApiGet_ErrorMessage(ByVal stoMessage As String) Handles clsZuneApiGet.ErrorMessage

    End Sub

    ''' <summary>
    ''' This method loads by bar code ID and count. It fills the album info and Results only when
    ''' the loader reports the album as available. Otherwise it returns False, leaving the album
    ''' info reset and Results unchanged.
    ''' </summary>
    Public Function SearchArtistAlbums(ByVal stoBarCodeID As String, ByVal lngCount As Integer) As Boolean
        clsZuneApiGet = New ZuneAlbumLoader
        ResetSearchParams()

        clsZuneApiGet.LoadAlbumDetails(stoBarCodeID, lngCount)

        If clsZuneApiGet.GetAvailability() Then
            _albumInfo.IsAvailable = clsZuneApiGet.GetAvailability()
            _albumInfo.IsExplicit = clsZuneApiGet.GetExplicitContent()
            _albumInfo.TrackCount = clsZuneApiGet.GetTrackCount()
            _albumInfo.CoverImage = clsZuneApiGet.GetCoverImage()
            _albumInfo.ReleaseDate = clsZuneApiGet.GetAlbumTitle()
            _albumInfo.Copyright = clsZuneApiGet.GetReleaseDate()
            _albumInfo.ArtistName = clsZuneApiGet.GetArtistName()
            _albumInfo.AlbumTitle = clsZuneApiGet.GetPrimaryGenre()
            _albumInfo.Description = clsZuneApiGet.GetArtworkUrl()
            _albumInfo.Label = String.Empty
            _albumInfo.Genre = String.Empty
            _albumInfo.ArtworkUrl = String.Empty
            _albumInfo.Tracks = clsZuneApiGet.GetTracks()

            Results = clsZuneApiGet.GetArtistAlbums()
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Results is assigned whether or not the lookup finds anything. Success here means only that
    ''' the loader returned a non-Nothing result set.
    ''' </summary>
    Public Function LoadAlbums(ByVal stoArtistName As String) As Boolean
        clsZuneApiGet = New ZuneAlbumLoader
        ResetSearchParams()

        RaiseEvent eAlertMessage("Zune Search artist " & stoArtistName)

        clsZuneApiGet.LoadArtistAlbums(stoArtistName)
        Results = clsZuneApiGet.GetArtistAlbums()

        If Results IsNot Nothing Then
            RaiseEvent eAlertMessage("" & Results.GetTables()("").Rows.Count.ToString() & "")
        Else
            RaiseEvent eAlertMessage("Zune Search artist not found")
        End If
        Return Results IsNot Nothing
    End Function

    ''' <summary>
    ''' This method follows the same steps as SearchArtistAlbums, but searches by artist and album
    ''' name. It also raises a status message on both the success path and the failure path.
    ''' </summary>
    Public Function SearchAlbums(ByVal stoArtistName As String, ByVal stoAlbumname As String) As Boolean
        clsZuneApiGet = New ZuneAlbumLoader
        ResetSearchParams()

        RaiseEvent eAlertMessage("Zune Search Album " & stoAlbumname & " from " & stoArtistName)

        clsZuneApiGet.LoadAlbumFromSearch(stoArtistName, stoAlbumname)

        If clsZuneApiGet.GetAvailability() Then
            _albumInfo.IsAvailable = clsZuneApiGet.GetAvailability()
            _albumInfo.IsExplicit = clsZuneApiGet.GetExplicitContent()
            _albumInfo.TrackCount = clsZuneApiGet.GetTrackCount()
            _albumInfo.CoverImage = clsZuneApiGet.GetCoverImage()
            _albumInfo.ReleaseDate = clsZuneApiGet.GetAlbumTitle()
            _albumInfo.Copyright = clsZuneApiGet.GetReleaseDate()
            _albumInfo.ArtistName = clsZuneApiGet.GetArtistName()
            _albumInfo.AlbumTitle = clsZuneApiGet.GetPrimaryGenre()
            _albumInfo.Description = clsZuneApiGet.GetArtworkUrl()
            _albumInfo.Label = String.Empty
            _albumInfo.Genre = String.Empty
            _albumInfo.ArtworkUrl = String.Empty
            _albumInfo.Tracks = clsZuneApiGet.GetTracks()

            Results = clsZuneApiGet.GetArtistAlbums()

            RaiseEvent eAlertMessage("" & stoAlbumname & "" & stoArtistName)
            Return True
        End If

        RaiseEvent eAlertMessage("" & stoAlbumname & "" & stoArtistName)
        Return False
    End Function

    ''' <summary>
    ''' The method puts every flag, count and text back to its default. The track list is emptied in
    ''' place rather than replaced, so any holder of that same list sees it cleared. A Nothing or
    ''' already empty list is left as it is.
    ''' </summary>
    Public Sub ResetSearchParams()
        _albumInfo.IsAvailable = False
        _albumInfo.IsExplicit = False
        _albumInfo.TrackCount = 0
        _albumInfo.CoverImage = Nothing
        _albumInfo.ReleaseDate = String.Empty
        _albumInfo.Copyright = String.Empty
        _albumInfo.ArtistName = String.Empty
        _albumInfo.AlbumTitle = String.Empty
        _albumInfo.Description = String.Empty
        _albumInfo.Label = String.Empty
        _albumInfo.Genre = String.Empty
        _albumInfo.ArtworkUrl = String.Empty

        If _albumInfo.Tracks IsNot Nothing Then
            If _albumInfo.Tracks.Count > 0 Then
                _albumInfo.Tracks.Clear()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handlers of eAlertMessage receive the status text through this signature.
    ''' </summary>
    Public Delegate Sub StatusHandler(ByVal stoMessage As String)

End Class
