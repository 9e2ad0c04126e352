''' <summary>
''' Moves main-window preferences between SettingsHolder.Settings and the controls of
''' AppGlobals.MainForm. For a preference to survive a restart, SaveViewToSettings must store it
''' from the same control that ApplySettingsToView sets, under the same setting.
''' </summary>
Public NotInheritable Class MainFormSettings

    ''' <summary>
    ''' Requires AppGlobals.MainForm to exist with its columns, menu items, players and equalizer
    ''' forms already created, since every line uses them. Values are applied as stored, with no
    ''' range checks on widths, indices, volume or equalizer levels.
    ''' </summary>
    Public Sub ApplySettingsToView()
        ' These three columns are always set to width 0 and have no visibility, width or index
        ' setting, so they never show after settings are applied.
        AppGlobals.MainForm._playerFullFileNameColumn.Width = 0
        ' In the player list, only _playerFileNameColumn gets a stored width, later in this
        ' method. This column and _playerFullFileNameColumn have no setting at all, so
        ' SaveViewToSettings never reads them and they are set to 0 again on every apply.
        AppGlobals.MainForm._playerCustomEqSettingsColumn.Width = 0
        ' This column belongs to the auto-lookup list, but it has no colAutoLookup width or index
        ' setting below. It therefore stays at 0, and this method never sets its position.
        AppGlobals.MainForm._autoLookupFullFileNameColumn.Width = 0
        ' A hidden column gets width 0, but its stored width is left alone, so turning the column
        ' back on restores its last width. SaveViewToSettings keeps this working by skipping
        ' hidden columns; both methods must test the same visibility flag for each column.
        If SettingsHolder.Settings.colTaggingListViewVisibleStatus Then
            ' Worked case for the Status column: with the flag True and a stored width of 120, the
            ' column becomes 120 wide. With the flag False it becomes 0, while
            ' colTaggingListViewWidthStatus still holds 120 for the next time the flag is turned
            ' on. The twenty-three blocks that follow repeat this pattern, each with its own flag
            ' and width.
            AppGlobals.MainForm._taggingStatusColumn.Width = SettingsHolder.Settings.colTaggingListViewWidthStatus
        Else
            AppGlobals.MainForm._taggingStatusColumn.Width = 0
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleFileName Then
            AppGlobals.MainForm._taggingFileNameColumn.Width = SettingsHolder.Settings.colTaggingListViewWidthFileName
        Else
            AppGlobals.MainForm._taggingFileNameColumn.Width = 0
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleHasArtwork Then
            AppGlobals.MainForm._taggingHasArtworkColumn.Width = SettingsHolder.Settings.colTaggingListViewWidthHasArtwork
        Else
            AppGlobals.MainForm._taggingHasArtworkColumn.Width = 0
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleArtist Then
            AppGlobals.MainForm._taggingArtistColumn.Width = SettingsHolder.Settings.colTaggingListViewWidthArtist
        Else
            AppGlobals.MainForm._taggingArtistColumn.Width = 0
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleAlbumArtist Then
            AppGlobals.MainForm._taggingAlbumArtistColumn.Width = SettingsHolder.Settings.colTaggingListViewWidthAlbumArtist
        Else
            AppGlobals.MainForm._taggingAlbumArtistColumn.Width = 0
        End If


        ' The pattern continues unchanged from Composers onward. Each block reads its own Visible
        ' and Width pair. Adding a column therefore means adding a block here, a matching block in
        ' SaveViewToSettings, and defaults for its Visible, Width and Index settings in
        ' ResetDefaultSettings.
        If SettingsHolder.Settings.colTaggingListViewVisibleComposers Then
            AppGlobals.MainForm._taggingComposersColumn.Width = SettingsHolder.Settings.colTaggingListViewWidthComposers
        Else
            AppGlobals.MainForm._taggingComposersColumn.Width = 0
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleAlbum Then
            AppGlobals.MainForm._taggingAlbumColumn.Width = SettingsHolder.Settings.colTaggingListViewWidthAlbum
        Else
            AppGlobals.MainForm._taggingAlbumColumn.Width = 0
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleDiscNumber Then
            AppGlobals.MainForm._taggingDiscNumberColumn.Width = SettingsHolder.Settings.colTaggingListViewWidthDiscNumber
        Else
            AppGlobals.MainForm._taggingDiscNumberColumn.Width = 0
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleTrackNumber Then
            AppGlobals.MainForm._taggingTrackNumberColumn.Width = SettingsHolder.Settings.colTaggingListViewWidthTrackNumber
        Else
            AppGlobals.MainForm._taggingTrackNumberColumn.Width = 0
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleTitle Then
            AppGlobals.MainForm._taggingTitleColumn.Width = SettingsHolder.Settings.colTaggingListViewWidthTitle
        Else
            AppGlobals.MainForm._taggingTitleColumn.Width = 0
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleTime Then
            AppGlobals.MainForm._taggingTimeColumn.Width = SettingsHolder.Settings.colTaggingListViewWidthTime
        Else
            AppGlobals.MainForm._taggingTimeColumn.Width = 0
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleHasLyrics Then
            AppGlobals.MainForm._taggingHasLyricsColumn.Width = SettingsHolder.Settings.colTaggingListViewWidthHasLyrics
        Else
            AppGlobals.MainForm._taggingHasLyricsColumn.Width = 0
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleYear Then
            AppGlobals.MainForm._taggingYearColumn.Width = SettingsHolder.Settings.colTaggingListViewWidthYear
        Else
            AppGlobals.MainForm._taggingYearColumn.Width = 0
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleV1Genre Then
            AppGlobals.MainForm._taggingV1GenreColumn.Width = SettingsHolder.Settings.colTaggingListViewWidthV1Genre
        Else
            AppGlobals.MainForm._taggingV1GenreColumn.Width = 0
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleV2Genre Then
            AppGlobals.MainForm._taggingV2GenreColumn.Width = SettingsHolder.Settings.colTaggingListViewWidthV2Genre
        Else
            AppGlobals.MainForm._taggingV2GenreColumn.Width = 0
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleGrouping Then
            AppGlobals.MainForm._taggingGroupingColumn.Width = SettingsHolder.Settings.colTaggingListViewWidthGrouping
        Else
            AppGlobals.MainForm._taggingGroupingColumn.Width = 0
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleBPM Then
            AppGlobals.MainForm._taggingBpmColumn.Width = SettingsHolder.Settings.colTaggingListViewWidthBPM
        Else
            AppGlobals.MainForm._taggingBpmColumn.Width = 0
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleID3TagVer Then
            AppGlobals.MainForm._taggingId3TagVersionColumn.Width = SettingsHolder.Settings.colTaggingListViewWidthID3TagVer
        Else
            AppGlobals.MainForm._taggingId3TagVersionColumn.Width = 0
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleBitRate Then
            AppGlobals.MainForm._taggingBitRateColumn.Width = SettingsHolder.Settings.colTaggingListViewWidthBitRate
        Else
            AppGlobals.MainForm._taggingBitRateColumn.Width = 0
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleFrequency Then
            AppGlobals.MainForm._taggingFrequencyColumn.Width = SettingsHolder.Settings.colTaggingListViewWidthFrequency
        Else
            AppGlobals.MainForm._taggingFrequencyColumn.Width = 0
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleChannels Then
            AppGlobals.MainForm._taggingAudioChannelsColumn.Width = SettingsHolder.Settings.colTaggingListViewWidthChannels
        Else
            AppGlobals.MainForm._taggingAudioChannelsColumn.Width = 0
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleFileDate Then
            AppGlobals.MainForm._taggingFileDateColumn.Width = SettingsHolder.Settings.colTaggingListViewWidthFileDate
        Else
            AppGlobals.MainForm._taggingFileDateColumn.Width = 0
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleFileSize Then
            AppGlobals.MainForm._taggingFileSizeColumn.Width = SettingsHolder.Settings.colTaggingListViewWidthFileSize
        Else
            AppGlobals.MainForm._taggingFileSizeColumn.Width = 0
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleComments Then
            AppGlobals.MainForm._taggingCommentsColumn.Width = SettingsHolder.Settings.colTaggingListViewWidthComments
        Else
            AppGlobals.MainForm._taggingCommentsColumn.Width = 0
        End If

        ' Each assignment to DisplayIndex moves that column and shifts the others. The final order
        ' therefore depends on the order of these lines as well as on the stored values. For a
        ' saved order to come back unchanged, the stored indices must be distinct and each must be
        ' a valid position in the list.
        AppGlobals.MainForm._taggingStatusColumn.DisplayIndex = SettingsHolder.Settings.colTaggingListViewIndexStatus
        ' Under the reset defaults, Status takes 3 and FileName takes 4, and the twenty-four
        ' tagging positions span 3 to 26 with no value repeated. This method gives no DisplayIndex
        ' to _taggingFullFileNameColumn or _taggingIsRowHeaderColumn, and no default puts a
        ' tagging column at 0, 1 or 2.
        AppGlobals.MainForm._taggingFileNameColumn.DisplayIndex = SettingsHolder.Settings.colTaggingListViewIndexFileName
        AppGlobals.MainForm._taggingHasArtworkColumn.DisplayIndex = SettingsHolder.Settings.colTaggingListViewIndexHasArtwork
        AppGlobals.MainForm._taggingArtistColumn.DisplayIndex = SettingsHolder.Settings.colTaggingListViewIndexArtist
        AppGlobals.MainForm._taggingAlbumArtistColumn.DisplayIndex = SettingsHolder.Settings.colTaggingListViewIndexAlbumArtist
        AppGlobals.MainForm._taggingComposersColumn.DisplayIndex = SettingsHolder.Settings.colTaggingListViewIndexComposers
        AppGlobals.MainForm._taggingAlbumColumn.DisplayIndex = SettingsHolder.Settings.colTaggingListViewIndexAlbum
        AppGlobals.MainForm._taggingDiscNumberColumn.DisplayIndex = SettingsHolder.Settings.colTaggingListViewIndexDiscNumber
        AppGlobals.MainForm._taggingTrackNumberColumn.DisplayIndex = SettingsHolder.Settings.colTaggingListViewIndexTrackNumber
        AppGlobals.MainForm._taggingTitleColumn.DisplayIndex = SettingsHolder.Settings.colTaggingListViewIndexTitle
        AppGlobals.MainForm._taggingTimeColumn.DisplayIndex = SettingsHolder.Settings.colTaggingListViewIndexTime
        AppGlobals.MainForm._taggingHasLyricsColumn.DisplayIndex = SettingsHolder.Settings.colTaggingListViewIndexHasLyrics
        AppGlobals.MainForm._taggingYearColumn.DisplayIndex = SettingsHolder.Settings.colTaggingListViewIndexYear
        AppGlobals.MainForm._taggingV1GenreColumn.DisplayIndex = SettingsHolder.Settings.colTaggingListViewIndexV1Genre
        AppGlobals.MainForm._taggingV2GenreColumn.DisplayIndex = SettingsHolder.Settings.colTaggingListViewIndexV2Genre
        AppGlobals.MainForm._taggingGroupingColumn.DisplayIndex = SettingsHolder.Settings.colTaggingListViewIndexGrouping
        AppGlobals.MainForm._taggingBpmColumn.DisplayIndex = SettingsHolder.Settings.colTaggingListViewIndexBPM
        AppGlobals.MainForm._taggingId3TagVersionColumn.DisplayIndex = SettingsHolder.Settings.colTaggingListViewIndexID3TagVer
        AppGlobals.MainForm._taggingBitRateColumn.DisplayIndex = SettingsHolder.Settings.colTaggingListViewIndexBitRate
        AppGlobals.MainForm._taggingFrequencyColumn.DisplayIndex = SettingsHolder.Settings.colTaggingListViewIndexFrequency
        AppGlobals.MainForm._taggingAudioChannelsColumn.DisplayIndex = SettingsHolder.Settings.colTaggingListViewIndexChannels
        AppGlobals.MainForm._taggingFileDateColumn.DisplayIndex = SettingsHolder.Settings.colTaggingListViewIndexFileDate
        AppGlobals.MainForm._taggingFileSizeColumn.DisplayIndex = SettingsHolder.Settings.colTaggingListViewIndexFileSize
        ' Comments is assigned last here and receives 26 under the reset defaults, the largest of
        ' the stored tagging positions.
        AppGlobals.MainForm._taggingCommentsColumn.DisplayIndex = SettingsHolder.Settings.colTaggingListViewIndexComments

        'Auto Lookup Column Widths
        AppGlobals.MainForm._autoLookupReleasePuidColumn.Width = 22
        ' These widths are fixed with no setting behind them; the time columns set to 0 here are
        ' always hidden.
        AppGlobals.MainForm._taggingFullFileNameColumn.Width = 0

        ' This width is set to 0 even though the row-header menu item is checked from
        ' OptionsShowRowHeadersInTaggingList further down. That menu setting does not change this
        ' width anywhere in this method.
        AppGlobals.MainForm._taggingIsRowHeaderColumn.Width = 0
        ' Like the full-file-name column above it, the lyrics content column has no width or index
        ' setting, so the 0 assigned here is the only value this class ever gives it.
        AppGlobals.MainForm._autoLookupLyricsContentColumn.Width = 0
        ' Each auto-lookup column is kept in the setting of its own name. SaveViewToSettings
        ' must use exactly the same pairs, or widths move to other columns on each run.
        AppGlobals.MainForm._autoLookupStatusColumn.Width = SettingsHolder.Settings.colAutoLookupWidthStatus
        AppGlobals.MainForm._autoLookupFileNameColumn.Width = SettingsHolder.Settings.colAutoLookupWidthFileName
        AppGlobals.MainForm._autoLookupArtistColumn.Width = SettingsHolder.Settings.colAutoLookupWidthArtist
        AppGlobals.MainForm._autoLookupAlbumColumn.Width = SettingsHolder.Settings.colAutoLookupWidthAlbum
        AppGlobals.MainForm._autoLookupTrackNumberColumn.Width = SettingsHolder.Settings.colAutoLookupWidthTrackNumber
        AppGlobals.MainForm._autoLookupTrackTitleColumn.Width = SettingsHolder.Settings.colAutoLookupWidthTrackTitle
        AppGlobals.MainForm._autoLookupYearColumn.Width = SettingsHolder.Settings.colAutoLookupWidthYear
        AppGlobals.MainForm._autoLookupGenreColumn.Width = SettingsHolder.Settings.colAutoLookupWidthGenre
        AppGlobals.MainForm._autoLookupHasArtworkColumn.Width = SettingsHolder.Settings.colAutoLookupWidthHasArtwork
        AppGlobals.MainForm._autoLookupHasLyricsColumn.Width = SettingsHolder.Settings.colAutoLookupWidthHasLyrics
        AppGlobals.MainForm._autoLookupComposersColumn.Width = SettingsHolder.Settings.colAutoLookupWidthComposers

        ' Positions use the same pairing as the widths above. These columns have no visibility
        ' flag, so every width and index is applied as stored, including a width of 0.
        AppGlobals.MainForm._autoLookupStatusColumn.DisplayIndex = SettingsHolder.Settings.colAutoLookupIndexStatus
        AppGlobals.MainForm._autoLookupFileNameColumn.DisplayIndex = SettingsHolder.Settings.colAutoLookupIndexFileName
        AppGlobals.MainForm._autoLookupArtistColumn.DisplayIndex = SettingsHolder.Settings.colAutoLookupIndexArtist
        AppGlobals.MainForm._autoLookupAlbumColumn.DisplayIndex = SettingsHolder.Settings.colAutoLookupIndexAlbum
        AppGlobals.MainForm._autoLookupTrackNumberColumn.DisplayIndex = SettingsHolder.Settings.colAutoLookupIndexTrackNumber
        AppGlobals.MainForm._autoLookupTrackTitleColumn.DisplayIndex = SettingsHolder.Settings.colAutoLookupIndexTrackTitle
        AppGlobals.MainForm._autoLookupYearColumn.DisplayIndex = SettingsHolder.Settings.colAutoLookupIndexYear
        AppGlobals.MainForm._autoLookupGenreColumn.DisplayIndex = SettingsHolder.Settings.colAutoLookupIndexGenre
        AppGlobals.MainForm._autoLookupHasArtworkColumn.DisplayIndex = SettingsHolder.Settings.colAutoLookupIndexHasArtwork
        AppGlobals.MainForm._autoLookupHasLyricsColumn.DisplayIndex = SettingsHolder.Settings.colAutoLookupIndexHasLyrics
        ' Composers comes last in both the width and the position blocks, in the same order that
        ' SaveViewToSettings reads them back. ResetDefaultSettings writes none of the
        ' colAutoLookup settings, so these widths and positions keep their stored values through a
        ' reset.
        AppGlobals.MainForm._autoLookupComposersColumn.DisplayIndex = SettingsHolder.Settings.colAutoLookupIndexComposers


        ' The file player's volume, equalizer switch and preamp come straight from the stored
        ' values, with no limits applied here. Any range limits are up to the player's own
        ' setters. After a reset these values are volume 50, equalizer enabled and preamp 5.
        AppGlobals.MainForm._audioFilePlayer.SetVolume(SettingsHolder.Settings.AudioPlayerVolume)
        AppGlobals.MainForm._audioFilePlayer.SetEqualizerEnabled(SettingsHolder.Settings.AudioPlayerEqEnabled)
        AppGlobals.MainForm._audioFilePlayer.SetPreamp(SettingsHolder.Settings.AudioPlayerEqMasterGain)
        ' Stored band numbers run 1 to 10, while the player's bands run 0 to 9, so each setting
        ' feeds the band one lower. AudioPlayerEqBand1 goes to band 0 and AudioPlayerEqBand10 goes
        ' to band 9. SaveViewToSettings reads them back with the same offset, so each value
        ' returns to the setting it came from.
        AppGlobals.MainForm._audioFilePlayer.SetBand0Gain(SettingsHolder.Settings.AudioPlayerEqBand1)
        AppGlobals.MainForm._audioFilePlayer.SetBand1Gain(SettingsHolder.Settings.AudioPlayerEqBand2)
        AppGlobals.MainForm._audioFilePlayer.SetBand2Gain(SettingsHolder.Settings.AudioPlayerEqBand3)
        AppGlobals.MainForm._audioFilePlayer.SetBand3Gain(SettingsHolder.Settings.AudioPlayerEqBand4)
        AppGlobals.MainForm._audioFilePlayer.SetBand4Gain(SettingsHolder.Settings.AudioPlayerEqBand5)
        AppGlobals.MainForm._audioFilePlayer.SetBand5Gain(SettingsHolder.Settings.AudioPlayerEqBand6)
        AppGlobals.MainForm._audioFilePlayer.SetBand6Gain(SettingsHolder.Settings.AudioPlayerEqBand7)
        AppGlobals.MainForm._audioFilePlayer.SetBand7Gain(SettingsHolder.Settings.AudioPlayerEqBand8)
        AppGlobals.MainForm._audioFilePlayer.SetBand8Gain(SettingsHolder.Settings.AudioPlayerEqBand9)
        AppGlobals.MainForm._audioFilePlayer.SetBand9Gain(SettingsHolder.Settings.AudioPlayerEqBand10)
        ' The equalizer form is filled from the player rather than from settings, so it shows
        ' whatever the player holds after the lines above. The player must be set first.
        AppGlobals.MainForm._audioEqualizerControl.SetEqEnabled(AppGlobals.MainForm._audioFilePlayer.IsEqualizerEnabled())
        AppGlobals.MainForm._audioEqualizerControl.SetMasterGain(AppGlobals.MainForm._audioFilePlayer.GetPreamp())
        ' The form's bands are numbered 1 to 10 like the settings, so the offset is undone here:
        ' player band 0 fills form band 1, and player band 9 fills form band 10. For example, a
        ' value of 3 stored in AudioPlayerEqBand4 goes to SetBand3Gain, comes back from
        ' GetBand3Gain, and ends in SetBand4Value.
        AppGlobals.MainForm._audioEqualizerControl.SetBand1Value(AppGlobals.MainForm._audioFilePlayer.GetBand0Gain())
        AppGlobals.MainForm._audioEqualizerControl.SetBand2Value(AppGlobals.MainForm._audioFilePlayer.GetBand1Gain())
        AppGlobals.MainForm._audioEqualizerControl.SetBand3Value(AppGlobals.MainForm._audioFilePlayer.GetBand2Gain())
        AppGlobals.MainForm._audioEqualizerControl.SetBand4Value(AppGlobals.MainForm._audioFilePlayer.GetBand3Gain())
        AppGlobals.MainForm._audioEqualizerControl.SetBand5Value(AppGlobals.MainForm._audioFilePlayer.GetBand4Gain())
        AppGlobals.MainForm._audioEqualizerControl.SetBand6Value(AppGlobals.MainForm._audioFilePlayer.GetBand5Gain())
        AppGlobals.MainForm._audioEqualizerControl.SetBand7Value(AppGlobals.MainForm._audioFilePlayer.GetBand6Gain())
        AppGlobals.MainForm._audioEqualizerControl.SetBand8Value(AppGlobals.MainForm._audioFilePlayer.GetBand7Gain())
        AppGlobals.MainForm._audioEqualizerControl.SetBand9Value(AppGlobals.MainForm._audioFilePlayer.GetBand8Gain())
        AppGlobals.MainForm._audioEqualizerControl.SetBand10Value(AppGlobals.MainForm._audioFilePlayer.GetBand9Gain())
        ' The playlist player has its own group of settings, all named with Playlist, apart from
        ' the file player above. Values applied to one player never reach the other, although a
        ' reset gives both groups identical numbers.
        AppGlobals.MainForm._audioPlaylistPlayer.SetVolume(SettingsHolder.Settings.AudioPlayerPlaylistVolume)
        AppGlobals.MainForm._audioPlaylistPlayer.SetEqualizerEnabled(SettingsHolder.Settings.AudioPlayerPlaylistEqEnabled)
        AppGlobals.MainForm._audioPlaylistPlayer.SetPreamp(SettingsHolder.Settings.AudioPlayerPlaylistEqMasterGain)
        ' The same one-lower band offset applies here: AudioPlayerPlaylistEqBand1 sets band 0 and
        ' AudioPlayerPlaylistEqBand10 sets band 9.
        AppGlobals.MainForm._audioPlaylistPlayer.SetBand0Gain(SettingsHolder.Settings.AudioPlayerPlaylistEqBand1)
        AppGlobals.MainForm._audioPlaylistPlayer.SetBand1Gain(SettingsHolder.Settings.AudioPlayerPlaylistEqBand2)
        AppGlobals.MainForm._audioPlaylistPlayer.SetBand2Gain(SettingsHolder.Settings.AudioPlayerPlaylistEqBand3)
        AppGlobals.MainForm._audioPlaylistPlayer.SetBand3Gain(SettingsHolder.Settings.AudioPlayerPlaylistEqBand4)
        AppGlobals.MainForm._audioPlaylistPlayer.SetBand4Gain(SettingsHolder.Settings.AudioPlayerPlaylistEqBand5)
        AppGlobals.MainForm._audioPlaylistPlayer.SetBand5Gain(SettingsHolder.Settings.AudioPlayerPlaylistEqBand6)
        AppGlobals.MainForm._audioPlaylistPlayer.SetBand6Gain(SettingsHolder.Settings.AudioPlayerPlaylistEqBand7)
        AppGlobals.MainForm._audioPlaylistPlayer.SetBand7Gain(SettingsHolder.Settings.AudioPlayerPlaylistEqBand8)
        AppGlobals.MainForm._audioPlaylistPlayer.SetBand8Gain(SettingsHolder.Settings.AudioPlayerPlaylistEqBand9)
        AppGlobals.MainForm._audioPlaylistPlayer.SetBand9Gain(SettingsHolder.Settings.AudioPlayerPlaylistEqBand10)
        ' The playlist player and its equalizer form follow the same order: player first, then the
        ' form from the player.
        AppGlobals.MainForm._playlistEqualizerControl.SetEqEnabled(AppGlobals.MainForm._audioPlaylistPlayer.IsEqualizerEnabled())
        AppGlobals.MainForm._playlistEqualizerControl.SetMasterGain(AppGlobals.MainForm._audioPlaylistPlayer.GetPreamp())
        AppGlobals.MainForm._playlistEqualizerControl.SetBand1Value(AppGlobals.MainForm._audioPlaylistPlayer.GetBand0Gain())
        AppGlobals.MainForm._playlistEqualizerControl.SetBand2Value(AppGlobals.MainForm._audioPlaylistPlayer.GetBand1Gain())
        AppGlobals.MainForm._playlistEqualizerControl.SetBand3Value(AppGlobals.MainForm._audioPlaylistPlayer.GetBand2Gain())
        AppGlobals.MainForm._playlistEqualizerControl.SetBand4Value(AppGlobals.MainForm._audioPlaylistPlayer.GetBand3Gain())
        AppGlobals.MainForm._playlistEqualizerControl.SetBand5Value(AppGlobals.MainForm._audioPlaylistPlayer.GetBand4Gain())
        AppGlobals.MainForm._playlistEqualizerControl.SetBand6Value(AppGlobals.MainForm._audioPlaylistPlayer.GetBand5Gain())
        AppGlobals.MainForm._playlistEqualizerControl.SetBand7Value(AppGlobals.MainForm._audioPlaylistPlayer.GetBand6Gain())
        AppGlobals.MainForm._playlistEqualizerControl.SetBand8Value(AppGlobals.MainForm._audioPlaylistPlayer.GetBand7Gain())
        AppGlobals.MainForm._playlistEqualizerControl.SetBand9Value(AppGlobals.MainForm._audioPlaylistPlayer.GetBand8Gain())
        AppGlobals.MainForm._playlistEqualizerControl.SetBand10Value(AppGlobals.MainForm._audioPlaylistPlayer.GetBand9Gain())
        ' colPlaylistTime takes the width kept under colPlaylistListviewWidthFileName.
        ' SaveViewToSettings stores it back under the same name, and the reset default is 200.
        AppGlobals.MainForm._playerFileNameColumn.Width = SettingsHolder.Settings.colPlaylistListviewWidthFileName
        ' Cleared on every apply and never saved. Only the three tagging paths below survive a
        ' restart.
        AppGlobals.MainForm.Settings.FourthText = String.Empty
        ' AppGlobals.MainForm.Settings is a different object from SettingsHolder.Settings. Its
        ' FirstText, SecondText and ThirdText receive the add-folder, add-file and explorer paths,
        ' and SaveViewToSettings copies them back in the same pairs. After a reset, all three
        ' start empty.
        AppGlobals.MainForm.Settings.FirstText = SettingsHolder.Settings.LastFileIOTaggingAddFolderPath
        AppGlobals.MainForm.Settings.SecondText = SettingsHolder.Settings.LastFileIOTaggingAddFilePath
        AppGlobals.MainForm.Settings.ThirdText = SettingsHolder.Settings.LastFileIOTaggingComputerExplorerPath
        ' SaveViewToSettings reads each of these three menu checks back into the same setting, so
        ' a choice toggled in the menu and then saved is kept. The reset defaults are off, off and
        ' on, in this order.
        AppGlobals.MainForm._mainOptionsAutoClearListMenuItem.Checked = SettingsHolder.Settings.OptionsAutoClearListWhenAddingFiles
        AppGlobals.MainForm._mainOptionsNoTagsOnlyMenuItem.Checked = SettingsHolder.Settings.OptionsNoTagsOnly
        AppGlobals.MainForm._mainOptionsShowRowHeadersMenuItem.Checked = SettingsHolder.Settings.OptionsShowRowHeadersInTaggingList

        ' The three display fonts are assigned to form properties and read back from the same
        ' properties on save. What each property does with its font is up to the form. A reset
        ' builds 8.25-point fonts for the file list and the explorer, and a 12-point font for the
        ' lyrics editor.
        AppGlobals.MainForm.ListViewFont = SettingsHolder.Settings.OptionsDisplayFontTaggingFileList
        AppGlobals.MainForm.BrowserFont = SettingsHolder.Settings.OptionsDisplayFontComputerExplorer
        AppGlobals.MainForm.LyricsFont = SettingsHolder.Settings.OptionsDisplayFontLyricsEditor

        ' A reset turns tool tips on, so after a reset this item starts checked and the tooltip
        ' component on the next line starts active.
        AppGlobals.MainForm._mainOptionsShowToolTipsMenuItem.Checked = SettingsHolder.Settings.OptionsShowToolTips
        ' The tooltip component follows the same setting as the menu item, but only the menu check
        ' is read on save. The menu item's state is therefore the one that persists.
        AppGlobals.MainForm._mainFormToolTip.Active = SettingsHolder.Settings.OptionsShowToolTips
        ' Only the Checked state of these two menu items is set here. Both are saved from the same
        ' items. A reset sets the glow option off and the audio panel option on.
        AppGlobals.MainForm._optionsButtonGlowEffectMenuItem.Checked = SettingsHolder.Settings.OptionsButtonGlowEffectForXP
        AppGlobals.MainForm._mainViewShowAudioPanelMenuItem.Checked = SettingsHolder.Settings.OptionsShowTaggingAudioPanel
        ' The separator is handed out through SharedState.SharedValue and used by the caption
        ' lines below. SaveViewToSettings does not write it back, so it changes only through other
        ' code or a reset.
        SharedState.SharedValue = SettingsHolder.Settings.OptionsGlobalSeperatorChars
        ' Replaces every "-" in the caption with the configured separator. With a separator of
        ' "/", the caption "A - B" becomes "A / B". Once replaced, the caption has no "-" unless
        ' the separator contains one, so running this method again after the separator changes
        ' leaves the caption as it is. With the default "-", nothing changes.
        AppGlobals.MainForm.GroupBoxEditTagArtist.Text = AppGlobals.MainForm.GroupBoxEditTagArtist.Text.Replace("-", SharedState.SharedValue)
        AppGlobals.MainForm.GroupBoxAlbumArtist.Text = AppGlobals.MainForm.GroupBoxAlbumArtist.Text.Replace("-", SharedState.SharedValue)
        AppGlobals.MainForm.GroupBoxEditTagAlbum.Text = AppGlobals.MainForm.GroupBoxEditTagAlbum.Text.Replace("-", SharedState.SharedValue)
        ' Keeps its own caption and replaces the separators in it, like the lines above.
        AppGlobals.MainForm.GroupBoxNewArtistBandTag.Text = AppGlobals.MainForm.GroupBoxNewArtistBandTag.Text.Replace("-", SharedState.SharedValue)
        ' Each call works on the caption's current text, not on a fixed original, so the result
        ' depends on what each caption holds when this method runs.
        AppGlobals.MainForm.GroupBoxReplaceArtistTag.Text = AppGlobals.MainForm.GroupBoxReplaceArtistTag.Text.Replace("-", SharedState.SharedValue)
        AppGlobals.MainForm.GroupBoxTrackName.Text = AppGlobals.MainForm.GroupBoxTrackName.Text.Replace("-", SharedState.SharedValue)

        ' Each of the nine replace checkboxes maps to one setting and is saved back from the same
        ' checkbox. A reset sets all nine settings to True, so after a reset every box starts
        ' checked.
        AppGlobals.MainForm._replaceArtistCheckBox.Checked = SettingsHolder.Settings.MusicFPLookupReplaceArtist
        AppGlobals.MainForm._replaceAlbumCheckBox.Checked = SettingsHolder.Settings.MusicFPLookupReplaceAlbum
        AppGlobals.MainForm._replaceYearCheckBox.Checked = SettingsHolder.Settings.MusicFPLookupReplaceYear
        AppGlobals.MainForm._replaceGenreCheckBox.Checked = SettingsHolder.Settings.MusicFPLookupReplaceGenre
        AppGlobals.MainForm._replaceArtworkCheckBox.Checked = SettingsHolder.Settings.MusicFPLookupReplaceArtwork
        AppGlobals.MainForm._replaceTrackNumCheckBox.Checked = SettingsHolder.Settings.MusicFPLookupReplaceTrackNumber
        AppGlobals.MainForm._replaceTrackTitleCheckBox.Checked = SettingsHolder.Settings.MusicFPLookupReplaceTrackTitle
        AppGlobals.MainForm._replaceComposersCheckBox.Checked = SettingsHolder.Settings.MusicFPLookupReplaceComposers
        AppGlobals.MainForm._replaceLyricsCheckBox.Checked = SettingsHolder.Settings.MusicFPLookupReplaceLyrics
        ' On save, only optionMusicFPLookupOptionsBestGuessResults is read back, so a false
        ' setting is shown by checking optionMusicFPLookupOptionsOneResult instead. The round trip
        ' holds only if checking that option leaves the best-guess option unchecked.
        If SettingsHolder.Settings.MusicFPLookupOptionsBestGuessResults Then
            ' Inside this branch the setting is True, so this assignment always checks the
            ' best-guess option and never assigns False.
            AppGlobals.MainForm._autoLookupBestGuessRadioButton.Checked = SettingsHolder.Settings.MusicFPLookupOptionsBestGuessResults
        Else
            AppGlobals.MainForm._autoLookupDeepScanRadioButton.Checked = True
        End If
        ' Same scheme: only optionMusicFPLookupOptionsAverageArtwork is saved, and checking
        ' optionMusicFPLookupOptionsPickLargest stands for false.
        If SettingsHolder.Settings.MusicFPLookupOptionsAverageArtwork Then
            ' As with best guess, the setting is True inside this branch, so this line always
            ' checks the averaging option.
            AppGlobals.MainForm._autoLookupArtworkAverageRadioButton.Checked = SettingsHolder.Settings.MusicFPLookupOptionsAverageArtwork
        Else
            AppGlobals.MainForm._autoLookupArtworkHqRadioButton.Checked = True
        End If
        ' Saved from the same checkbox. A reset turns auto-save off.
        AppGlobals.MainForm._autoSaveCheckBox.Checked = SettingsHolder.Settings.MusicFPLookupOptionsAutoSaveChanges
    End Sub


    ''' <summary>
    ''' Copies the current window state into SettingsHolder.Settings only. Nothing here calls Save,
    ''' so the values reach storage only when the caller saves them.
    ''' </summary>
    Public Sub SaveViewToSettings()
        ' Widths are written back only for visible columns. A hidden column sits at width 0 from
        ' ApplySettingsToView, and storing that 0 would lose the width it should get back when
        ' shown again.
        If SettingsHolder.Settings.colTaggingListViewVisibleStatus Then
            SettingsHolder.Settings.colTaggingListViewWidthStatus = AppGlobals.MainForm._taggingStatusColumn.Width
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleFileName Then
            ' Worked case: if FileName is visible and the user has dragged it to 210, 210 is
            ' stored. If it is hidden, its width is 0 and the stored value, for instance 250 from
            ' a reset, stays as it was.
            SettingsHolder.Settings.colTaggingListViewWidthFileName = AppGlobals.MainForm._taggingFileNameColumn.Width
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleHasArtwork Then
            SettingsHolder.Settings.colTaggingListViewWidthHasArtwork = AppGlobals.MainForm._taggingHasArtworkColumn.Width
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleArtist Then
            SettingsHolder.Settings.colTaggingListViewWidthArtist = AppGlobals.MainForm._taggingArtistColumn.Width
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleAlbumArtist Then
            SettingsHolder.Settings.colTaggingListViewWidthAlbumArtist = AppGlobals.MainForm._taggingAlbumArtistColumn.Width
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleComposers Then
            SettingsHolder.Settings.colTaggingListViewWidthComposers = AppGlobals.MainForm._taggingComposersColumn.Width
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleAlbum Then
            SettingsHolder.Settings.colTaggingListViewWidthAlbum = AppGlobals.MainForm._taggingAlbumColumn.Width
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleDiscNumber Then
            SettingsHolder.Settings.colTaggingListViewWidthDiscNumber = AppGlobals.MainForm._taggingDiscNumberColumn.Width
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleTrackNumber Then
            SettingsHolder.Settings.colTaggingListViewWidthTrackNumber = AppGlobals.MainForm._taggingTrackNumberColumn.Width
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleTitle Then
            SettingsHolder.Settings.colTaggingListViewWidthTitle = AppGlobals.MainForm._taggingTitleColumn.Width
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleTime Then
            SettingsHolder.Settings.colTaggingListViewWidthTime = AppGlobals.MainForm._taggingTimeColumn.Width
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleHasLyrics Then
            SettingsHolder.Settings.colTaggingListViewWidthHasLyrics = AppGlobals.MainForm._taggingHasLyricsColumn.Width
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleYear Then
            SettingsHolder.Settings.colTaggingListViewWidthYear = AppGlobals.MainForm._taggingYearColumn.Width
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleV1Genre Then
            SettingsHolder.Settings.colTaggingListViewWidthV1Genre = AppGlobals.MainForm._taggingV1GenreColumn.Width
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleV2Genre Then
            SettingsHolder.Settings.colTaggingListViewWidthV2Genre = AppGlobals.MainForm._taggingV2GenreColumn.Width
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleGrouping Then
            SettingsHolder.Settings.colTaggingListViewWidthGrouping = AppGlobals.MainForm._taggingGroupingColumn.Width
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleBPM Then
            SettingsHolder.Settings.colTaggingListViewWidthBPM = AppGlobals.MainForm._taggingBpmColumn.Width
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleID3TagVer Then
            SettingsHolder.Settings.colTaggingListViewWidthID3TagVer = AppGlobals.MainForm._taggingId3TagVersionColumn.Width
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleBitRate Then
            SettingsHolder.Settings.colTaggingListViewWidthBitRate = AppGlobals.MainForm._taggingBitRateColumn.Width
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleFrequency Then
            SettingsHolder.Settings.colTaggingListViewWidthFrequency = AppGlobals.MainForm._taggingFrequencyColumn.Width
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleChannels Then
            SettingsHolder.Settings.colTaggingListViewWidthChannels = AppGlobals.MainForm._taggingAudioChannelsColumn.Width
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleFileDate Then
            SettingsHolder.Settings.colTaggingListViewWidthFileDate = AppGlobals.MainForm._taggingFileDateColumn.Width
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleFileSize Then
            SettingsHolder.Settings.colTaggingListViewWidthFileSize = AppGlobals.MainForm._taggingFileSizeColumn.Width
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleComments Then
            ' Comments closes the list here as it does in ApplySettingsToView. Both methods cover
            ' the same twenty-four columns with the same Visible flags, which is what keeps the
            ' widths of hidden columns intact.
            SettingsHolder.Settings.colTaggingListViewWidthComments = AppGlobals.MainForm._taggingCommentsColumn.Width
        End If


        ' Positions are saved for hidden columns too, so a hidden column keeps its place when
        ' shown again.
        SettingsHolder.Settings.colTaggingListViewIndexStatus = AppGlobals.MainForm._taggingStatusColumn.DisplayIndex
        SettingsHolder.Settings.colTaggingListViewIndexFileName = AppGlobals.MainForm._taggingFileNameColumn.DisplayIndex
        SettingsHolder.Settings.colTaggingListViewIndexHasArtwork = AppGlobals.MainForm._taggingHasArtworkColumn.DisplayIndex
        SettingsHolder.Settings.colTaggingListViewIndexArtist = AppGlobals.MainForm._taggingArtistColumn.DisplayIndex
        SettingsHolder.Settings.colTaggingListViewIndexAlbumArtist = AppGlobals.MainForm._taggingAlbumArtistColumn.DisplayIndex
        SettingsHolder.Settings.colTaggingListViewIndexComposers = AppGlobals.MainForm._taggingComposersColumn.DisplayIndex
        SettingsHolder.Settings.colTaggingListViewIndexAlbum = AppGlobals.MainForm._taggingAlbumColumn.DisplayIndex
        SettingsHolder.Settings.colTaggingListViewIndexDiscNumber = AppGlobals.MainForm._taggingDiscNumberColumn.DisplayIndex
        SettingsHolder.Settings.colTaggingListViewIndexTrackNumber = AppGlobals.MainForm._taggingTrackNumberColumn.DisplayIndex
        SettingsHolder.Settings.colTaggingListViewIndexTitle = AppGlobals.MainForm._taggingTitleColumn.DisplayIndex
        SettingsHolder.Settings.colTaggingListViewIndexTime = AppGlobals.MainForm._taggingTimeColumn.DisplayIndex
        SettingsHolder.Settings.colTaggingListViewIndexHasLyrics = AppGlobals.MainForm._taggingHasLyricsColumn.DisplayIndex
        SettingsHolder.Settings.colTaggingListViewIndexYear = AppGlobals.MainForm._taggingYearColumn.DisplayIndex
        SettingsHolder.Settings.colTaggingListViewIndexV1Genre = AppGlobals.MainForm._taggingV1GenreColumn.DisplayIndex
        SettingsHolder.Settings.colTaggingListViewIndexV2Genre = AppGlobals.MainForm._taggingV2GenreColumn.DisplayIndex
        SettingsHolder.Settings.colTaggingListViewIndexGrouping = AppGlobals.MainForm._taggingGroupingColumn.DisplayIndex
        SettingsHolder.Settings.colTaggingListViewIndexBPM = AppGlobals.MainForm._taggingBpmColumn.DisplayIndex
        SettingsHolder.Settings.colTaggingListViewIndexID3TagVer = AppGlobals.MainForm._taggingId3TagVersionColumn.DisplayIndex
        SettingsHolder.Settings.colTaggingListViewIndexBitRate = AppGlobals.MainForm._taggingBitRateColumn.DisplayIndex
        SettingsHolder.Settings.colTaggingListViewIndexFrequency = AppGlobals.MainForm._taggingFrequencyColumn.DisplayIndex
        SettingsHolder.Settings.colTaggingListViewIndexChannels = AppGlobals.MainForm._taggingAudioChannelsColumn.DisplayIndex
        SettingsHolder.Settings.colTaggingListViewIndexFileDate = AppGlobals.MainForm._taggingFileDateColumn.DisplayIndex
        SettingsHolder.Settings.colTaggingListViewIndexFileSize = AppGlobals.MainForm._taggingFileSizeColumn.DisplayIndex
        ' These values capture the live column order, including any reordering by the user since
        ' the last apply. ApplySettingsToView assigns them back in this same column order.
        SettingsHolder.Settings.colTaggingListViewIndexComments = AppGlobals.MainForm._taggingCommentsColumn.DisplayIndex

        'Save Column widths and display index for auto lookup screen
        SettingsHolder.Settings.colAutoLookupWidthStatus = AppGlobals.MainForm._autoLookupStatusColumn.Width
        ' Uses the same column-to-setting pairs as ApplySettingsToView. A change on one side must
        ' be made on the other.
        SettingsHolder.Settings.colAutoLookupWidthFileName = AppGlobals.MainForm._autoLookupFileNameColumn.Width
        SettingsHolder.Settings.colAutoLookupWidthArtist = AppGlobals.MainForm._autoLookupArtistColumn.Width
        SettingsHolder.Settings.colAutoLookupWidthAlbum = AppGlobals.MainForm._autoLookupAlbumColumn.Width
        SettingsHolder.Settings.colAutoLookupWidthTrackNumber = AppGlobals.MainForm._autoLookupTrackNumberColumn.Width
        SettingsHolder.Settings.colAutoLookupWidthTrackTitle = AppGlobals.MainForm._autoLookupTrackTitleColumn.Width
        SettingsHolder.Settings.colAutoLookupWidthYear = AppGlobals.MainForm._autoLookupYearColumn.Width
        SettingsHolder.Settings.colAutoLookupWidthGenre = AppGlobals.MainForm._autoLookupGenreColumn.Width
        SettingsHolder.Settings.colAutoLookupWidthHasArtwork = AppGlobals.MainForm._autoLookupHasArtworkColumn.Width
        SettingsHolder.Settings.colAutoLookupWidthHasLyrics = AppGlobals.MainForm._autoLookupHasLyricsColumn.Width
        SettingsHolder.Settings.colAutoLookupWidthComposers = AppGlobals.MainForm._autoLookupComposersColumn.Width

        ' Display positions use the same pairs as in ApplySettingsToView.
        SettingsHolder.Settings.colAutoLookupIndexStatus = AppGlobals.MainForm._autoLookupStatusColumn.DisplayIndex
        SettingsHolder.Settings.colAutoLookupIndexFileName = AppGlobals.MainForm._autoLookupFileNameColumn.DisplayIndex
        SettingsHolder.Settings.colAutoLookupIndexArtist = AppGlobals.MainForm._autoLookupArtistColumn.DisplayIndex
        SettingsHolder.Settings.colAutoLookupIndexAlbum = AppGlobals.MainForm._autoLookupAlbumColumn.DisplayIndex
        SettingsHolder.Settings.colAutoLookupIndexTrackNumber = AppGlobals.MainForm._autoLookupTrackNumberColumn.DisplayIndex
        SettingsHolder.Settings.colAutoLookupIndexTrackTitle = AppGlobals.MainForm._autoLookupTrackTitleColumn.DisplayIndex
        SettingsHolder.Settings.colAutoLookupIndexYear = AppGlobals.MainForm._autoLookupYearColumn.DisplayIndex
        SettingsHolder.Settings.colAutoLookupIndexGenre = AppGlobals.MainForm._autoLookupGenreColumn.DisplayIndex
        SettingsHolder.Settings.colAutoLookupIndexHasArtwork = AppGlobals.MainForm._autoLookupHasArtworkColumn.DisplayIndex
        SettingsHolder.Settings.colAutoLookupIndexHasLyrics = AppGlobals.MainForm._autoLookupHasLyricsColumn.DisplayIndex
        ' Unlike the tagging list, the auto-lookup columns have no visibility test. A column the
        ' user has shrunk to 0 is stored as 0 and applied as 0 on the next start.
        SettingsHolder.Settings.colAutoLookupIndexComposers = AppGlobals.MainForm._autoLookupComposersColumn.DisplayIndex


        ' Volume and equalizer values are read from the players, not from the equalizer forms. A
        ' value shown in a form but not passed on to its player is not saved.
        SettingsHolder.Settings.AudioPlayerVolume = AppGlobals.MainForm._audioFilePlayer.GetVolume()
        SettingsHolder.Settings.AudioPlayerEqEnabled = AppGlobals.MainForm._audioFilePlayer.IsEqualizerEnabled()
        SettingsHolder.Settings.AudioPlayerEqMasterGain = AppGlobals.MainForm._audioFilePlayer.GetPreamp()
        ' The band offset from ApplySettingsToView is mirrored here: player band 0 goes to
        ' AudioPlayerEqBand1 and band 9 goes to AudioPlayerEqBand10.
        SettingsHolder.Settings.AudioPlayerEqBand1 = AppGlobals.MainForm._audioFilePlayer.GetBand0Gain()
        SettingsHolder.Settings.AudioPlayerEqBand2 = AppGlobals.MainForm._audioFilePlayer.GetBand1Gain()
        SettingsHolder.Settings.AudioPlayerEqBand3 = AppGlobals.MainForm._audioFilePlayer.GetBand2Gain()
        SettingsHolder.Settings.AudioPlayerEqBand4 = AppGlobals.MainForm._audioFilePlayer.GetBand3Gain()
        SettingsHolder.Settings.AudioPlayerEqBand5 = AppGlobals.MainForm._audioFilePlayer.GetBand4Gain()
        SettingsHolder.Settings.AudioPlayerEqBand6 = AppGlobals.MainForm._audioFilePlayer.GetBand5Gain()
        SettingsHolder.Settings.AudioPlayerEqBand7 = AppGlobals.MainForm._audioFilePlayer.GetBand6Gain()
        SettingsHolder.Settings.AudioPlayerEqBand8 = AppGlobals.MainForm._audioFilePlayer.GetBand7Gain()
        SettingsHolder.Settings.AudioPlayerEqBand9 = AppGlobals.MainForm._audioFilePlayer.GetBand8Gain()
        SettingsHolder.Settings.AudioPlayerEqBand10 = AppGlobals.MainForm._audioFilePlayer.GetBand9Gain()
        ' The playlist player is saved into its own Playlist settings with the same offset,
        ' independent of the file player above. Its bands 0 to 9 map to AudioPlayerPlaylistEqBand1
        ' through AudioPlayerPlaylistEqBand10.
        SettingsHolder.Settings.AudioPlayerPlaylistVolume = AppGlobals.MainForm._audioPlaylistPlayer.GetVolume()
        SettingsHolder.Settings.AudioPlayerPlaylistEqEnabled = AppGlobals.MainForm._audioPlaylistPlayer.IsEqualizerEnabled()
        SettingsHolder.Settings.AudioPlayerPlaylistEqMasterGain = AppGlobals.MainForm._audioPlaylistPlayer.GetPreamp()
        SettingsHolder.Settings.AudioPlayerPlaylistEqBand1 = AppGlobals.MainForm._audioPlaylistPlayer.GetBand0Gain()
        SettingsHolder.Settings.AudioPlayerPlaylistEqBand2 = AppGlobals.MainForm._audioPlaylistPlayer.GetBand1Gain()
        SettingsHolder.Settings.AudioPlayerPlaylistEqBand3 = AppGlobals.MainForm._audioPlaylistPlayer.GetBand2Gain()
        SettingsHolder.Settings.AudioPlayerPlaylistEqBand4 = AppGlobals.MainForm._audioPlaylistPlayer.GetBand3Gain()
        SettingsHolder.Settings.AudioPlayerPlaylistEqBand5 = AppGlobals.MainForm._audioPlaylistPlayer.GetBand4Gain()
        SettingsHolder.Settings.AudioPlayerPlaylistEqBand6 = AppGlobals.MainForm._audioPlaylistPlayer.GetBand5Gain()
        SettingsHolder.Settings.AudioPlayerPlaylistEqBand7 = AppGlobals.MainForm._audioPlaylistPlayer.GetBand6Gain()
        SettingsHolder.Settings.AudioPlayerPlaylistEqBand8 = AppGlobals.MainForm._audioPlaylistPlayer.GetBand7Gain()
        SettingsHolder.Settings.AudioPlayerPlaylistEqBand9 = AppGlobals.MainForm._audioPlaylistPlayer.GetBand8Gain()
        SettingsHolder.Settings.AudioPlayerPlaylistEqBand10 = AppGlobals.MainForm._audioPlaylistPlayer.GetBand9Gain()
        ' This width is saved with no visibility test, so whatever width the column has, 0
        ' included, comes back on the next apply.
        SettingsHolder.Settings.colPlaylistListviewWidthFileName = AppGlobals.MainForm._playerFileNameColumn.Width
        ' LastFileIOPath has no setting and is not saved; ApplySettingsToView resets it to empty
        ' instead.
        SettingsHolder.Settings.LastFileIOTaggingAddFolderPath = AppGlobals.MainForm.Settings.FirstText
        SettingsHolder.Settings.LastFileIOTaggingAddFilePath = AppGlobals.MainForm.Settings.SecondText
        SettingsHolder.Settings.LastFileIOTaggingComputerExplorerPath = AppGlobals.MainForm.Settings.ThirdText
        ' Each menu check goes back into the setting it was applied from, which keeps the round
        ' trip for each option closed.
        SettingsHolder.Settings.OptionsAutoClearListWhenAddingFiles = AppGlobals.MainForm._mainOptionsAutoClearListMenuItem.Checked
        SettingsHolder.Settings.OptionsNoTagsOnly = AppGlobals.MainForm._mainOptionsNoTagsOnlyMenuItem.Checked
        SettingsHolder.Settings.OptionsShowRowHeadersInTaggingList = AppGlobals.MainForm._mainOptionsShowRowHeadersMenuItem.Checked

        ' The fonts are read from the same form properties that ApplySettingsToView assigned, so a
        ' font chosen in the running window is the one the next start applies.
        SettingsHolder.Settings.OptionsDisplayFontTaggingFileList = AppGlobals.MainForm.ListViewFont
        SettingsHolder.Settings.OptionsDisplayFontComputerExplorer = AppGlobals.MainForm.BrowserFont
        SettingsHolder.Settings.OptionsDisplayFontLyricsEditor = AppGlobals.MainForm.LyricsFont

        SettingsHolder.Settings.OptionsShowToolTips = AppGlobals.MainForm._mainOptionsShowToolTipsMenuItem.Checked

        ' Both menu checks are saved from the items that ApplySettingsToView checks, one setting
        ' per item.
        SettingsHolder.Settings.OptionsButtonGlowEffectForXP = AppGlobals.MainForm._optionsButtonGlowEffectMenuItem.Checked
        SettingsHolder.Settings.OptionsShowTaggingAudioPanel = AppGlobals.MainForm._mainViewShowAudioPanelMenuItem.Checked
        '
        '
        'Save Music Fingerprint FORM SETTINGS
        SettingsHolder.Settings.MusicFPLookupReplaceArtist = AppGlobals.MainForm._replaceArtistCheckBox.Checked
        ' Each replace checkbox is saved to the setting that ApplySettingsToView read for it, and
        ' the nine pairs match one to one.
        SettingsHolder.Settings.MusicFPLookupReplaceAlbum = AppGlobals.MainForm._replaceAlbumCheckBox.Checked
        SettingsHolder.Settings.MusicFPLookupReplaceYear = AppGlobals.MainForm._replaceYearCheckBox.Checked
        SettingsHolder.Settings.MusicFPLookupReplaceGenre = AppGlobals.MainForm._replaceGenreCheckBox.Checked
        SettingsHolder.Settings.MusicFPLookupReplaceArtwork = AppGlobals.MainForm._replaceArtworkCheckBox.Checked
        SettingsHolder.Settings.MusicFPLookupReplaceTrackNumber = AppGlobals.MainForm._replaceTrackNumCheckBox.Checked
        SettingsHolder.Settings.MusicFPLookupReplaceTrackTitle = AppGlobals.MainForm._replaceTrackTitleCheckBox.Checked
        SettingsHolder.Settings.MusicFPLookupReplaceComposers = AppGlobals.MainForm._replaceComposersCheckBox.Checked
        SettingsHolder.Settings.MusicFPLookupReplaceLyrics = AppGlobals.MainForm._replaceLyricsCheckBox.Checked
        ' Only the best-guess and averaging radio buttons are read. If best guess is unchecked,
        ' the setting becomes False, and the next apply checks _autoLookupDeepScanRadioButton
        ' instead.
        SettingsHolder.Settings.MusicFPLookupOptionsBestGuessResults = AppGlobals.MainForm._autoLookupBestGuessRadioButton.Checked
        ' In the same way, an unchecked averaging button stores False, and the next apply checks
        ' _autoLookupArtworkHqRadioButton.
        SettingsHolder.Settings.MusicFPLookupOptionsAverageArtwork = AppGlobals.MainForm._autoLookupArtworkAverageRadioButton.Checked
        SettingsHolder.Settings.MusicFPLookupOptionsAutoSaveChanges = AppGlobals.MainForm._autoSaveCheckBox.Checked
        '
        'Save Style menu settings
        SettingsHolder.Settings.OptionsShowToolTips = AppGlobals.MainForm._mainOptionsShowToolTipsMenuItem.Checked
        '
    End Sub

    ''' <summary>
    ''' Resets every stored preference, including those of other forms and the disc ripper, saves
    ''' them and then ends the program. It never touches the live controls, so a caller should
    ''' expect the process to stop rather than the view to change.
    ''' </summary>
    Public Sub ResetDefaultSettings()
        ' This method sets default widths for all twenty-four tagging columns: most here, and
        ' Comments further down at 150. Since every Visible flag is also reset to True, the next
        ' apply shows each column at its default width, for example FileName at 250 and Status at
        ' 75.
        SettingsHolder.Settings.colTaggingListViewWidthFileName = 250
        SettingsHolder.Settings.colTaggingListViewWidthStatus = 75
        SettingsHolder.Settings.colTaggingListViewWidthArtist = 158
        SettingsHolder.Settings.colTaggingListViewWidthAlbumArtist = 150
        SettingsHolder.Settings.colTaggingListViewWidthAlbum = 144

        SettingsHolder.Settings.colTaggingListViewWidthTrackNumber = 41
        SettingsHolder.Settings.colTaggingListViewWidthTitle = 142
        SettingsHolder.Settings.colTaggingListViewWidthTime = 47

        SettingsHolder.Settings.colTaggingListViewWidthV1Genre = 76
        SettingsHolder.Settings.colTaggingListViewWidthV2Genre = 78
        SettingsHolder.Settings.colTaggingListViewWidthGrouping = 80

        SettingsHolder.Settings.colTaggingListViewWidthYear = 40
        SettingsHolder.Settings.colTaggingListViewWidthDiscNumber = 40
        SettingsHolder.Settings.colTaggingListViewWidthComposers = 150

        SettingsHolder.Settings.colTaggingListViewWidthHasArtwork = 60
        SettingsHolder.Settings.colTaggingListViewWidthHasLyrics = 60

        SettingsHolder.Settings.colTaggingListViewWidthBitRate = 60
        SettingsHolder.Settings.colTaggingListViewWidthFrequency = 60
        SettingsHolder.Settings.colTaggingListViewWidthFileDate = 80
        SettingsHolder.Settings.colTaggingListViewWidthFileSize = 100
        SettingsHolder.Settings.colTaggingListViewWidthBPM = 60
        SettingsHolder.Settings.colTaggingListViewWidthID3TagVer = 60
        SettingsHolder.Settings.colTaggingListViewWidthChannels = 60
        ' Several form locations are reset to Point(0, 0). How each form treats that value when it
        ' opens is not decided in this class.
        SettingsHolder.Settings.frmEditTagArtistLocation = New System.Drawing.Point(0, 0)
        SettingsHolder.Settings.frmEditTagGenreLocation = New System.Drawing.Point(0, 0)
        SettingsHolder.Settings.frmEditTagGenreOptionCopyToV2Genre = False
        SettingsHolder.Settings.frmEditTagAlbumLocation = New System.Drawing.Point(0, 0)
        SettingsHolder.Settings.frmEditTagTrackTitleLocation = New System.Drawing.Point(0, 0)
        ' The main window gets location (0, 0), size (0, 0) and the Normal window state. How a
        ' size of zero is used on the next start is not decided in this class.
        SettingsHolder.Settings.frmMainFormLocation = New System.Drawing.Point(0, 0)
        SettingsHolder.Settings.frmMainFormSize = New System.Drawing.Size(0, 0)
        SettingsHolder.Settings.frmMainFormWindowState = System.Windows.Forms.FormWindowState.Normal
        ' Unlike the forms reset to (0, 0), the file explorer gets the location (20, 50) and a
        ' size of 280 by 560.
        SettingsHolder.Settings.frmFileExplorerLocation = New System.Drawing.Point(20, 50)
        SettingsHolder.Settings.frmFileExplorerSize = New System.Drawing.Size(280, 560)
        SettingsHolder.Settings.frmFileExplorerWindowState = System.Windows.Forms.FormWindowState.Normal
        ' Default tagging positions start at 3 and rise by one down this list, ending with
        ' Channels at 25; Comments gets 26 further down. The numbering follows this list (Status,
        ' FileName, Artist and so on), not the order in which ApplySettingsToView assigns the
        ' positions.
        SettingsHolder.Settings.colTaggingListViewIndexStatus = 3
        SettingsHolder.Settings.colTaggingListViewIndexFileName = 4
        SettingsHolder.Settings.colTaggingListViewIndexArtist = 5
        SettingsHolder.Settings.colTaggingListViewIndexAlbumArtist = 6
        SettingsHolder.Settings.colTaggingListViewIndexAlbum = 7
        SettingsHolder.Settings.colTaggingListViewIndexTrackNumber = 8
        SettingsHolder.Settings.colTaggingListViewIndexTitle = 9
        SettingsHolder.Settings.colTaggingListViewIndexTime = 10
        SettingsHolder.Settings.colTaggingListViewIndexV1Genre = 11
        SettingsHolder.Settings.colTaggingListViewIndexV2Genre = 12
        SettingsHolder.Settings.colTaggingListViewIndexGrouping = 13
        SettingsHolder.Settings.colTaggingListViewIndexYear = 14
        SettingsHolder.Settings.colTaggingListViewIndexDiscNumber = 15
        SettingsHolder.Settings.colTaggingListViewIndexComposers = 16
        SettingsHolder.Settings.colTaggingListViewIndexHasArtwork = 17
        SettingsHolder.Settings.colTaggingListViewIndexHasLyrics = 18
        SettingsHolder.Settings.colTaggingListViewIndexBitRate = 19
        SettingsHolder.Settings.colTaggingListViewIndexFrequency = 20
        SettingsHolder.Settings.colTaggingListViewIndexFileDate = 21
        SettingsHolder.Settings.colTaggingListViewIndexFileSize = 22
        SettingsHolder.Settings.colTaggingListViewIndexBPM = 23
        SettingsHolder.Settings.colTaggingListViewIndexID3TagVer = 24
        SettingsHolder.Settings.colTaggingListViewIndexChannels = 25

        ' Main player defaults are equalizer enabled, master gain 5, all ten bands at 0 and volume
        ' 50. The playlist player gets the same values further down.
        SettingsHolder.Settings.AudioPlayerEqEnabled = True
        SettingsHolder.Settings.AudioPlayerEqMasterGain = 5
        SettingsHolder.Settings.AudioPlayerEqBand1 = 0
        SettingsHolder.Settings.AudioPlayerEqBand2 = 0
        SettingsHolder.Settings.AudioPlayerEqBand3 = 0
        SettingsHolder.Settings.AudioPlayerEqBand4 = 0
        SettingsHolder.Settings.AudioPlayerEqBand5 = 0
        SettingsHolder.Settings.AudioPlayerEqBand6 = 0
        SettingsHolder.Settings.AudioPlayerEqBand7 = 0
        SettingsHolder.Settings.AudioPlayerEqBand8 = 0
        SettingsHolder.Settings.AudioPlayerEqBand9 = 0
        SettingsHolder.Settings.AudioPlayerEqBand10 = 0
        SettingsHolder.Settings.AudioPlayerVolume = 50
        SettingsHolder.Settings.frmEditTagComposersLocation = New System.Drawing.Point(0, 0)
        SettingsHolder.Settings.frmEditTagCommentsLocation = New System.Drawing.Point(0, 0)
        ' Comments gets width 150 and position 26, one above Channels at 25. This completes the
        ' twenty-four default widths and positions.
        SettingsHolder.Settings.colTaggingListViewWidthComments = 150
        SettingsHolder.Settings.colTaggingListViewIndexComments = 26
        ' With these paths empty, the next ApplySettingsToView also sets FirstText, SecondText and
        ' ThirdText on the main form to empty strings.
        SettingsHolder.Settings.LastFileIOTaggingAddFolderPath = String.Empty
        SettingsHolder.Settings.LastFileIOTaggingAddFilePath = String.Empty
        SettingsHolder.Settings.LastFileIOTaggingComputerExplorerPath = String.Empty
        '
        SettingsHolder.Settings.frmEditTagMultiLocation = New System.Drawing.Point(0, 0)
        SettingsHolder.Settings.frmReplaceTextLocation = New System.Drawing.Point(0, 0)

        ' The replace-text options for artist, album, title and file name all default to off.
        SettingsHolder.Settings.frmReplaceTextApplyToArtist = False
        SettingsHolder.Settings.frmReplaceTextApplyToAlbum = False
        SettingsHolder.Settings.frmReplaceTextApplyToTitle = False
        SettingsHolder.Settings.frmReplaceTextApplyToFileName = False
        SettingsHolder.Settings.frmEditTagGroupingLocation = New System.Drawing.Point(0, 0)
        '
        'Reset Media Player Volume
        SettingsHolder.Settings.AudioPlayerPlaylistVolume = 50
        ' The playlist player gets the same defaults as the file player: volume 50, equalizer on,
        ' preamp 5 and all ten bands at 0.
        SettingsHolder.Settings.AudioPlayerPlaylistEqEnabled = True
        SettingsHolder.Settings.AudioPlayerPlaylistEqMasterGain = 5
        SettingsHolder.Settings.AudioPlayerPlaylistEqBand1 = 0
        SettingsHolder.Settings.AudioPlayerPlaylistEqBand2 = 0
        SettingsHolder.Settings.AudioPlayerPlaylistEqBand3 = 0
        SettingsHolder.Settings.AudioPlayerPlaylistEqBand4 = 0
        SettingsHolder.Settings.AudioPlayerPlaylistEqBand5 = 0
        SettingsHolder.Settings.AudioPlayerPlaylistEqBand6 = 0
        SettingsHolder.Settings.AudioPlayerPlaylistEqBand7 = 0
        SettingsHolder.Settings.AudioPlayerPlaylistEqBand8 = 0
        SettingsHolder.Settings.AudioPlayerPlaylistEqBand9 = 0
        SettingsHolder.Settings.AudioPlayerPlaylistEqBand10 = 0
        ' The default width for the playlist file name column, applied to _playerFileNameColumn on
        ' the next start.
        SettingsHolder.Settings.colPlaylistListviewWidthFileName = 200
        ' The lyrics window gets a default size of 650 by 650 along with its (0, 0) location.
        SettingsHolder.Settings.frmLyricsLocation = New System.Drawing.Point(0, 0)
        SettingsHolder.Settings.frmLyricsSize = New System.Drawing.Size(650, 650)
        ' Bulk rename defaults are append mode off, digit mask "00" and separator "-". These are
        ' stored as plain strings; how the mask and separator are used is decided by the form that
        ' reads them.
        SettingsHolder.Settings.frmBulkRenameFilesLocation = New System.Drawing.Point(0, 0)
        SettingsHolder.Settings.frmBulkRenameFilesAppendMode = False
        SettingsHolder.Settings.frmBulkRenameFilesDigitMask = "00"
        SettingsHolder.Settings.frmBulkRenameFilesSepChar = "-"
        SettingsHolder.Settings.frmRenameFileLocation = New System.Drawing.Point(0, 0)
        SettingsHolder.Settings.dlgFileOverwriteConfirmLocation = New System.Drawing.Point(0, 0)
        'Disc Ripper
        SettingsHolder.Settings.DiscRipperFormLocation = New System.Drawing.Point(0, 0)
        ' The disc ripper window defaults to 1020 by 640 in the Normal state, with an empty base
        ' path and every folder and prefix option off.
        SettingsHolder.Settings.DiscRipperFormSize = New System.Drawing.Size(1020, 640)
        SettingsHolder.Settings.DiscRipperWindowState = System.Windows.Forms.FormWindowState.Normal
        SettingsHolder.Settings.DiscRipperBasePath = String.Empty
        SettingsHolder.Settings.DiscRipperCreateFolderForArtist = False
        SettingsHolder.Settings.DiscRipperCreateFolderForCDTitle = False
        SettingsHolder.Settings.DiscRipperPrefixTitleFolderWithYear = False
        SettingsHolder.Settings.DiscRipperAutoPrefixFileNameWithTrackNum = False
        SettingsHolder.Settings.DiscRipperAutoPrefixWithTrackNumOnTrackTitles = False

        ' MP3 encoding and automatic tagging default on; auto-eject, M3U playlist creation and
        ' keeping wave files default off.
        SettingsHolder.Settings.DiscRipperMp3EncodeEnabled = True
        SettingsHolder.Settings.DiscRipperAutoTagTracks = True
        SettingsHolder.Settings.DiscRipperAutoEjectAfterRip = False
        SettingsHolder.Settings.DiscRipperCreateM3uPlaylist = False
        SettingsHolder.Settings.DiscRipperKeepWaveFiles = False
        ' The bit rate and both VBR rates are stored as strings. The bit rate defaults to "320"
        ' and both VBR rates default to empty.
        SettingsHolder.Settings.DiscRipperBitRate = "320"
        SettingsHolder.Settings.DiscRipperIsCopyRight = False
        SettingsHolder.Settings.DiscRipperIsCRC = False
        SettingsHolder.Settings.DiscRipperIsOriginal = True
        SettingsHolder.Settings.DiscRipperIsPrivate = False
        SettingsHolder.Settings.DiscRipperIsVBREnabled = False
        ' VBR is off by default, with the method "Average" and a quality of 0.
        SettingsHolder.Settings.DiscRipperVBRMethod = "Average"
        SettingsHolder.Settings.DiscRipperVBRMaxBitRate = String.Empty
        SettingsHolder.Settings.DiscRipperVBRAvgBitRate = String.Empty
        SettingsHolder.Settings.DiscRipperVBRQuality = 0
        ' Each default font is a new Font built here. The disc ripper track list uses 12 points,
        ' regular style, in point units.
        SettingsHolder.Settings.DiscRipperTrackListFont = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        SettingsHolder.Settings.DiscRipperLastDeviceLetter = String.Empty
        ' These four defaults match menu items that ApplySettingsToView checks: auto-clear off,
        ' no-tags-only off, row headers on and tool tips on.
        SettingsHolder.Settings.OptionsAutoClearListWhenAddingFiles = False
        SettingsHolder.Settings.OptionsNoTagsOnly = False
        SettingsHolder.Settings.OptionsShowRowHeadersInTaggingList = True
        SettingsHolder.Settings.OptionsShowToolTips = True
        SettingsHolder.Settings.OptionsDisplayFontTaggingFileList = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        SettingsHolder.Settings.OptionsDisplayFontComputerExplorer = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        ' The undo limit defaults to 25. Nothing in this class reads it.
        SettingsHolder.Settings.OptionsMaxUndoLevels = 25
        SettingsHolder.Settings.OptionsButtonGlowEffectForXP = False 'by default button glow off as controls look the same in 3,xp,vista
        SettingsHolder.Settings.OptionsShowTaggingAudioPanel = True 'by default audio player is on top of file list
        ' The lyrics editor font is 12 points, larger than the 8.25-point file list and explorer
        ' fonts set just above.
        SettingsHolder.Settings.OptionsDisplayFontLyricsEditor = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        ' Every tagging column defaults to visible, so on the next start ApplySettingsToView uses
        ' each default width set above rather than 0.
        SettingsHolder.Settings.colTaggingListViewVisibleStatus = True
        SettingsHolder.Settings.colTaggingListViewVisibleFileName = True
        SettingsHolder.Settings.colTaggingListViewVisibleHasArtwork = True
        SettingsHolder.Settings.colTaggingListViewVisibleArtist = True
        SettingsHolder.Settings.colTaggingListViewVisibleAlbumArtist = True
        SettingsHolder.Settings.colTaggingListViewVisibleComposers = True
        SettingsHolder.Settings.colTaggingListViewVisibleAlbum = True
        SettingsHolder.Settings.colTaggingListViewVisibleDiscNumber = True
        SettingsHolder.Settings.colTaggingListViewVisibleTrackNumber = True
        SettingsHolder.Settings.colTaggingListViewVisibleTitle = True
        SettingsHolder.Settings.colTaggingListViewVisibleTime = True
        SettingsHolder.Settings.colTaggingListViewVisibleHasLyrics = True
        SettingsHolder.Settings.colTaggingListViewVisibleYear = True
        SettingsHolder.Settings.colTaggingListViewVisibleV1Genre = True
        SettingsHolder.Settings.colTaggingListViewVisibleV2Genre = True
        SettingsHolder.Settings.colTaggingListViewVisibleGrouping = True
        SettingsHolder.Settings.colTaggingListViewVisibleBPM = True
        SettingsHolder.Settings.colTaggingListViewVisibleID3TagVer = True
        SettingsHolder.Settings.colTaggingListViewVisibleBitRate = True
        SettingsHolder.Settings.colTaggingListViewVisibleFrequency = True
        SettingsHolder.Settings.colTaggingListViewVisibleChannels = True
        SettingsHolder.Settings.colTaggingListViewVisibleFileDate = True
        SettingsHolder.Settings.colTaggingListViewVisibleFileSize = True
        SettingsHolder.Settings.colTaggingListViewVisibleComments = True
        '
        '
        'ShowArtwork
        SettingsHolder.Settings.frmArtworkViewerSize = New System.Drawing.Size(394, 394)
        SettingsHolder.Settings.frmArtworkViewerLocation = New System.Drawing.Point(0, 0)
        ' Every Advisory and Confirm setting written in this method is set to True, here and in
        ' the groups below.
        SettingsHolder.Settings.AdvisoryRemoveArtwork = True
        SettingsHolder.Settings.frmInsertTitleTextLocation = New System.Drawing.Point(0, 0)
        SettingsHolder.Settings.frmInsertTextUseSeperator = False
        '
        SettingsHolder.Settings.ConfirmAppShutDown = True
        SettingsHolder.Settings.AdvisoryTaggingListViewSorting = True
        SettingsHolder.Settings.AdvisoryRemoveAllTags = True
        SettingsHolder.Settings.AdvisoryRemoveLyrics = True

        ' Every trim option is switched off, each replacement text is set to empty, and each
        ' quantity is set to 0.
        SettingsHolder.Settings.frmTrimSpecialCharsLocation = New System.Drawing.Point(0, 0)
        SettingsHolder.Settings.frmTrimSpecialCharsReplaceInArtist = False
        SettingsHolder.Settings.frmTrimSpecialCharsReplaceInAlbum = False
        SettingsHolder.Settings.frmTrimSpecialCharsReplaceInTitle = False
        SettingsHolder.Settings.frmTrimSpecialCharsReplaceInFileName = False
        SettingsHolder.Settings.frmTrimSpecialCharsReplaceSquareBrackets = False
        SettingsHolder.Settings.frmTrimSpecialCharsReplaceRoundBrackets = False
        SettingsHolder.Settings.frmTrimSpecialCharsReplaceCurlyBraces = False
        SettingsHolder.Settings.frmTrimSpecialCharsReplaceSharpChar = False
        SettingsHolder.Settings.frmTrimSpecialCharsReplacePercentTwenty = False
        SettingsHolder.Settings.frmTrimSpecialCharsReplaceDashes = False
        SettingsHolder.Settings.frmTrimSpecialCharsReplaceUnderscores = False
        SettingsHolder.Settings.frmTrimSpecialCharsReplaceSpaces = False
        SettingsHolder.Settings.frmTrimSpecialCharsReplaceSquareBracketsWith = String.Empty
        SettingsHolder.Settings.frmTrimSpecialCharsReplaceRoundBracketsWith = String.Empty
        SettingsHolder.Settings.frmTrimSpecialCharsReplaceCurlyBracesWith = String.Empty
        SettingsHolder.Settings.frmTrimSpecialCharsReplaceSharpCharWith = String.Empty
        SettingsHolder.Settings.frmTrimSpecialCharsReplacePercentTwentyWith = String.Empty
        SettingsHolder.Settings.frmTrimSpecialCharsReplaceDashQty = 0
        SettingsHolder.Settings.frmTrimSpecialCharsReplaceUnderscoreQty = 0
        SettingsHolder.Settings.frmTrimSpecialCharsReplaceSpaceQty = 0
        SettingsHolder.Settings.frmTrimSpecialCharsReplaceDashesWith = String.Empty
        SettingsHolder.Settings.frmTrimSpecialCharsReplaceUnderscoresWith = String.Empty
        SettingsHolder.Settings.frmTrimSpecialCharsReplaceSpacesWith = String.Empty

        ' Assigning Nothing gives the setting its type's default value.
        SettingsHolder.Settings.OptionsUpdateProductNextReminderDate = Nothing
        SettingsHolder.Settings.AdvisoryManualCheckForUpdates = True
        SettingsHolder.Settings.AdvisoryProductRegistrationSaveWork = True
        ' With the default "-", the caption Replace calls in ApplySettingsToView leave the group
        ' box texts unchanged.
        SettingsHolder.Settings.OptionsGlobalSeperatorChars = "-"
        ' The EULA display flag is set back to True along with the other defaults.
        SettingsHolder.Settings.DisplayEULA = True
        'Force music lookup options back to defaults of checked.....
        SettingsHolder.Settings.MusicFPLookupReplaceArtist = True
        SettingsHolder.Settings.MusicFPLookupReplaceAlbum = True
        SettingsHolder.Settings.MusicFPLookupReplaceYear = True
        SettingsHolder.Settings.MusicFPLookupReplaceGenre = True
        SettingsHolder.Settings.MusicFPLookupReplaceArtwork = True
        SettingsHolder.Settings.MusicFPLookupReplaceTrackNumber = True
        SettingsHolder.Settings.MusicFPLookupReplaceTrackTitle = True
        SettingsHolder.Settings.MusicFPLookupReplaceComposers = True
        SettingsHolder.Settings.MusicFPLookupReplaceLyrics = True
        ' With both of these True, the next apply checks the best-guess and averaging radio
        ' buttons rather than the alternatives.
        SettingsHolder.Settings.MusicFPLookupOptionsBestGuessResults = True
        SettingsHolder.Settings.MusicFPLookupOptionsAverageArtwork = True
        ' Auto-save is the only lookup option reset to False. All nine replace options and both
        ' radio options above are set to True.
        SettingsHolder.Settings.MusicFPLookupOptionsAutoSaveChanges = False
        '
        SettingsHolder.Settings.AlbumLookupFormLocation = Nothing
        ' The album lookup window defaults to 1024 by 678 in the Normal state, with its splitter
        ' at 708. Its location is set to Nothing, which gives that setting its type's default
        ' value.
        SettingsHolder.Settings.AlbumLookupFormSize = New System.Drawing.Size(1024, 678)
        SettingsHolder.Settings.AlbumLookupWindowState = System.Windows.Forms.FormWindowState.Normal
        SettingsHolder.Settings.AlbumLookupTrackListSplitterPosition = 708

        SettingsHolder.Settings.AdvisoryGainAdjustor = True
        SettingsHolder.Settings.AdvisoryToolTips = True

        SettingsHolder.Settings.AdvisoryUpdateInstallForMultipleUsers = True
        SettingsHolder.Settings.AdvisoryAutoLookupResultsMethods = True
        ' ResetDefaultSettings never writes the colAutoLookup width or index settings, so the
        ' auto-lookup column layout keeps its stored values across a reset.
        SettingsHolder.Settings.ConfirmClearTaggingList = True
        '
        SettingsHolder.Settings.frmRenameFilesWithNumberLocation = New System.Drawing.Point(0, 0)

        ' Save has to run before the End that follows. End stops the process at once, so no later
        ' code, such as SaveViewToSettings, can copy the current window back over these defaults.
        ' The open window is not changed here; the defaults take effect on the next start, when
        ' ApplySettingsToView reads them.
        SettingsHolder.Settings.Save()
        End

    End Sub


End Class
