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
        AppGlobals.MainForm.ColAlbum_.Width = 0
        AppGlobals.MainForm.colArtist_.Width = 0
        AppGlobals.MainForm.colAlbumArtist_.Width = 0
        ' A hidden column gets width 0, but its stored width is left alone, so turning the column
        ' back on restores its last width. SaveViewToSettings keeps this working by skipping
        ' hidden columns; both methods must test the same visibility flag for each column.
        If SettingsHolder.Settings.colTaggingListViewVisibleStatus Then
            AppGlobals.MainForm.colStatus.Width = SettingsHolder.Settings.colTaggingListViewWidthStatus
        Else
            AppGlobals.MainForm.colStatus.Width = 0
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleFileName Then
            AppGlobals.MainForm.colFileName.Width = SettingsHolder.Settings.colTaggingListViewWidthFileName
        Else
            AppGlobals.MainForm.colFileName.Width = 0
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleHasArtwork Then
            AppGlobals.MainForm.colHasArtwork.Width = SettingsHolder.Settings.colTaggingListViewWidthHasArtwork
        Else
            AppGlobals.MainForm.colHasArtwork.Width = 0
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleArtist Then
            AppGlobals.MainForm.colArtist.Width = SettingsHolder.Settings.colTaggingListViewWidthArtist
        Else
            AppGlobals.MainForm.colArtist.Width = 0
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleAlbumArtist Then
            AppGlobals.MainForm.colAlbumArtist.Width = SettingsHolder.Settings.colTaggingListViewWidthAlbumArtist
        Else
            AppGlobals.MainForm.colAlbumArtist.Width = 0
        End If


        If SettingsHolder.Settings.colTaggingListViewVisibleComposers Then
            AppGlobals.MainForm.colComposers.Width = SettingsHolder.Settings.colTaggingListViewWidthComposers
        Else
            AppGlobals.MainForm.colComposers.Width = 0
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleAlbum Then
            AppGlobals.MainForm.colAlbum.Width = SettingsHolder.Settings.colTaggingListViewWidthAlbum
        Else
            AppGlobals.MainForm.colAlbum.Width = 0
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleDiscNumber Then
            AppGlobals.MainForm.colDiscNumber.Width = SettingsHolder.Settings.colTaggingListViewWidthDiscNumber
        Else
            AppGlobals.MainForm.colDiscNumber.Width = 0
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleTrackNumber Then
            AppGlobals.MainForm.colTrackNumber.Width = SettingsHolder.Settings.colTaggingListViewWidthTrackNumber
        Else
            AppGlobals.MainForm.colTrackNumber.Width = 0
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleTitle Then
            AppGlobals.MainForm.colTitle.Width = SettingsHolder.Settings.colTaggingListViewWidthTitle
        Else
            AppGlobals.MainForm.colTitle.Width = 0
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleTime Then
            AppGlobals.MainForm.colTime.Width = SettingsHolder.Settings.colTaggingListViewWidthTime
        Else
            AppGlobals.MainForm.colTime.Width = 0
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleHasLyrics Then
            AppGlobals.MainForm.colHasLyrics.Width = SettingsHolder.Settings.colTaggingListViewWidthHasLyrics
        Else
            AppGlobals.MainForm.colHasLyrics.Width = 0
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleYear Then
            AppGlobals.MainForm.colYear.Width = SettingsHolder.Settings.colTaggingListViewWidthYear
        Else
            AppGlobals.MainForm.colYear.Width = 0
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleV1Genre Then
            AppGlobals.MainForm.colV1Genre.Width = SettingsHolder.Settings.colTaggingListViewWidthV1Genre
        Else
            AppGlobals.MainForm.colV1Genre.Width = 0
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleV2Genre Then
            AppGlobals.MainForm.colV2Genre.Width = SettingsHolder.Settings.colTaggingListViewWidthV2Genre
        Else
            AppGlobals.MainForm.colV2Genre.Width = 0
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleGrouping Then
            AppGlobals.MainForm.colGrouping.Width = SettingsHolder.Settings.colTaggingListViewWidthGrouping
        Else
            AppGlobals.MainForm.colGrouping.Width = 0
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleBPM Then
            AppGlobals.MainForm.colBMP.Width = SettingsHolder.Settings.colTaggingListViewWidthBPM
        Else
            AppGlobals.MainForm.colBMP.Width = 0
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleID3TagVer Then
            AppGlobals.MainForm.colID3TagVer.Width = SettingsHolder.Settings.colTaggingListViewWidthID3TagVer
        Else
            AppGlobals.MainForm.colID3TagVer.Width = 0
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleBitRate Then
            AppGlobals.MainForm.colBitRate.Width = SettingsHolder.Settings.colTaggingListViewWidthBitRate
        Else
            AppGlobals.MainForm.colBitRate.Width = 0
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleFrequency Then
            AppGlobals.MainForm.colFrequency.Width = SettingsHolder.Settings.colTaggingListViewWidthFrequency
        Else
            AppGlobals.MainForm.colFrequency.Width = 0
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleChannels Then
            AppGlobals.MainForm.colChannels.Width = SettingsHolder.Settings.colTaggingListViewWidthChannels
        Else
            AppGlobals.MainForm.colChannels.Width = 0
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleFileDate Then
            AppGlobals.MainForm.colFileDate.Width = SettingsHolder.Settings.colTaggingListViewWidthFileDate
        Else
            AppGlobals.MainForm.colFileDate.Width = 0
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleFileSize Then
            AppGlobals.MainForm.colFileSize.Width = SettingsHolder.Settings.colTaggingListViewWidthFileSize
        Else
            AppGlobals.MainForm.colFileSize.Width = 0
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleComments Then
            AppGlobals.MainForm.colComments.Width = SettingsHolder.Settings.colTaggingListViewWidthComments
        Else
            AppGlobals.MainForm.colComments.Width = 0
        End If

        ' Each assignment to DisplayIndex moves that column and shifts the others. The final order
        ' therefore depends on the order of these lines as well as on the stored values. For a
        ' saved order to come back unchanged, the stored indices must be distinct and each must be
        ' a valid position in the list.
        AppGlobals.MainForm.colStatus.DisplayIndex = SettingsHolder.Settings.colTaggingListViewIndexStatus
        AppGlobals.MainForm.colFileName.DisplayIndex = SettingsHolder.Settings.colTaggingListViewIndexFileName
        AppGlobals.MainForm.colHasArtwork.DisplayIndex = SettingsHolder.Settings.colTaggingListViewIndexHasArtwork
        AppGlobals.MainForm.colArtist.DisplayIndex = SettingsHolder.Settings.colTaggingListViewIndexArtist
        AppGlobals.MainForm.colAlbumArtist.DisplayIndex = SettingsHolder.Settings.colTaggingListViewIndexAlbumArtist
        AppGlobals.MainForm.colComposers.DisplayIndex = SettingsHolder.Settings.colTaggingListViewIndexComposers
        AppGlobals.MainForm.colAlbum.DisplayIndex = SettingsHolder.Settings.colTaggingListViewIndexAlbum
        AppGlobals.MainForm.colDiscNumber.DisplayIndex = SettingsHolder.Settings.colTaggingListViewIndexDiscNumber
        AppGlobals.MainForm.colTrackNumber.DisplayIndex = SettingsHolder.Settings.colTaggingListViewIndexTrackNumber
        AppGlobals.MainForm.colTitle.DisplayIndex = SettingsHolder.Settings.colTaggingListViewIndexTitle
        AppGlobals.MainForm.colTime.DisplayIndex = SettingsHolder.Settings.colTaggingListViewIndexTime
        AppGlobals.MainForm.colHasLyrics.DisplayIndex = SettingsHolder.Settings.colTaggingListViewIndexHasLyrics
        AppGlobals.MainForm.colYear.DisplayIndex = SettingsHolder.Settings.colTaggingListViewIndexYear
        AppGlobals.MainForm.colV1Genre.DisplayIndex = SettingsHolder.Settings.colTaggingListViewIndexV1Genre
        AppGlobals.MainForm.colV2Genre.DisplayIndex = SettingsHolder.Settings.colTaggingListViewIndexV2Genre
        AppGlobals.MainForm.colGrouping.DisplayIndex = SettingsHolder.Settings.colTaggingListViewIndexGrouping
        AppGlobals.MainForm.colBMP.DisplayIndex = SettingsHolder.Settings.colTaggingListViewIndexBPM
        AppGlobals.MainForm.colID3TagVer.DisplayIndex = SettingsHolder.Settings.colTaggingListViewIndexID3TagVer
        AppGlobals.MainForm.colBitRate.DisplayIndex = SettingsHolder.Settings.colTaggingListViewIndexBitRate
        AppGlobals.MainForm.colFrequency.DisplayIndex = SettingsHolder.Settings.colTaggingListViewIndexFrequency
        AppGlobals.MainForm.colChannels.DisplayIndex = SettingsHolder.Settings.colTaggingListViewIndexChannels
        AppGlobals.MainForm.colFileDate.DisplayIndex = SettingsHolder.Settings.colTaggingListViewIndexFileDate
        AppGlobals.MainForm.colFileSize.DisplayIndex = SettingsHolder.Settings.colTaggingListViewIndexFileSize
        AppGlobals.MainForm.colComments.DisplayIndex = SettingsHolder.Settings.colTaggingListViewIndexComments

        'Auto Lookup Column Widths
        AppGlobals.MainForm.colImage.Width = 22
        ' These widths are fixed with no setting behind them; the time columns set to 0 here are
        ' always hidden.
        AppGlobals.MainForm.colTaggingTime_.Width = 0

        AppGlobals.MainForm.colTaggingTime.Width = 0
        AppGlobals.MainForm.colAutoLookupTime.Width = 0
        ' These settings names do not follow the column names; the pairing itself is what matters.
        ' For example, colHeaderTitle is kept in colAutoLookupWidthStatus, colHeaderGenre in
        ' colAutoLookupWidthYear and colHeaderYear in colAutoLookupWidthGenre. SaveViewToSettings
        ' must use exactly the same pairs, or widths move to other columns on each run.
        AppGlobals.MainForm.colHeaderTitle.Width = SettingsHolder.Settings.colAutoLookupWidthStatus
        AppGlobals.MainForm.colHeaderArtist.Width = SettingsHolder.Settings.colAutoLookupWidthFileName
        AppGlobals.MainForm.colHeaderAlbum.Width = SettingsHolder.Settings.colAutoLookupWidthArtist
        AppGlobals.MainForm.colHeaderTrackNumber.Width = SettingsHolder.Settings.colAutoLookupWidthAlbum
        AppGlobals.MainForm.colHeaderTrackCount.Width = SettingsHolder.Settings.colAutoLookupWidthTrackNumber
        AppGlobals.MainForm.colHeaderFileLocation.Width = SettingsHolder.Settings.colAutoLookupWidthTrackTitle
        AppGlobals.MainForm.colHeaderGenre.Width = SettingsHolder.Settings.colAutoLookupWidthYear
        AppGlobals.MainForm.colHeaderYear.Width = SettingsHolder.Settings.colAutoLookupWidthGenre
        AppGlobals.MainForm.colHeaderArtwork.Width = SettingsHolder.Settings.colAutoLookupWidthHasArtwork
        AppGlobals.MainForm.colHeaderHasLyrics.Width = SettingsHolder.Settings.colAutoLookupWidthHasLyrics
        AppGlobals.MainForm.colHeaderComposers.Width = SettingsHolder.Settings.colAutoLookupWidthComposers

        ' Positions use the same pairing as the widths above. These columns have no visibility
        ' flag, so every width and index is applied as stored, including a width of 0.
        AppGlobals.MainForm.colHeaderTitle.DisplayIndex = SettingsHolder.Settings.colAutoLookupIndexStatus
        AppGlobals.MainForm.colHeaderArtist.DisplayIndex = SettingsHolder.Settings.colAutoLookupIndexFileName
        AppGlobals.MainForm.colHeaderAlbum.DisplayIndex = SettingsHolder.Settings.colAutoLookupIndexArtist
        AppGlobals.MainForm.colHeaderTrackNumber.DisplayIndex = SettingsHolder.Settings.colAutoLookupIndexAlbum
        AppGlobals.MainForm.colHeaderTrackCount.DisplayIndex = SettingsHolder.Settings.colAutoLookupIndexTrackNumber
        AppGlobals.MainForm.colHeaderFileLocation.DisplayIndex = SettingsHolder.Settings.colAutoLookupIndexTrackTitle
        AppGlobals.MainForm.colHeaderGenre.DisplayIndex = SettingsHolder.Settings.colAutoLookupIndexYear
        AppGlobals.MainForm.colHeaderYear.DisplayIndex = SettingsHolder.Settings.colAutoLookupIndexGenre
        AppGlobals.MainForm.colHeaderArtwork.DisplayIndex = SettingsHolder.Settings.colAutoLookupIndexHasArtwork
        AppGlobals.MainForm.colHeaderHasLyrics.DisplayIndex = SettingsHolder.Settings.colAutoLookupIndexHasLyrics
        AppGlobals.MainForm.colHeaderComposers.DisplayIndex = SettingsHolder.Settings.colAutoLookupIndexComposers


        AppGlobals.MainForm.AudioPlayer1.Volume = SettingsHolder.Settings.AudioPlayerVolume
        AppGlobals.MainForm.AudioPlayer1.EqEnabled = SettingsHolder.Settings.AudioPlayerEqEnabled
        AppGlobals.MainForm.AudioPlayer1.EqMasterGain = SettingsHolder.Settings.AudioPlayerEqMasterGain
        AppGlobals.MainForm.AudioPlayer1.EqBand1 = SettingsHolder.Settings.AudioPlayerEqBand1
        AppGlobals.MainForm.AudioPlayer1.EqBand2 = SettingsHolder.Settings.AudioPlayerEqBand2
        AppGlobals.MainForm.AudioPlayer1.EqBand3 = SettingsHolder.Settings.AudioPlayerEqBand3
        AppGlobals.MainForm.AudioPlayer1.EqBand4 = SettingsHolder.Settings.AudioPlayerEqBand4
        AppGlobals.MainForm.AudioPlayer1.EqBand5 = SettingsHolder.Settings.AudioPlayerEqBand5
        AppGlobals.MainForm.AudioPlayer1.EqBand6 = SettingsHolder.Settings.AudioPlayerEqBand6
        AppGlobals.MainForm.AudioPlayer1.EqBand7 = SettingsHolder.Settings.AudioPlayerEqBand7
        AppGlobals.MainForm.AudioPlayer1.EqBand8 = SettingsHolder.Settings.AudioPlayerEqBand8
        AppGlobals.MainForm.AudioPlayer1.EqBand9 = SettingsHolder.Settings.AudioPlayerEqBand9
        AppGlobals.MainForm.AudioPlayer1.EqBand10 = SettingsHolder.Settings.AudioPlayerEqBand10
        ' The equalizer form is filled from the player rather than from settings, so it shows
        ' whatever the player holds after the lines above. The player must be set first.
        AppGlobals.MainForm.frmEqualizer.EqEnabled = AppGlobals.MainForm.AudioPlayer1.EqEnabled
        AppGlobals.MainForm.frmEqualizer.EqMasterGain = AppGlobals.MainForm.AudioPlayer1.EqMasterGain
        AppGlobals.MainForm.frmEqualizer.EqBand1 = AppGlobals.MainForm.AudioPlayer1.EqBand1
        AppGlobals.MainForm.frmEqualizer.EqBand2 = AppGlobals.MainForm.AudioPlayer1.EqBand2
        AppGlobals.MainForm.frmEqualizer.EqBand3 = AppGlobals.MainForm.AudioPlayer1.EqBand3
        AppGlobals.MainForm.frmEqualizer.EqBand4 = AppGlobals.MainForm.AudioPlayer1.EqBand4
        AppGlobals.MainForm.frmEqualizer.EqBand5 = AppGlobals.MainForm.AudioPlayer1.EqBand5
        AppGlobals.MainForm.frmEqualizer.EqBand6 = AppGlobals.MainForm.AudioPlayer1.EqBand6
        AppGlobals.MainForm.frmEqualizer.EqBand7 = AppGlobals.MainForm.AudioPlayer1.EqBand7
        AppGlobals.MainForm.frmEqualizer.EqBand8 = AppGlobals.MainForm.AudioPlayer1.EqBand8
        AppGlobals.MainForm.frmEqualizer.EqBand9 = AppGlobals.MainForm.AudioPlayer1.EqBand9
        AppGlobals.MainForm.frmEqualizer.EqBand10 = AppGlobals.MainForm.AudioPlayer1.EqBand10
        AppGlobals.MainForm.PlayListAudioPlayer1.Volume = SettingsHolder.Settings.AudioPlayerPlaylistVolume
        AppGlobals.MainForm.PlayListAudioPlayer1.EqEnabled = SettingsHolder.Settings.AudioPlayerPlaylistEqEnabled
        AppGlobals.MainForm.PlayListAudioPlayer1.EqMasterGain = SettingsHolder.Settings.AudioPlayerPlaylistEqMasterGain
        AppGlobals.MainForm.PlayListAudioPlayer1.EqBand1 = SettingsHolder.Settings.AudioPlayerPlaylistEqBand1
        AppGlobals.MainForm.PlayListAudioPlayer1.EqBand2 = SettingsHolder.Settings.AudioPlayerPlaylistEqBand2
        AppGlobals.MainForm.PlayListAudioPlayer1.EqBand3 = SettingsHolder.Settings.AudioPlayerPlaylistEqBand3
        AppGlobals.MainForm.PlayListAudioPlayer1.EqBand4 = SettingsHolder.Settings.AudioPlayerPlaylistEqBand4
        AppGlobals.MainForm.PlayListAudioPlayer1.EqBand5 = SettingsHolder.Settings.AudioPlayerPlaylistEqBand5
        AppGlobals.MainForm.PlayListAudioPlayer1.EqBand6 = SettingsHolder.Settings.AudioPlayerPlaylistEqBand6
        AppGlobals.MainForm.PlayListAudioPlayer1.EqBand7 = SettingsHolder.Settings.AudioPlayerPlaylistEqBand7
        AppGlobals.MainForm.PlayListAudioPlayer1.EqBand8 = SettingsHolder.Settings.AudioPlayerPlaylistEqBand8
        AppGlobals.MainForm.PlayListAudioPlayer1.EqBand9 = SettingsHolder.Settings.AudioPlayerPlaylistEqBand9
        AppGlobals.MainForm.PlayListAudioPlayer1.EqBand10 = SettingsHolder.Settings.AudioPlayerPlaylistEqBand10
        ' The playlist player and its equalizer form follow the same order: player first, then the
        ' form from the player.
        AppGlobals.MainForm.frmPlaylistEqualizer.EqEnabled = AppGlobals.MainForm.PlayListAudioPlayer1.EqEnabled
        AppGlobals.MainForm.frmPlaylistEqualizer.EqMasterGain = AppGlobals.MainForm.PlayListAudioPlayer1.EqMasterGain
        AppGlobals.MainForm.frmPlaylistEqualizer.EqBand1 = AppGlobals.MainForm.PlayListAudioPlayer1.EqBand1
        AppGlobals.MainForm.frmPlaylistEqualizer.EqBand2 = AppGlobals.MainForm.PlayListAudioPlayer1.EqBand2
        AppGlobals.MainForm.frmPlaylistEqualizer.EqBand3 = AppGlobals.MainForm.PlayListAudioPlayer1.EqBand3
        AppGlobals.MainForm.frmPlaylistEqualizer.EqBand4 = AppGlobals.MainForm.PlayListAudioPlayer1.EqBand4
        AppGlobals.MainForm.frmPlaylistEqualizer.EqBand5 = AppGlobals.MainForm.PlayListAudioPlayer1.EqBand5
        AppGlobals.MainForm.frmPlaylistEqualizer.EqBand6 = AppGlobals.MainForm.PlayListAudioPlayer1.EqBand6
        AppGlobals.MainForm.frmPlaylistEqualizer.EqBand7 = AppGlobals.MainForm.PlayListAudioPlayer1.EqBand7
        AppGlobals.MainForm.frmPlaylistEqualizer.EqBand8 = AppGlobals.MainForm.PlayListAudioPlayer1.EqBand8
        AppGlobals.MainForm.frmPlaylistEqualizer.EqBand9 = AppGlobals.MainForm.PlayListAudioPlayer1.EqBand9
        AppGlobals.MainForm.frmPlaylistEqualizer.EqBand10 = AppGlobals.MainForm.PlayListAudioPlayer1.EqBand10
        ' colPlaylistTime takes the width kept under colPlaylistListviewWidthFileName.
        ' SaveViewToSettings stores it back under the same name, and the reset default is 200.
        AppGlobals.MainForm.colPlaylistTime.Width = SettingsHolder.Settings.colPlaylistListviewWidthFileName
        ' Cleared on every apply and never saved. Only the three tagging paths below survive a
        ' restart.
        AppGlobals.MainForm.StaticLogic.LastFileIOPath = String.Empty
        AppGlobals.MainForm.StaticLogic.LastFileIOTaggingAddFolderPath = SettingsHolder.Settings.LastFileIOTaggingAddFolderPath
        AppGlobals.MainForm.StaticLogic.LastFileIOTaggingAddFilePath = SettingsHolder.Settings.LastFileIOTaggingAddFilePath
        AppGlobals.MainForm.StaticLogic.LastFileIOTaggingComputerExplorerPath = SettingsHolder.Settings.LastFileIOTaggingComputerExplorerPath
        AppGlobals.MainForm.mnuOptionsAutoClearListWhenAddingFiles.Checked = SettingsHolder.Settings.OptionsAutoClearListWhenAddingFiles
        AppGlobals.MainForm.mnuOptionsNoTagsOnly.Checked = SettingsHolder.Settings.OptionsNoTagsOnly
        AppGlobals.MainForm.mnuOptionsShowRowHeaders.Checked = SettingsHolder.Settings.OptionsShowRowHeadersInTaggingList

        AppGlobals.MainForm.DisplayFont_TaggingFileList = SettingsHolder.Settings.OptionsDisplayFontTaggingFileList
        AppGlobals.MainForm.DisplayFont_ComputerExplorer = SettingsHolder.Settings.OptionsDisplayFontComputerExplorer
        AppGlobals.MainForm.DisplayFont_LyricsEditor = SettingsHolder.Settings.OptionsDisplayFontLyricsEditor

        AppGlobals.MainForm.mnuOptionsStyleShowToolTips.Checked = SettingsHolder.Settings.OptionsShowToolTips
        ' The tooltip component follows the same setting as the menu item, but only the menu check
        ' is read on save. The menu item's state is therefore the one that persists.
        AppGlobals.MainForm.colToolTips.Active = SettingsHolder.Settings.OptionsShowToolTips
        AppGlobals.MainForm.mnuOptionsStyleButtonGlowEffectForXP.Checked = SettingsHolder.Settings.OptionsButtonGlowEffectForXP
        AppGlobals.MainForm.mnuOptionsStyleShowTaggingAudioPanel.Checked = SettingsHolder.Settings.OptionsShowTaggingAudioPanel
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
        ' Takes its caption from GroupBoxEditTagArtist, which the lines above have already
        ' rewritten, so whatever this box held before is discarded. This line must stay after the
        ' GroupBoxEditTagArtist line.
        AppGlobals.MainForm.GroupBoxNewArtistBandTag.Text = AppGlobals.MainForm.GroupBoxEditTagArtist.Text.Replace("-", SharedState.SharedValue)
        AppGlobals.MainForm.GroupBoxReplaceArtistTag.Text = AppGlobals.MainForm.GroupBoxReplaceArtistTag.Text.Replace("-", SharedState.SharedValue)
        AppGlobals.MainForm.GroupBoxTrackName.Text = AppGlobals.MainForm.GroupBoxTrackName.Text.Replace("-", SharedState.SharedValue)

        AppGlobals.MainForm.mnuOptionMusicFPLookupReplaceArtist.Checked = SettingsHolder.Settings.MusicFPLookupReplaceArtist
        AppGlobals.MainForm.mnuOptionMusicFPLookupReplaceAlbum.Checked = SettingsHolder.Settings.MusicFPLookupReplaceAlbum
        AppGlobals.MainForm.mnuOptionMusicFPLookupReplaceYear.Checked = SettingsHolder.Settings.MusicFPLookupReplaceYear
        AppGlobals.MainForm.mnuOptionMusicFPLookupReplaceGenre.Checked = SettingsHolder.Settings.MusicFPLookupReplaceGenre
        AppGlobals.MainForm.mnuOptionMusicFPLookupReplaceArtwork.Checked = SettingsHolder.Settings.MusicFPLookupReplaceArtwork
        AppGlobals.MainForm.mnuOptionMusicFPLookupReplaceTrackNumber.Checked = SettingsHolder.Settings.MusicFPLookupReplaceTrackNumber
        AppGlobals.MainForm.mnuOptionMusicFPLookupReplaceTrackTitle.Checked = SettingsHolder.Settings.MusicFPLookupReplaceTrackTitle
        AppGlobals.MainForm.mnuOptionMusicFPLookupReplaceComposers.Checked = SettingsHolder.Settings.MusicFPLookupReplaceComposers
        AppGlobals.MainForm.mnuOptionMusicFPLookupReplaceLyrics.Checked = SettingsHolder.Settings.MusicFPLookupReplaceLyrics
        ' On save, only optionMusicFPLookupOptionsBestGuessResults is read back, so a false
        ' setting is shown by checking optionMusicFPLookupOptionsOneResult instead. The round trip
        ' holds only if checking that option leaves the best-guess option unchecked.
        If SettingsHolder.Settings.MusicFPLookupOptionsBestGuessResults Then
            AppGlobals.MainForm.optionMusicFPLookupOptionsBestGuessResults.Checked = SettingsHolder.Settings.MusicFPLookupOptionsBestGuessResults
        Else
            AppGlobals.MainForm.optionMusicFPLookupOptionsOneResult.Checked = True
        End If
        ' Same scheme: only optionMusicFPLookupOptionsAverageArtwork is saved, and checking
        ' optionMusicFPLookupOptionsPickLargest stands for false.
        If SettingsHolder.Settings.MusicFPLookupOptionsAverageArtwork Then
            AppGlobals.MainForm.optionMusicFPLookupOptionsAverageArtwork.Checked = SettingsHolder.Settings.MusicFPLookupOptionsAverageArtwork
        Else
            AppGlobals.MainForm.optionMusicFPLookupOptionsPickLargest.Checked = True
        End If
        AppGlobals.MainForm.mnuOptionMusicFPLookupAutoSaveChanges.Checked = SettingsHolder.Settings.MusicFPLookupOptionsAutoSaveChanges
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
            SettingsHolder.Settings.colTaggingListViewWidthStatus = AppGlobals.MainForm.colStatus.Width
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleFileName Then
            SettingsHolder.Settings.colTaggingListViewWidthFileName = AppGlobals.MainForm.colFileName.Width
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleHasArtwork Then
            SettingsHolder.Settings.colTaggingListViewWidthHasArtwork = AppGlobals.MainForm.colHasArtwork.Width
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleArtist Then
            SettingsHolder.Settings.colTaggingListViewWidthArtist = AppGlobals.MainForm.colArtist.Width
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleAlbumArtist Then
            SettingsHolder.Settings.colTaggingListViewWidthAlbumArtist = AppGlobals.MainForm.colAlbumArtist.Width
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleComposers Then
            SettingsHolder.Settings.colTaggingListViewWidthComposers = AppGlobals.MainForm.colComposers.Width
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleAlbum Then
            SettingsHolder.Settings.colTaggingListViewWidthAlbum = AppGlobals.MainForm.colAlbum.Width
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleDiscNumber Then
            SettingsHolder.Settings.colTaggingListViewWidthDiscNumber = AppGlobals.MainForm.colDiscNumber.Width
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleTrackNumber Then
            SettingsHolder.Settings.colTaggingListViewWidthTrackNumber = AppGlobals.MainForm.colTrackNumber.Width
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleTitle Then
            SettingsHolder.Settings.colTaggingListViewWidthTitle = AppGlobals.MainForm.colTitle.Width
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleTime Then
            SettingsHolder.Settings.colTaggingListViewWidthTime = AppGlobals.MainForm.colTime.Width
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleHasLyrics Then
            SettingsHolder.Settings.colTaggingListViewWidthHasLyrics = AppGlobals.MainForm.colHasLyrics.Width
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleYear Then
            SettingsHolder.Settings.colTaggingListViewWidthYear = AppGlobals.MainForm.colYear.Width
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleV1Genre Then
            SettingsHolder.Settings.colTaggingListViewWidthV1Genre = AppGlobals.MainForm.colV1Genre.Width
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleV2Genre Then
            SettingsHolder.Settings.colTaggingListViewWidthV2Genre = AppGlobals.MainForm.colV2Genre.Width
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleGrouping Then
            SettingsHolder.Settings.colTaggingListViewWidthGrouping = AppGlobals.MainForm.colGrouping.Width
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleBPM Then
            SettingsHolder.Settings.colTaggingListViewWidthBPM = AppGlobals.MainForm.colBMP.Width
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleID3TagVer Then
            SettingsHolder.Settings.colTaggingListViewWidthID3TagVer = AppGlobals.MainForm.colID3TagVer.Width
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleBitRate Then
            SettingsHolder.Settings.colTaggingListViewWidthBitRate = AppGlobals.MainForm.colBitRate.Width
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleFrequency Then
            SettingsHolder.Settings.colTaggingListViewWidthFrequency = AppGlobals.MainForm.colFrequency.Width
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleChannels Then
            SettingsHolder.Settings.colTaggingListViewWidthChannels = AppGlobals.MainForm.colChannels.Width
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleFileDate Then
            SettingsHolder.Settings.colTaggingListViewWidthFileDate = AppGlobals.MainForm.colFileDate.Width
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleFileSize Then
            SettingsHolder.Settings.colTaggingListViewWidthFileSize = AppGlobals.MainForm.colFileSize.Width
        End If
        If SettingsHolder.Settings.colTaggingListViewVisibleComments Then
            SettingsHolder.Settings.colTaggingListViewWidthComments = AppGlobals.MainForm.colComments.Width
        End If


        ' Positions are saved for hidden columns too, so a hidden column keeps its place when
        ' shown again.
        SettingsHolder.Settings.colTaggingListViewIndexStatus = AppGlobals.MainForm.colStatus.DisplayIndex
        SettingsHolder.Settings.colTaggingListViewIndexFileName = AppGlobals.MainForm.colFileName.DisplayIndex
        SettingsHolder.Settings.colTaggingListViewIndexHasArtwork = AppGlobals.MainForm.colHasArtwork.DisplayIndex
        SettingsHolder.Settings.colTaggingListViewIndexArtist = AppGlobals.MainForm.colArtist.DisplayIndex
        SettingsHolder.Settings.colTaggingListViewIndexAlbumArtist = AppGlobals.MainForm.colAlbumArtist.DisplayIndex
        SettingsHolder.Settings.colTaggingListViewIndexComposers = AppGlobals.MainForm.colComposers.DisplayIndex
        SettingsHolder.Settings.colTaggingListViewIndexAlbum = AppGlobals.MainForm.colAlbum.DisplayIndex
        SettingsHolder.Settings.colTaggingListViewIndexDiscNumber = AppGlobals.MainForm.colDiscNumber.DisplayIndex
        SettingsHolder.Settings.colTaggingListViewIndexTrackNumber = AppGlobals.MainForm.colTrackNumber.DisplayIndex
        SettingsHolder.Settings.colTaggingListViewIndexTitle = AppGlobals.MainForm.colTitle.DisplayIndex
        SettingsHolder.Settings.colTaggingListViewIndexTime = AppGlobals.MainForm.colTime.DisplayIndex
        SettingsHolder.Settings.colTaggingListViewIndexHasLyrics = AppGlobals.MainForm.colHasLyrics.DisplayIndex
        SettingsHolder.Settings.colTaggingListViewIndexYear = AppGlobals.MainForm.colYear.DisplayIndex
        SettingsHolder.Settings.colTaggingListViewIndexV1Genre = AppGlobals.MainForm.colV1Genre.DisplayIndex
        SettingsHolder.Settings.colTaggingListViewIndexV2Genre = AppGlobals.MainForm.colV2Genre.DisplayIndex
        SettingsHolder.Settings.colTaggingListViewIndexGrouping = AppGlobals.MainForm.colGrouping.DisplayIndex
        SettingsHolder.Settings.colTaggingListViewIndexBPM = AppGlobals.MainForm.colBMP.DisplayIndex
        SettingsHolder.Settings.colTaggingListViewIndexID3TagVer = AppGlobals.MainForm.colID3TagVer.DisplayIndex
        SettingsHolder.Settings.colTaggingListViewIndexBitRate = AppGlobals.MainForm.colBitRate.DisplayIndex
        SettingsHolder.Settings.colTaggingListViewIndexFrequency = AppGlobals.MainForm.colFrequency.DisplayIndex
        SettingsHolder.Settings.colTaggingListViewIndexChannels = AppGlobals.MainForm.colChannels.DisplayIndex
        SettingsHolder.Settings.colTaggingListViewIndexFileDate = AppGlobals.MainForm.colFileDate.DisplayIndex
        SettingsHolder.Settings.colTaggingListViewIndexFileSize = AppGlobals.MainForm.colFileSize.DisplayIndex
        SettingsHolder.Settings.colTaggingListViewIndexComments = AppGlobals.MainForm.colComments.DisplayIndex

        'Save Column widths and display index for auto lookup screen
        SettingsHolder.Settings.colAutoLookupWidthStatus = AppGlobals.MainForm.colHeaderTitle.Width
        ' Uses the same column-to-setting pairs as ApplySettingsToView. A change on one side must
        ' be made on the other.
        SettingsHolder.Settings.colAutoLookupWidthFileName = AppGlobals.MainForm.colHeaderArtist.Width
        SettingsHolder.Settings.colAutoLookupWidthArtist = AppGlobals.MainForm.colHeaderAlbum.Width
        SettingsHolder.Settings.colAutoLookupWidthAlbum = AppGlobals.MainForm.colHeaderTrackNumber.Width
        SettingsHolder.Settings.colAutoLookupWidthTrackNumber = AppGlobals.MainForm.colHeaderTrackCount.Width
        SettingsHolder.Settings.colAutoLookupWidthTrackTitle = AppGlobals.MainForm.colHeaderFileLocation.Width
        SettingsHolder.Settings.colAutoLookupWidthYear = AppGlobals.MainForm.colHeaderGenre.Width
        SettingsHolder.Settings.colAutoLookupWidthGenre = AppGlobals.MainForm.colHeaderYear.Width
        SettingsHolder.Settings.colAutoLookupWidthHasArtwork = AppGlobals.MainForm.colHeaderArtwork.Width
        SettingsHolder.Settings.colAutoLookupWidthHasLyrics = AppGlobals.MainForm.colHeaderHasLyrics.Width
        SettingsHolder.Settings.colAutoLookupWidthComposers = AppGlobals.MainForm.colHeaderComposers.Width

        ' Display positions use the same pairs as in ApplySettingsToView.
        SettingsHolder.Settings.colAutoLookupIndexStatus = AppGlobals.MainForm.colHeaderTitle.DisplayIndex
        SettingsHolder.Settings.colAutoLookupIndexFileName = AppGlobals.MainForm.colHeaderArtist.DisplayIndex
        SettingsHolder.Settings.colAutoLookupIndexArtist = AppGlobals.MainForm.colHeaderAlbum.DisplayIndex
        SettingsHolder.Settings.colAutoLookupIndexAlbum = AppGlobals.MainForm.colHeaderTrackNumber.DisplayIndex
        SettingsHolder.Settings.colAutoLookupIndexTrackNumber = AppGlobals.MainForm.colHeaderTrackCount.DisplayIndex
        SettingsHolder.Settings.colAutoLookupIndexTrackTitle = AppGlobals.MainForm.colHeaderFileLocation.DisplayIndex
        SettingsHolder.Settings.colAutoLookupIndexYear = AppGlobals.MainForm.colHeaderGenre.DisplayIndex
        SettingsHolder.Settings.colAutoLookupIndexGenre = AppGlobals.MainForm.colHeaderYear.DisplayIndex
        SettingsHolder.Settings.colAutoLookupIndexHasArtwork = AppGlobals.MainForm.colHeaderArtwork.DisplayIndex
        SettingsHolder.Settings.colAutoLookupIndexHasLyrics = AppGlobals.MainForm.colHeaderHasLyrics.DisplayIndex
        SettingsHolder.Settings.colAutoLookupIndexComposers = AppGlobals.MainForm.colHeaderComposers.DisplayIndex


        ' Volume and equalizer values are read from the players, not from the equalizer forms. A
        ' value shown in a form but not passed on to its player is not saved.
        SettingsHolder.Settings.AudioPlayerVolume = AppGlobals.MainForm.AudioPlayer1.Volume
        SettingsHolder.Settings.AudioPlayerEqEnabled = AppGlobals.MainForm.AudioPlayer1.EqEnabled
        SettingsHolder.Settings.AudioPlayerEqMasterGain = AppGlobals.MainForm.AudioPlayer1.EqMasterGain
        SettingsHolder.Settings.AudioPlayerEqBand1 = AppGlobals.MainForm.AudioPlayer1.EqBand1
        SettingsHolder.Settings.AudioPlayerEqBand2 = AppGlobals.MainForm.AudioPlayer1.EqBand2
        SettingsHolder.Settings.AudioPlayerEqBand3 = AppGlobals.MainForm.AudioPlayer1.EqBand3
        SettingsHolder.Settings.AudioPlayerEqBand4 = AppGlobals.MainForm.AudioPlayer1.EqBand4
        SettingsHolder.Settings.AudioPlayerEqBand5 = AppGlobals.MainForm.AudioPlayer1.EqBand5
        SettingsHolder.Settings.AudioPlayerEqBand6 = AppGlobals.MainForm.AudioPlayer1.EqBand6
        SettingsHolder.Settings.AudioPlayerEqBand7 = AppGlobals.MainForm.AudioPlayer1.EqBand7
        SettingsHolder.Settings.AudioPlayerEqBand8 = AppGlobals.MainForm.AudioPlayer1.EqBand8
        SettingsHolder.Settings.AudioPlayerEqBand9 = AppGlobals.MainForm.AudioPlayer1.EqBand9
        SettingsHolder.Settings.AudioPlayerEqBand10 = AppGlobals.MainForm.AudioPlayer1.EqBand10
        SettingsHolder.Settings.AudioPlayerPlaylistVolume = AppGlobals.MainForm.PlayListAudioPlayer1.Volume
        SettingsHolder.Settings.AudioPlayerPlaylistEqEnabled = AppGlobals.MainForm.PlayListAudioPlayer1.EqEnabled
        SettingsHolder.Settings.AudioPlayerPlaylistEqMasterGain = AppGlobals.MainForm.PlayListAudioPlayer1.EqMasterGain
        SettingsHolder.Settings.AudioPlayerPlaylistEqBand1 = AppGlobals.MainForm.PlayListAudioPlayer1.EqBand1
        SettingsHolder.Settings.AudioPlayerPlaylistEqBand2 = AppGlobals.MainForm.PlayListAudioPlayer1.EqBand2
        SettingsHolder.Settings.AudioPlayerPlaylistEqBand3 = AppGlobals.MainForm.PlayListAudioPlayer1.EqBand3
        SettingsHolder.Settings.AudioPlayerPlaylistEqBand4 = AppGlobals.MainForm.PlayListAudioPlayer1.EqBand4
        SettingsHolder.Settings.AudioPlayerPlaylistEqBand5 = AppGlobals.MainForm.PlayListAudioPlayer1.EqBand5
        SettingsHolder.Settings.AudioPlayerPlaylistEqBand6 = AppGlobals.MainForm.PlayListAudioPlayer1.EqBand6
        SettingsHolder.Settings.AudioPlayerPlaylistEqBand7 = AppGlobals.MainForm.PlayListAudioPlayer1.EqBand7
        SettingsHolder.Settings.AudioPlayerPlaylistEqBand8 = AppGlobals.MainForm.PlayListAudioPlayer1.EqBand8
        SettingsHolder.Settings.AudioPlayerPlaylistEqBand9 = AppGlobals.MainForm.PlayListAudioPlayer1.EqBand9
        SettingsHolder.Settings.AudioPlayerPlaylistEqBand10 = AppGlobals.MainForm.PlayListAudioPlayer1.EqBand10
        SettingsHolder.Settings.colPlaylistListviewWidthFileName = AppGlobals.MainForm.colPlaylistTime.Width
        ' LastFileIOPath has no setting and is not saved; ApplySettingsToView resets it to empty
        ' instead.
        SettingsHolder.Settings.LastFileIOTaggingAddFolderPath = AppGlobals.MainForm.StaticLogic.LastFileIOTaggingAddFolderPath
        SettingsHolder.Settings.LastFileIOTaggingAddFilePath = AppGlobals.MainForm.StaticLogic.LastFileIOTaggingAddFilePath
        SettingsHolder.Settings.LastFileIOTaggingComputerExplorerPath = AppGlobals.MainForm.StaticLogic.LastFileIOTaggingComputerExplorerPath
        SettingsHolder.Settings.OptionsAutoClearListWhenAddingFiles = AppGlobals.MainForm.mnuOptionsAutoClearListWhenAddingFiles.Checked
        SettingsHolder.Settings.OptionsNoTagsOnly = AppGlobals.MainForm.mnuOptionsNoTagsOnly.Checked
        SettingsHolder.Settings.OptionsShowRowHeadersInTaggingList = AppGlobals.MainForm.mnuOptionsShowRowHeaders.Checked

        SettingsHolder.Settings.OptionsDisplayFontTaggingFileList = AppGlobals.MainForm.DisplayFont_TaggingFileList
        SettingsHolder.Settings.OptionsDisplayFontComputerExplorer = AppGlobals.MainForm.DisplayFont_ComputerExplorer
        SettingsHolder.Settings.OptionsDisplayFontLyricsEditor = AppGlobals.MainForm.DisplayFont_LyricsEditor

        SettingsHolder.Settings.OptionsShowToolTips = AppGlobals.MainForm.mnuOptionsStyleShowToolTips.Checked

        SettingsHolder.Settings.OptionsButtonGlowEffectForXP = AppGlobals.MainForm.mnuOptionsStyleButtonGlowEffectForXP.Checked
        SettingsHolder.Settings.OptionsShowTaggingAudioPanel = AppGlobals.MainForm.mnuOptionsStyleShowTaggingAudioPanel.Checked
        '
        '
        'Save Music Fingerprint FORM SETTINGS
        SettingsHolder.Settings.MusicFPLookupReplaceArtist = AppGlobals.MainForm.mnuOptionMusicFPLookupReplaceArtist.Checked
        SettingsHolder.Settings.MusicFPLookupReplaceAlbum = AppGlobals.MainForm.mnuOptionMusicFPLookupReplaceAlbum.Checked
        SettingsHolder.Settings.MusicFPLookupReplaceYear = AppGlobals.MainForm.mnuOptionMusicFPLookupReplaceYear.Checked
        SettingsHolder.Settings.MusicFPLookupReplaceGenre = AppGlobals.MainForm.mnuOptionMusicFPLookupReplaceGenre.Checked
        SettingsHolder.Settings.MusicFPLookupReplaceArtwork = AppGlobals.MainForm.mnuOptionMusicFPLookupReplaceArtwork.Checked
        SettingsHolder.Settings.MusicFPLookupReplaceTrackNumber = AppGlobals.MainForm.mnuOptionMusicFPLookupReplaceTrackNumber.Checked
        SettingsHolder.Settings.MusicFPLookupReplaceTrackTitle = AppGlobals.MainForm.mnuOptionMusicFPLookupReplaceTrackTitle.Checked
        SettingsHolder.Settings.MusicFPLookupReplaceComposers = AppGlobals.MainForm.mnuOptionMusicFPLookupReplaceComposers.Checked
        SettingsHolder.Settings.MusicFPLookupReplaceLyrics = AppGlobals.MainForm.mnuOptionMusicFPLookupReplaceLyrics.Checked
        SettingsHolder.Settings.MusicFPLookupOptionsBestGuessResults = AppGlobals.MainForm.optionMusicFPLookupOptionsBestGuessResults.Checked
        SettingsHolder.Settings.MusicFPLookupOptionsAverageArtwork = AppGlobals.MainForm.optionMusicFPLookupOptionsAverageArtwork.Checked
        SettingsHolder.Settings.MusicFPLookupOptionsAutoSaveChanges = AppGlobals.MainForm.mnuOptionMusicFPLookupAutoSaveChanges.Checked
        '
        'Save Style menu settings
        SettingsHolder.Settings.OptionsShowToolTips = AppGlobals.MainForm.mnuOptionsStyleShowToolTips.Checked
        '
    End Sub

    ''' <summary>
    ''' Resets every stored preference, including those of other forms and the disc ripper, saves
    ''' them and then ends the program. It never touches the live controls, so a caller should
    ''' expect the process to stop rather than the view to change.
    ''' </summary>
    Public Sub ResetDefaultSettings()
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
        SettingsHolder.Settings.frmEditTagArtistLocation = New System.Drawing.Point(0, 0)
        SettingsHolder.Settings.frmEditTagGenreLocation = New System.Drawing.Point(0, 0)
        SettingsHolder.Settings.frmEditTagGenreOptionCopyToV2Genre = False
        SettingsHolder.Settings.frmEditTagAlbumLocation = New System.Drawing.Point(0, 0)
        SettingsHolder.Settings.frmEditTagTrackTitleLocation = New System.Drawing.Point(0, 0)
        SettingsHolder.Settings.frmMainFormLocation = New System.Drawing.Point(0, 0)
        SettingsHolder.Settings.frmMainFormSize = New System.Drawing.Size(0, 0)
        SettingsHolder.Settings.frmMainFormWindowState = System.Windows.Forms.FormWindowState.Normal
        SettingsHolder.Settings.frmFileExplorerLocation = New System.Drawing.Point(20, 50)
        SettingsHolder.Settings.frmFileExplorerSize = New System.Drawing.Size(280, 560)
        SettingsHolder.Settings.frmFileExplorerWindowState = System.Windows.Forms.FormWindowState.Normal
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
        SettingsHolder.Settings.colTaggingListViewWidthComments = 150
        SettingsHolder.Settings.colTaggingListViewIndexComments = 25
        SettingsHolder.Settings.LastFileIOTaggingAddFolderPath = String.Empty
        SettingsHolder.Settings.LastFileIOTaggingAddFilePath = String.Empty
        SettingsHolder.Settings.LastFileIOTaggingComputerExplorerPath = String.Empty
        '
        SettingsHolder.Settings.frmEditTagMultiLocation = New System.Drawing.Point(0, 0)
        SettingsHolder.Settings.frmReplaceTextLocation = New System.Drawing.Point(0, 0)

        SettingsHolder.Settings.frmReplaceTextApplyToArtist = False
        SettingsHolder.Settings.frmReplaceTextApplyToAlbum = False
        SettingsHolder.Settings.frmReplaceTextApplyToTitle = False
        SettingsHolder.Settings.frmReplaceTextApplyToFileName = False
        SettingsHolder.Settings.frmEditTagGroupingLocation = New System.Drawing.Point(0, 0)
        '
        'Reset Media Player Volume
        SettingsHolder.Settings.AudioPlayerPlaylistVolume = 50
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
        SettingsHolder.Settings.colPlaylistListviewWidthFileName = 200
        SettingsHolder.Settings.frmLyricsLocation = New System.Drawing.Point(0, 0)
        SettingsHolder.Settings.frmLyricsSize = New System.Drawing.Size(650, 650)
        SettingsHolder.Settings.frmBulkRenameFilesLocation = New System.Drawing.Point(0, 0)
        SettingsHolder.Settings.frmBulkRenameFilesAppendMode = False
        SettingsHolder.Settings.frmBulkRenameFilesDigitMask = "00"
        SettingsHolder.Settings.frmBulkRenameFilesSepChar = "-"
        SettingsHolder.Settings.frmRenameFileLocation = New System.Drawing.Point(0, 0)
        SettingsHolder.Settings.dlgFileOverwriteConfirmLocation = New System.Drawing.Point(0, 0)
        'Disc Ripper
        SettingsHolder.Settings.DiscRipperFormLocation = New System.Drawing.Point(0, 0)
        SettingsHolder.Settings.DiscRipperFormSize = New System.Drawing.Size(1020, 640)
        SettingsHolder.Settings.DiscRipperWindowState = System.Windows.Forms.FormWindowState.Normal
        SettingsHolder.Settings.DiscRipperBasePath = String.Empty
        SettingsHolder.Settings.DiscRipperCreateFolderForArtist = False
        SettingsHolder.Settings.DiscRipperCreateFolderForCDTitle = False
        SettingsHolder.Settings.DiscRipperPrefixTitleFolderWithYear = False
        SettingsHolder.Settings.DiscRipperAutoPrefixFileNameWithTrackNum = False
        SettingsHolder.Settings.DiscRipperAutoPrefixWithTrackNumOnTrackTitles = False

        SettingsHolder.Settings.DiscRipperMp3EncodeEnabled = True
        SettingsHolder.Settings.DiscRipperAutoTagTracks = True
        SettingsHolder.Settings.DiscRipperAutoEjectAfterRip = False
        SettingsHolder.Settings.DiscRipperCreateM3uPlaylist = False
        SettingsHolder.Settings.DiscRipperKeepWaveFiles = False
        SettingsHolder.Settings.DiscRipperBitRate = "320"
        SettingsHolder.Settings.DiscRipperIsCopyRight = False
        SettingsHolder.Settings.DiscRipperIsCRC = False
        SettingsHolder.Settings.DiscRipperIsOriginal = True
        SettingsHolder.Settings.DiscRipperIsPrivate = False
        SettingsHolder.Settings.DiscRipperIsVBREnabled = False
        SettingsHolder.Settings.DiscRipperVBRMethod = "Average"
        SettingsHolder.Settings.DiscRipperVBRMaxBitRate = String.Empty
        SettingsHolder.Settings.DiscRipperVBRAvgBitRate = String.Empty
        SettingsHolder.Settings.DiscRipperVBRQuality = 0
        SettingsHolder.Settings.DiscRipperTrackListFont = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        SettingsHolder.Settings.DiscRipperLastDeviceLetter = String.Empty
        SettingsHolder.Settings.OptionsAutoClearListWhenAddingFiles = False
        SettingsHolder.Settings.OptionsNoTagsOnly = False
        SettingsHolder.Settings.OptionsShowRowHeadersInTaggingList = True
        SettingsHolder.Settings.OptionsShowToolTips = True
        SettingsHolder.Settings.OptionsDisplayFontTaggingFileList = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        SettingsHolder.Settings.OptionsDisplayFontComputerExplorer = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        SettingsHolder.Settings.OptionsMaxUndoLevels = 25
        SettingsHolder.Settings.OptionsButtonGlowEffectForXP = False 'by default button glow off as controls look the same in 3,xp,vista
        SettingsHolder.Settings.OptionsShowTaggingAudioPanel = True 'by default audio player is on top of file list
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
        SettingsHolder.Settings.AdvisoryRemoveArtwork = True
        SettingsHolder.Settings.frmInsertTitleTextLocation = New System.Drawing.Point(0, 0)
        SettingsHolder.Settings.frmInsertTextUseSeperator = False
        '
        SettingsHolder.Settings.ConfirmAppShutDown = True
        SettingsHolder.Settings.AdvisoryTaggingListViewSorting = True
        SettingsHolder.Settings.AdvisoryRemoveAllTags = True
        SettingsHolder.Settings.AdvisoryRemoveLyrics = True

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

        SettingsHolder.Settings.OptionsUpdateProductNextReminderDate = Nothing
        SettingsHolder.Settings.AdvisoryManualCheckForUpdates = True
        SettingsHolder.Settings.AdvisoryProductRegistrationSaveWork = True
        ' With the default "-", the caption Replace calls in ApplySettingsToView leave the group
        ' box texts unchanged.
        SettingsHolder.Settings.OptionsGlobalSeperatorChars = "-"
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
        SettingsHolder.Settings.MusicFPLookupOptionsBestGuessResults = True
        SettingsHolder.Settings.MusicFPLookupOptionsAverageArtwork = True
        SettingsHolder.Settings.MusicFPLookupOptionsAutoSaveChanges = False
        '
        SettingsHolder.Settings.AlbumLookupFormLocation = Nothing
        SettingsHolder.Settings.AlbumLookupFormSize = New System.Drawing.Size(1024, 678)
        SettingsHolder.Settings.AlbumLookupWindowState = System.Windows.Forms.FormWindowState.Normal
        SettingsHolder.Settings.AlbumLookupTrackListSplitterPosition = 708

        SettingsHolder.Settings.AdvisoryGainAdjustor = True
        SettingsHolder.Settings.AdvisoryToolTips = True

        SettingsHolder.Settings.AdvisoryUpdateInstallForMultipleUsers = True
        SettingsHolder.Settings.AdvisoryAutoLookupResultsMethods = True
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
