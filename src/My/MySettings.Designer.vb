Option Strict On
Option Explicit On


Namespace My
    
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property MusicFPLookupReplaceArtist() As Boolean
            Get
                Return CType(Me("MusicFPLookupReplaceArtist"),Boolean)
            End Get
            Set
                Me("MusicFPLookupReplaceArtist") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property MusicFPLookupReplaceAlbum() As Boolean
            Get
                Return CType(Me("MusicFPLookupReplaceAlbum"),Boolean)
            End Get
            Set
                Me("MusicFPLookupReplaceAlbum") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property MusicFPLookupReplaceYear() As Boolean
            Get
                Return CType(Me("MusicFPLookupReplaceYear"),Boolean)
            End Get
            Set
                Me("MusicFPLookupReplaceYear") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property MusicFPLookupReplaceGenre() As Boolean
            Get
                Return CType(Me("MusicFPLookupReplaceGenre"),Boolean)
            End Get
            Set
                Me("MusicFPLookupReplaceGenre") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property MusicFPLookupReplaceArtwork() As Boolean
            Get
                Return CType(Me("MusicFPLookupReplaceArtwork"),Boolean)
            End Get
            Set
                Me("MusicFPLookupReplaceArtwork") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property MusicFPLookupReplaceTrackNumber() As Boolean
            Get
                Return CType(Me("MusicFPLookupReplaceTrackNumber"),Boolean)
            End Get
            Set
                Me("MusicFPLookupReplaceTrackNumber") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property MusicFPLookupReplaceTrackTitle() As Boolean
            Get
                Return CType(Me("MusicFPLookupReplaceTrackTitle"),Boolean)
            End Get
            Set
                Me("MusicFPLookupReplaceTrackTitle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property MusicFPLookupReplaceComposers() As Boolean
            Get
                Return CType(Me("MusicFPLookupReplaceComposers"),Boolean)
            End Get
            Set
                Me("MusicFPLookupReplaceComposers") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property MusicFPLookupReplaceLyrics() As Boolean
            Get
                Return CType(Me("MusicFPLookupReplaceLyrics"),Boolean)
            End Get
            Set
                Me("MusicFPLookupReplaceLyrics") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property MusicFPLookupOptionsBestGuessResults() As Boolean
            Get
                Return CType(Me("MusicFPLookupOptionsBestGuessResults"),Boolean)
            End Get
            Set
                Me("MusicFPLookupOptionsBestGuessResults") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property MusicFPLookupOptionsAverageArtwork() As Boolean
            Get
                Return CType(Me("MusicFPLookupOptionsAverageArtwork"),Boolean)
            End Get
            Set
                Me("MusicFPLookupOptionsAverageArtwork") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property MusicFPLookupOptionsAutoSaveChanges() As Boolean
            Get
                Return CType(Me("MusicFPLookupOptionsAutoSaveChanges"),Boolean)
            End Get
            Set
                Me("MusicFPLookupOptionsAutoSaveChanges") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property AlbumLookupFormLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("AlbumLookupFormLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("AlbumLookupFormLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property AlbumLookupFormSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("AlbumLookupFormSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("AlbumLookupFormSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Normal")>  _
        Public Property AlbumLookupWindowState() As Global.System.Windows.Forms.FormWindowState
            Get
                Return CType(Me("AlbumLookupWindowState"),Global.System.Windows.Forms.FormWindowState)
            End Get
            Set
                Me("AlbumLookupWindowState") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("708")>  _
        Public Property AlbumLookupTrackListSplitterPosition() As Integer
            Get
                Return CType(Me("AlbumLookupTrackListSplitterPosition"),Integer)
            End Get
            Set
                Me("AlbumLookupTrackListSplitterPosition") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property AdvisoryGainAdjustor() As Boolean
            Get
                Return CType(Me("AdvisoryGainAdjustor"),Boolean)
            End Get
            Set
                Me("AdvisoryGainAdjustor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property AdvisoryToolTips() As Boolean
            Get
                Return CType(Me("AdvisoryToolTips"),Boolean)
            End Get
            Set
                Me("AdvisoryToolTips") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property AdvisoryUpdateInstallForMultipleUsers() As Boolean
            Get
                Return CType(Me("AdvisoryUpdateInstallForMultipleUsers"),Boolean)
            End Get
            Set
                Me("AdvisoryUpdateInstallForMultipleUsers") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8765/lyrics/soap")>  _
        Public ReadOnly Property Mp3TagExpress_com_wikia_lyrics_LyricWiki() As String
            Get
                Return CType(Me("Mp3TagExpress_com_wikia_lyrics_LyricWiki"),String)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property AdvisoryAutoLookupResultsMethods() As Boolean
            Get
                Return CType(Me("AdvisoryAutoLookupResultsMethods"),Boolean)
            End Get
            Set
                Me("AdvisoryAutoLookupResultsMethods") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property frmGlobalSeperatorCharsLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmGlobalSeperatorCharsLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmGlobalSeperatorCharsLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute(" - ")>  _
        Public Property OptionsGlobalSeperatorChars() As String
            Get
                Return CType(Me("OptionsGlobalSeperatorChars"),String)
            End Get
            Set
                Me("OptionsGlobalSeperatorChars") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ConfirmClearTaggingList() As Boolean
            Get
                Return CType(Me("ConfirmClearTaggingList"),Boolean)
            End Get
            Set
                Me("ConfirmClearTaggingList") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property frmInsertTextUseSeperator() As Boolean
            Get
                Return CType(Me("frmInsertTextUseSeperator"),Boolean)
            End Get
            Set
                Me("frmInsertTextUseSeperator") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property colTaggingListViewVisibleAlbumArtist() As Boolean
            Get
                Return CType(Me("colTaggingListViewVisibleAlbumArtist"),Boolean)
            End Get
            Set
                Me("colTaggingListViewVisibleAlbumArtist") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("150")>  _
        Public Property colTaggingListViewWidthAlbumArtist() As Integer
            Get
                Return CType(Me("colTaggingListViewWidthAlbumArtist"),Integer)
            End Get
            Set
                Me("colTaggingListViewWidthAlbumArtist") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("6")>  _
        Public Property colTaggingListViewIndexAlbumArtist() As Integer
            Get
                Return CType(Me("colTaggingListViewIndexAlbumArtist"),Integer)
            End Get
            Set
                Me("colTaggingListViewIndexAlbumArtist") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property frmRenameFilesWithNumberLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmRenameFilesWithNumberLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmRenameFilesWithNumberLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property frmAppendTextLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmAppendTextLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmAppendTextLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property frmAppendTextUseSeperator() As Boolean
            Get
                Return CType(Me("frmAppendTextUseSeperator"),Boolean)
            End Get
            Set
                Me("frmAppendTextUseSeperator") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("WindowText")>  _
        Public Property OptionsListViewFgColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("OptionsListViewFgColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("OptionsListViewFgColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("250")>  _
        Public Property colTaggingListViewWidthFileName() As Integer
            Get
                Return CType(Me("colTaggingListViewWidthFileName"),Integer)
            End Get
            Set
                Me("colTaggingListViewWidthFileName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("75")>  _
        Public Property colTaggingListViewWidthStatus() As Integer
            Get
                Return CType(Me("colTaggingListViewWidthStatus"),Integer)
            End Get
            Set
                Me("colTaggingListViewWidthStatus") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("158")>  _
        Public Property colTaggingListViewWidthArtist() As Integer
            Get
                Return CType(Me("colTaggingListViewWidthArtist"),Integer)
            End Get
            Set
                Me("colTaggingListViewWidthArtist") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("144")>  _
        Public Property colTaggingListViewWidthAlbum() As Integer
            Get
                Return CType(Me("colTaggingListViewWidthAlbum"),Integer)
            End Get
            Set
                Me("colTaggingListViewWidthAlbum") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("41")>  _
        Public Property colTaggingListViewWidthTrackNumber() As Integer
            Get
                Return CType(Me("colTaggingListViewWidthTrackNumber"),Integer)
            End Get
            Set
                Me("colTaggingListViewWidthTrackNumber") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("142")>  _
        Public Property colTaggingListViewWidthTitle() As Integer
            Get
                Return CType(Me("colTaggingListViewWidthTitle"),Integer)
            End Get
            Set
                Me("colTaggingListViewWidthTitle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("47")>  _
        Public Property colTaggingListViewWidthTime() As Integer
            Get
                Return CType(Me("colTaggingListViewWidthTime"),Integer)
            End Get
            Set
                Me("colTaggingListViewWidthTime") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("76")>  _
        Public Property colTaggingListViewWidthV1Genre() As Integer
            Get
                Return CType(Me("colTaggingListViewWidthV1Genre"),Integer)
            End Get
            Set
                Me("colTaggingListViewWidthV1Genre") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("78")>  _
        Public Property colTaggingListViewWidthV2Genre() As Integer
            Get
                Return CType(Me("colTaggingListViewWidthV2Genre"),Integer)
            End Get
            Set
                Me("colTaggingListViewWidthV2Genre") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("80")>  _
        Public Property colTaggingListViewWidthGrouping() As Integer
            Get
                Return CType(Me("colTaggingListViewWidthGrouping"),Integer)
            End Get
            Set
                Me("colTaggingListViewWidthGrouping") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("40")>  _
        Public Property colTaggingListViewWidthYear() As Integer
            Get
                Return CType(Me("colTaggingListViewWidthYear"),Integer)
            End Get
            Set
                Me("colTaggingListViewWidthYear") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("40")>  _
        Public Property colTaggingListViewWidthDiscNumber() As Integer
            Get
                Return CType(Me("colTaggingListViewWidthDiscNumber"),Integer)
            End Get
            Set
                Me("colTaggingListViewWidthDiscNumber") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("150")>  _
        Public Property colTaggingListViewWidthComposers() As Integer
            Get
                Return CType(Me("colTaggingListViewWidthComposers"),Integer)
            End Get
            Set
                Me("colTaggingListViewWidthComposers") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("60")>  _
        Public Property colTaggingListViewWidthHasArtwork() As Integer
            Get
                Return CType(Me("colTaggingListViewWidthHasArtwork"),Integer)
            End Get
            Set
                Me("colTaggingListViewWidthHasArtwork") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("60")>  _
        Public Property colTaggingListViewWidthHasLyrics() As Integer
            Get
                Return CType(Me("colTaggingListViewWidthHasLyrics"),Integer)
            End Get
            Set
                Me("colTaggingListViewWidthHasLyrics") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("60")>  _
        Public Property colTaggingListViewWidthBitRate() As Integer
            Get
                Return CType(Me("colTaggingListViewWidthBitRate"),Integer)
            End Get
            Set
                Me("colTaggingListViewWidthBitRate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("60")>  _
        Public Property colTaggingListViewWidthFrequency() As Integer
            Get
                Return CType(Me("colTaggingListViewWidthFrequency"),Integer)
            End Get
            Set
                Me("colTaggingListViewWidthFrequency") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("80")>  _
        Public Property colTaggingListViewWidthFileDate() As Integer
            Get
                Return CType(Me("colTaggingListViewWidthFileDate"),Integer)
            End Get
            Set
                Me("colTaggingListViewWidthFileDate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property colTaggingListViewWidthFileSize() As Integer
            Get
                Return CType(Me("colTaggingListViewWidthFileSize"),Integer)
            End Get
            Set
                Me("colTaggingListViewWidthFileSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("60")>  _
        Public Property colTaggingListViewWidthBPM() As Integer
            Get
                Return CType(Me("colTaggingListViewWidthBPM"),Integer)
            End Get
            Set
                Me("colTaggingListViewWidthBPM") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("60")>  _
        Public Property colTaggingListViewWidthID3TagVer() As Integer
            Get
                Return CType(Me("colTaggingListViewWidthID3TagVer"),Integer)
            End Get
            Set
                Me("colTaggingListViewWidthID3TagVer") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("60")>  _
        Public Property colTaggingListViewWidthChannels() As Integer
            Get
                Return CType(Me("colTaggingListViewWidthChannels"),Integer)
            End Get
            Set
                Me("colTaggingListViewWidthChannels") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property frmEditTagArtistLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmEditTagArtistLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmEditTagArtistLocation") = value
            End Set
        End Property
        
        ' Named by a hidden id: frmEditTagAlbum's designer binds a form property to the setting
        ' StringDecryptor.DecryptString(493776681).
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property s493776681() As String
            Get
                Return CType(Me("s493776681"),String)
            End Get
            Set
                Me("s493776681") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property frmEditTagGenreLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmEditTagGenreLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmEditTagGenreLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property frmEditTagGenreOptionCopyToV2Genre() As Boolean
            Get
                Return CType(Me("frmEditTagGenreOptionCopyToV2Genre"),Boolean)
            End Get
            Set
                Me("frmEditTagGenreOptionCopyToV2Genre") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property frmEditTagAlbumLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmEditTagAlbumLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmEditTagAlbumLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property frmEditTagTrackTitleLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmEditTagTrackTitleLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmEditTagTrackTitleLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property frmMainFormLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmMainFormLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmMainFormLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property frmMainFormSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("frmMainFormSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("frmMainFormSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Normal")>  _
        Public Property frmMainFormWindowState() As Global.System.Windows.Forms.FormWindowState
            Get
                Return CType(Me("frmMainFormWindowState"),Global.System.Windows.Forms.FormWindowState)
            End Get
            Set
                Me("frmMainFormWindowState") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("20, 50")>  _
        Public Property frmFileExplorerLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmFileExplorerLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmFileExplorerLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("280, 560")>  _
        Public Property frmFileExplorerSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("frmFileExplorerSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("frmFileExplorerSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Normal")>  _
        Public Property frmFileExplorerWindowState() As Global.System.Windows.Forms.FormWindowState
            Get
                Return CType(Me("frmFileExplorerWindowState"),Global.System.Windows.Forms.FormWindowState)
            End Get
            Set
                Me("frmFileExplorerWindowState") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3")>  _
        Public Property colTaggingListViewIndexStatus() As Integer
            Get
                Return CType(Me("colTaggingListViewIndexStatus"),Integer)
            End Get
            Set
                Me("colTaggingListViewIndexStatus") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property colTaggingListViewIndexFileName() As Integer
            Get
                Return CType(Me("colTaggingListViewIndexFileName"),Integer)
            End Get
            Set
                Me("colTaggingListViewIndexFileName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property colTaggingListViewIndexArtist() As Integer
            Get
                Return CType(Me("colTaggingListViewIndexArtist"),Integer)
            End Get
            Set
                Me("colTaggingListViewIndexArtist") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("7")>  _
        Public Property colTaggingListViewIndexAlbum() As Integer
            Get
                Return CType(Me("colTaggingListViewIndexAlbum"),Integer)
            End Get
            Set
                Me("colTaggingListViewIndexAlbum") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property colTaggingListViewIndexTrackNumber() As Integer
            Get
                Return CType(Me("colTaggingListViewIndexTrackNumber"),Integer)
            End Get
            Set
                Me("colTaggingListViewIndexTrackNumber") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("9")>  _
        Public Property colTaggingListViewIndexTitle() As Integer
            Get
                Return CType(Me("colTaggingListViewIndexTitle"),Integer)
            End Get
            Set
                Me("colTaggingListViewIndexTitle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property colTaggingListViewIndexTime() As Integer
            Get
                Return CType(Me("colTaggingListViewIndexTime"),Integer)
            End Get
            Set
                Me("colTaggingListViewIndexTime") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("11")>  _
        Public Property colTaggingListViewIndexV1Genre() As Integer
            Get
                Return CType(Me("colTaggingListViewIndexV1Genre"),Integer)
            End Get
            Set
                Me("colTaggingListViewIndexV1Genre") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("12")>  _
        Public Property colTaggingListViewIndexV2Genre() As Integer
            Get
                Return CType(Me("colTaggingListViewIndexV2Genre"),Integer)
            End Get
            Set
                Me("colTaggingListViewIndexV2Genre") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("13")>  _
        Public Property colTaggingListViewIndexGrouping() As Integer
            Get
                Return CType(Me("colTaggingListViewIndexGrouping"),Integer)
            End Get
            Set
                Me("colTaggingListViewIndexGrouping") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("14")>  _
        Public Property colTaggingListViewIndexYear() As Integer
            Get
                Return CType(Me("colTaggingListViewIndexYear"),Integer)
            End Get
            Set
                Me("colTaggingListViewIndexYear") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("15")>  _
        Public Property colTaggingListViewIndexDiscNumber() As Integer
            Get
                Return CType(Me("colTaggingListViewIndexDiscNumber"),Integer)
            End Get
            Set
                Me("colTaggingListViewIndexDiscNumber") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("16")>  _
        Public Property colTaggingListViewIndexComposers() As Integer
            Get
                Return CType(Me("colTaggingListViewIndexComposers"),Integer)
            End Get
            Set
                Me("colTaggingListViewIndexComposers") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("17")>  _
        Public Property colTaggingListViewIndexHasArtwork() As Integer
            Get
                Return CType(Me("colTaggingListViewIndexHasArtwork"),Integer)
            End Get
            Set
                Me("colTaggingListViewIndexHasArtwork") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("18")>  _
        Public Property colTaggingListViewIndexHasLyrics() As Integer
            Get
                Return CType(Me("colTaggingListViewIndexHasLyrics"),Integer)
            End Get
            Set
                Me("colTaggingListViewIndexHasLyrics") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("19")>  _
        Public Property colTaggingListViewIndexBitRate() As Integer
            Get
                Return CType(Me("colTaggingListViewIndexBitRate"),Integer)
            End Get
            Set
                Me("colTaggingListViewIndexBitRate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("20")>  _
        Public Property colTaggingListViewIndexFrequency() As Integer
            Get
                Return CType(Me("colTaggingListViewIndexFrequency"),Integer)
            End Get
            Set
                Me("colTaggingListViewIndexFrequency") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("21")>  _
        Public Property colTaggingListViewIndexFileDate() As Integer
            Get
                Return CType(Me("colTaggingListViewIndexFileDate"),Integer)
            End Get
            Set
                Me("colTaggingListViewIndexFileDate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("22")>  _
        Public Property colTaggingListViewIndexFileSize() As Integer
            Get
                Return CType(Me("colTaggingListViewIndexFileSize"),Integer)
            End Get
            Set
                Me("colTaggingListViewIndexFileSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("23")>  _
        Public Property colTaggingListViewIndexBPM() As Integer
            Get
                Return CType(Me("colTaggingListViewIndexBPM"),Integer)
            End Get
            Set
                Me("colTaggingListViewIndexBPM") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("24")>  _
        Public Property colTaggingListViewIndexID3TagVer() As Integer
            Get
                Return CType(Me("colTaggingListViewIndexID3TagVer"),Integer)
            End Get
            Set
                Me("colTaggingListViewIndexID3TagVer") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("25")>  _
        Public Property colTaggingListViewIndexChannels() As Integer
            Get
                Return CType(Me("colTaggingListViewIndexChannels"),Integer)
            End Get
            Set
                Me("colTaggingListViewIndexChannels") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property AudioPlayerEqEnabled() As Boolean
            Get
                Return CType(Me("AudioPlayerEqEnabled"),Boolean)
            End Get
            Set
                Me("AudioPlayerEqEnabled") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property AudioPlayerEqMasterGain() As Integer
            Get
                Return CType(Me("AudioPlayerEqMasterGain"),Integer)
            End Get
            Set
                Me("AudioPlayerEqMasterGain") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property AudioPlayerEqBand1() As Integer
            Get
                Return CType(Me("AudioPlayerEqBand1"),Integer)
            End Get
            Set
                Me("AudioPlayerEqBand1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property AudioPlayerEqBand2() As Integer
            Get
                Return CType(Me("AudioPlayerEqBand2"),Integer)
            End Get
            Set
                Me("AudioPlayerEqBand2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property AudioPlayerEqBand3() As Integer
            Get
                Return CType(Me("AudioPlayerEqBand3"),Integer)
            End Get
            Set
                Me("AudioPlayerEqBand3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property AudioPlayerEqBand4() As Integer
            Get
                Return CType(Me("AudioPlayerEqBand4"),Integer)
            End Get
            Set
                Me("AudioPlayerEqBand4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property AudioPlayerEqBand5() As Integer
            Get
                Return CType(Me("AudioPlayerEqBand5"),Integer)
            End Get
            Set
                Me("AudioPlayerEqBand5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property AudioPlayerEqBand6() As Integer
            Get
                Return CType(Me("AudioPlayerEqBand6"),Integer)
            End Get
            Set
                Me("AudioPlayerEqBand6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property AudioPlayerEqBand7() As Integer
            Get
                Return CType(Me("AudioPlayerEqBand7"),Integer)
            End Get
            Set
                Me("AudioPlayerEqBand7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property AudioPlayerEqBand8() As Integer
            Get
                Return CType(Me("AudioPlayerEqBand8"),Integer)
            End Get
            Set
                Me("AudioPlayerEqBand8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property AudioPlayerEqBand9() As Integer
            Get
                Return CType(Me("AudioPlayerEqBand9"),Integer)
            End Get
            Set
                Me("AudioPlayerEqBand9") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property AudioPlayerEqBand10() As Integer
            Get
                Return CType(Me("AudioPlayerEqBand10"),Integer)
            End Get
            Set
                Me("AudioPlayerEqBand10") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("50")>  _
        Public Property AudioPlayerVolume() As Integer
            Get
                Return CType(Me("AudioPlayerVolume"),Integer)
            End Get
            Set
                Me("AudioPlayerVolume") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property frmEditTagComposersLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmEditTagComposersLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmEditTagComposersLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property frmEditTagCommentsLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmEditTagCommentsLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmEditTagCommentsLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("150")>  _
        Public Property colTaggingListViewWidthComments() As Integer
            Get
                Return CType(Me("colTaggingListViewWidthComments"),Integer)
            End Get
            Set
                Me("colTaggingListViewWidthComments") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("26")>  _
        Public Property colTaggingListViewIndexComments() As Integer
            Get
                Return CType(Me("colTaggingListViewIndexComments"),Integer)
            End Get
            Set
                Me("colTaggingListViewIndexComments") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property LastFileIOTaggingAddFolderPath() As String
            Get
                Return CType(Me("LastFileIOTaggingAddFolderPath"),String)
            End Get
            Set
                Me("LastFileIOTaggingAddFolderPath") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property LastFileIOTaggingAddFilePath() As String
            Get
                Return CType(Me("LastFileIOTaggingAddFilePath"),String)
            End Get
            Set
                Me("LastFileIOTaggingAddFilePath") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property LastFileIOTaggingComputerExplorerPath() As String
            Get
                Return CType(Me("LastFileIOTaggingComputerExplorerPath"),String)
            End Get
            Set
                Me("LastFileIOTaggingComputerExplorerPath") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property frmEditTagMultiLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmEditTagMultiLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmEditTagMultiLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property frmReplaceTextLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmReplaceTextLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmReplaceTextLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property frmReplaceTextApplyToArtist() As Boolean
            Get
                Return CType(Me("frmReplaceTextApplyToArtist"),Boolean)
            End Get
            Set
                Me("frmReplaceTextApplyToArtist") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property frmReplaceTextApplyToAlbum() As Boolean
            Get
                Return CType(Me("frmReplaceTextApplyToAlbum"),Boolean)
            End Get
            Set
                Me("frmReplaceTextApplyToAlbum") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property frmReplaceTextApplyToTitle() As Boolean
            Get
                Return CType(Me("frmReplaceTextApplyToTitle"),Boolean)
            End Get
            Set
                Me("frmReplaceTextApplyToTitle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property frmReplaceTextApplyToFileName() As Boolean
            Get
                Return CType(Me("frmReplaceTextApplyToFileName"),Boolean)
            End Get
            Set
                Me("frmReplaceTextApplyToFileName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property frmEditTagGroupingLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmEditTagGroupingLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmEditTagGroupingLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("50")>  _
        Public Property AudioPlayerPlaylistVolume() As Integer
            Get
                Return CType(Me("AudioPlayerPlaylistVolume"),Integer)
            End Get
            Set
                Me("AudioPlayerPlaylistVolume") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property AudioPlayerPlaylistEqEnabled() As Boolean
            Get
                Return CType(Me("AudioPlayerPlaylistEqEnabled"),Boolean)
            End Get
            Set
                Me("AudioPlayerPlaylistEqEnabled") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property AudioPlayerPlaylistEqMasterGain() As Integer
            Get
                Return CType(Me("AudioPlayerPlaylistEqMasterGain"),Integer)
            End Get
            Set
                Me("AudioPlayerPlaylistEqMasterGain") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property AudioPlayerPlaylistEqBand1() As Integer
            Get
                Return CType(Me("AudioPlayerPlaylistEqBand1"),Integer)
            End Get
            Set
                Me("AudioPlayerPlaylistEqBand1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property AudioPlayerPlaylistEqBand2() As Integer
            Get
                Return CType(Me("AudioPlayerPlaylistEqBand2"),Integer)
            End Get
            Set
                Me("AudioPlayerPlaylistEqBand2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property AudioPlayerPlaylistEqBand3() As Integer
            Get
                Return CType(Me("AudioPlayerPlaylistEqBand3"),Integer)
            End Get
            Set
                Me("AudioPlayerPlaylistEqBand3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property AudioPlayerPlaylistEqBand4() As Integer
            Get
                Return CType(Me("AudioPlayerPlaylistEqBand4"),Integer)
            End Get
            Set
                Me("AudioPlayerPlaylistEqBand4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property AudioPlayerPlaylistEqBand5() As Integer
            Get
                Return CType(Me("AudioPlayerPlaylistEqBand5"),Integer)
            End Get
            Set
                Me("AudioPlayerPlaylistEqBand5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property AudioPlayerPlaylistEqBand6() As Integer
            Get
                Return CType(Me("AudioPlayerPlaylistEqBand6"),Integer)
            End Get
            Set
                Me("AudioPlayerPlaylistEqBand6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property AudioPlayerPlaylistEqBand7() As Integer
            Get
                Return CType(Me("AudioPlayerPlaylistEqBand7"),Integer)
            End Get
            Set
                Me("AudioPlayerPlaylistEqBand7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property AudioPlayerPlaylistEqBand8() As Integer
            Get
                Return CType(Me("AudioPlayerPlaylistEqBand8"),Integer)
            End Get
            Set
                Me("AudioPlayerPlaylistEqBand8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property AudioPlayerPlaylistEqBand9() As Integer
            Get
                Return CType(Me("AudioPlayerPlaylistEqBand9"),Integer)
            End Get
            Set
                Me("AudioPlayerPlaylistEqBand9") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property AudioPlayerPlaylistEqBand10() As Integer
            Get
                Return CType(Me("AudioPlayerPlaylistEqBand10"),Integer)
            End Get
            Set
                Me("AudioPlayerPlaylistEqBand10") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("200")>  _
        Public Property colPlaylistListviewWidthFileName() As Integer
            Get
                Return CType(Me("colPlaylistListviewWidthFileName"),Integer)
            End Get
            Set
                Me("colPlaylistListviewWidthFileName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property frmLyricsLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmLyricsLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmLyricsLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("650, 650")>  _
        Public Property frmLyricsSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("frmLyricsSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("frmLyricsSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property frmBulkRenameFilesLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmBulkRenameFilesLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmBulkRenameFilesLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property frmBulkRenameFilesAppendMode() As Boolean
            Get
                Return CType(Me("frmBulkRenameFilesAppendMode"),Boolean)
            End Get
            Set
                Me("frmBulkRenameFilesAppendMode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("00")>  _
        Public Property frmBulkRenameFilesDigitMask() As String
            Get
                Return CType(Me("frmBulkRenameFilesDigitMask"),String)
            End Get
            Set
                Me("frmBulkRenameFilesDigitMask") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("-")>  _
        Public Property frmBulkRenameFilesSepChar() As String
            Get
                Return CType(Me("frmBulkRenameFilesSepChar"),String)
            End Get
            Set
                Me("frmBulkRenameFilesSepChar") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property frmRenameFileLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmRenameFileLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmRenameFileLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property dlgFileOverwriteConfirmLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("dlgFileOverwriteConfirmLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("dlgFileOverwriteConfirmLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property DiscRipperFormLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("DiscRipperFormLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("DiscRipperFormLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1020, 640")>  _
        Public Property DiscRipperFormSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("DiscRipperFormSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("DiscRipperFormSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Normal")>  _
        Public Property DiscRipperWindowState() As Global.System.Windows.Forms.FormWindowState
            Get
                Return CType(Me("DiscRipperWindowState"),Global.System.Windows.Forms.FormWindowState)
            End Get
            Set
                Me("DiscRipperWindowState") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property DiscRipperBasePath() As String
            Get
                Return CType(Me("DiscRipperBasePath"),String)
            End Get
            Set
                Me("DiscRipperBasePath") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property DiscRipperCreateFolderForArtist() As Boolean
            Get
                Return CType(Me("DiscRipperCreateFolderForArtist"),Boolean)
            End Get
            Set
                Me("DiscRipperCreateFolderForArtist") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property DiscRipperCreateFolderForCDTitle() As Boolean
            Get
                Return CType(Me("DiscRipperCreateFolderForCDTitle"),Boolean)
            End Get
            Set
                Me("DiscRipperCreateFolderForCDTitle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property DiscRipperPrefixTitleFolderWithYear() As Boolean
            Get
                Return CType(Me("DiscRipperPrefixTitleFolderWithYear"),Boolean)
            End Get
            Set
                Me("DiscRipperPrefixTitleFolderWithYear") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property DiscRipperAutoPrefixFileNameWithTrackNum() As Boolean
            Get
                Return CType(Me("DiscRipperAutoPrefixFileNameWithTrackNum"),Boolean)
            End Get
            Set
                Me("DiscRipperAutoPrefixFileNameWithTrackNum") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property DiscRipperAutoPrefixWithTrackNumOnTrackTitles() As Boolean
            Get
                Return CType(Me("DiscRipperAutoPrefixWithTrackNumOnTrackTitles"),Boolean)
            End Get
            Set
                Me("DiscRipperAutoPrefixWithTrackNumOnTrackTitles") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property DiscRipperMp3EncodeEnabled() As Boolean
            Get
                Return CType(Me("DiscRipperMp3EncodeEnabled"),Boolean)
            End Get
            Set
                Me("DiscRipperMp3EncodeEnabled") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property DiscRipperAutoTagTracks() As Boolean
            Get
                Return CType(Me("DiscRipperAutoTagTracks"),Boolean)
            End Get
            Set
                Me("DiscRipperAutoTagTracks") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property DiscRipperAutoEjectAfterRip() As Boolean
            Get
                Return CType(Me("DiscRipperAutoEjectAfterRip"),Boolean)
            End Get
            Set
                Me("DiscRipperAutoEjectAfterRip") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property DiscRipperCreateM3uPlaylist() As Boolean
            Get
                Return CType(Me("DiscRipperCreateM3uPlaylist"),Boolean)
            End Get
            Set
                Me("DiscRipperCreateM3uPlaylist") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property DiscRipperKeepWaveFiles() As Boolean
            Get
                Return CType(Me("DiscRipperKeepWaveFiles"),Boolean)
            End Get
            Set
                Me("DiscRipperKeepWaveFiles") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("320")>  _
        Public Property DiscRipperBitRate() As String
            Get
                Return CType(Me("DiscRipperBitRate"),String)
            End Get
            Set
                Me("DiscRipperBitRate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property DiscRipperIsCopyRight() As Boolean
            Get
                Return CType(Me("DiscRipperIsCopyRight"),Boolean)
            End Get
            Set
                Me("DiscRipperIsCopyRight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property DiscRipperIsCRC() As Boolean
            Get
                Return CType(Me("DiscRipperIsCRC"),Boolean)
            End Get
            Set
                Me("DiscRipperIsCRC") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property DiscRipperIsOriginal() As Boolean
            Get
                Return CType(Me("DiscRipperIsOriginal"),Boolean)
            End Get
            Set
                Me("DiscRipperIsOriginal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property DiscRipperIsPrivate() As Boolean
            Get
                Return CType(Me("DiscRipperIsPrivate"),Boolean)
            End Get
            Set
                Me("DiscRipperIsPrivate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property DiscRipperIsVBREnabled() As Boolean
            Get
                Return CType(Me("DiscRipperIsVBREnabled"),Boolean)
            End Get
            Set
                Me("DiscRipperIsVBREnabled") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Average")>  _
        Public Property DiscRipperVBRMethod() As String
            Get
                Return CType(Me("DiscRipperVBRMethod"),String)
            End Get
            Set
                Me("DiscRipperVBRMethod") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property DiscRipperVBRMaxBitRate() As String
            Get
                Return CType(Me("DiscRipperVBRMaxBitRate"),String)
            End Get
            Set
                Me("DiscRipperVBRMaxBitRate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property DiscRipperVBRAvgBitRate() As String
            Get
                Return CType(Me("DiscRipperVBRAvgBitRate"),String)
            End Get
            Set
                Me("DiscRipperVBRAvgBitRate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property DiscRipperVBRQuality() As Integer
            Get
                Return CType(Me("DiscRipperVBRQuality"),Integer)
            End Get
            Set
                Me("DiscRipperVBRQuality") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Microsoft Sans Serif, 12pt")>  _
        Public Property DiscRipperTrackListFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("DiscRipperTrackListFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("DiscRipperTrackListFont") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property DiscRipperLastDeviceLetter() As String
            Get
                Return CType(Me("DiscRipperLastDeviceLetter"),String)
            End Get
            Set
                Me("DiscRipperLastDeviceLetter") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property OptionsAutoClearListWhenAddingFiles() As Boolean
            Get
                Return CType(Me("OptionsAutoClearListWhenAddingFiles"),Boolean)
            End Get
            Set
                Me("OptionsAutoClearListWhenAddingFiles") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property OptionsNoTagsOnly() As Boolean
            Get
                Return CType(Me("OptionsNoTagsOnly"),Boolean)
            End Get
            Set
                Me("OptionsNoTagsOnly") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property OptionsShowRowHeadersInTaggingList() As Boolean
            Get
                Return CType(Me("OptionsShowRowHeadersInTaggingList"),Boolean)
            End Get
            Set
                Me("OptionsShowRowHeadersInTaggingList") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property OptionsShowToolTips() As Boolean
            Get
                Return CType(Me("OptionsShowToolTips"),Boolean)
            End Get
            Set
                Me("OptionsShowToolTips") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Microsoft Sans Serif, 8.25pt")>  _
        Public Property OptionsDisplayFontTaggingFileList() As Global.System.Drawing.Font
            Get
                Return CType(Me("OptionsDisplayFontTaggingFileList"),Global.System.Drawing.Font)
            End Get
            Set
                Me("OptionsDisplayFontTaggingFileList") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Microsoft Sans Serif, 8.25pt")>  _
        Public Property OptionsDisplayFontComputerExplorer() As Global.System.Drawing.Font
            Get
                Return CType(Me("OptionsDisplayFontComputerExplorer"),Global.System.Drawing.Font)
            End Get
            Set
                Me("OptionsDisplayFontComputerExplorer") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("25")>  _
        Public Property OptionsMaxUndoLevels() As Integer
            Get
                Return CType(Me("OptionsMaxUndoLevels"),Integer)
            End Get
            Set
                Me("OptionsMaxUndoLevels") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property OptionsButtonGlowEffectForXP() As Boolean
            Get
                Return CType(Me("OptionsButtonGlowEffectForXP"),Boolean)
            End Get
            Set
                Me("OptionsButtonGlowEffectForXP") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property OptionsShowTaggingAudioPanel() As Boolean
            Get
                Return CType(Me("OptionsShowTaggingAudioPanel"),Boolean)
            End Get
            Set
                Me("OptionsShowTaggingAudioPanel") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Microsoft Sans Serif, 12pt")>  _
        Public Property OptionsDisplayFontLyricsEditor() As Global.System.Drawing.Font
            Get
                Return CType(Me("OptionsDisplayFontLyricsEditor"),Global.System.Drawing.Font)
            End Get
            Set
                Me("OptionsDisplayFontLyricsEditor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property colTaggingListViewVisibleStatus() As Boolean
            Get
                Return CType(Me("colTaggingListViewVisibleStatus"),Boolean)
            End Get
            Set
                Me("colTaggingListViewVisibleStatus") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property colTaggingListViewVisibleFileName() As Boolean
            Get
                Return CType(Me("colTaggingListViewVisibleFileName"),Boolean)
            End Get
            Set
                Me("colTaggingListViewVisibleFileName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property colTaggingListViewVisibleHasArtwork() As Boolean
            Get
                Return CType(Me("colTaggingListViewVisibleHasArtwork"),Boolean)
            End Get
            Set
                Me("colTaggingListViewVisibleHasArtwork") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property colTaggingListViewVisibleArtist() As Boolean
            Get
                Return CType(Me("colTaggingListViewVisibleArtist"),Boolean)
            End Get
            Set
                Me("colTaggingListViewVisibleArtist") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property colTaggingListViewVisibleComposers() As Boolean
            Get
                Return CType(Me("colTaggingListViewVisibleComposers"),Boolean)
            End Get
            Set
                Me("colTaggingListViewVisibleComposers") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property colTaggingListViewVisibleAlbum() As Boolean
            Get
                Return CType(Me("colTaggingListViewVisibleAlbum"),Boolean)
            End Get
            Set
                Me("colTaggingListViewVisibleAlbum") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property colTaggingListViewVisibleDiscNumber() As Boolean
            Get
                Return CType(Me("colTaggingListViewVisibleDiscNumber"),Boolean)
            End Get
            Set
                Me("colTaggingListViewVisibleDiscNumber") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property colTaggingListViewVisibleTrackNumber() As Boolean
            Get
                Return CType(Me("colTaggingListViewVisibleTrackNumber"),Boolean)
            End Get
            Set
                Me("colTaggingListViewVisibleTrackNumber") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property colTaggingListViewVisibleTitle() As Boolean
            Get
                Return CType(Me("colTaggingListViewVisibleTitle"),Boolean)
            End Get
            Set
                Me("colTaggingListViewVisibleTitle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property colTaggingListViewVisibleTime() As Boolean
            Get
                Return CType(Me("colTaggingListViewVisibleTime"),Boolean)
            End Get
            Set
                Me("colTaggingListViewVisibleTime") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property colTaggingListViewVisibleHasLyrics() As Boolean
            Get
                Return CType(Me("colTaggingListViewVisibleHasLyrics"),Boolean)
            End Get
            Set
                Me("colTaggingListViewVisibleHasLyrics") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property colTaggingListViewVisibleYear() As Boolean
            Get
                Return CType(Me("colTaggingListViewVisibleYear"),Boolean)
            End Get
            Set
                Me("colTaggingListViewVisibleYear") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property colTaggingListViewVisibleV1Genre() As Boolean
            Get
                Return CType(Me("colTaggingListViewVisibleV1Genre"),Boolean)
            End Get
            Set
                Me("colTaggingListViewVisibleV1Genre") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property colTaggingListViewVisibleV2Genre() As Boolean
            Get
                Return CType(Me("colTaggingListViewVisibleV2Genre"),Boolean)
            End Get
            Set
                Me("colTaggingListViewVisibleV2Genre") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property colTaggingListViewVisibleGrouping() As Boolean
            Get
                Return CType(Me("colTaggingListViewVisibleGrouping"),Boolean)
            End Get
            Set
                Me("colTaggingListViewVisibleGrouping") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property colTaggingListViewVisibleBPM() As Boolean
            Get
                Return CType(Me("colTaggingListViewVisibleBPM"),Boolean)
            End Get
            Set
                Me("colTaggingListViewVisibleBPM") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property colTaggingListViewVisibleID3TagVer() As Boolean
            Get
                Return CType(Me("colTaggingListViewVisibleID3TagVer"),Boolean)
            End Get
            Set
                Me("colTaggingListViewVisibleID3TagVer") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property colTaggingListViewVisibleBitRate() As Boolean
            Get
                Return CType(Me("colTaggingListViewVisibleBitRate"),Boolean)
            End Get
            Set
                Me("colTaggingListViewVisibleBitRate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property colTaggingListViewVisibleFrequency() As Boolean
            Get
                Return CType(Me("colTaggingListViewVisibleFrequency"),Boolean)
            End Get
            Set
                Me("colTaggingListViewVisibleFrequency") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property colTaggingListViewVisibleChannels() As Boolean
            Get
                Return CType(Me("colTaggingListViewVisibleChannels"),Boolean)
            End Get
            Set
                Me("colTaggingListViewVisibleChannels") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property colTaggingListViewVisibleFileDate() As Boolean
            Get
                Return CType(Me("colTaggingListViewVisibleFileDate"),Boolean)
            End Get
            Set
                Me("colTaggingListViewVisibleFileDate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property colTaggingListViewVisibleFileSize() As Boolean
            Get
                Return CType(Me("colTaggingListViewVisibleFileSize"),Boolean)
            End Get
            Set
                Me("colTaggingListViewVisibleFileSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property colTaggingListViewVisibleComments() As Boolean
            Get
                Return CType(Me("colTaggingListViewVisibleComments"),Boolean)
            End Get
            Set
                Me("colTaggingListViewVisibleComments") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("394, 394")>  _
        Public Property frmArtworkViewerSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("frmArtworkViewerSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("frmArtworkViewerSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property frmArtworkViewerLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmArtworkViewerLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmArtworkViewerLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property AdvisoryRemoveArtwork() As Boolean
            Get
                Return CType(Me("AdvisoryRemoveArtwork"),Boolean)
            End Get
            Set
                Me("AdvisoryRemoveArtwork") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property frmInsertTitleTextLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmInsertTitleTextLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmInsertTitleTextLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ConfirmAppShutDown() As Boolean
            Get
                Return CType(Me("ConfirmAppShutDown"),Boolean)
            End Get
            Set
                Me("ConfirmAppShutDown") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property AdvisoryTaggingListViewSorting() As Boolean
            Get
                Return CType(Me("AdvisoryTaggingListViewSorting"),Boolean)
            End Get
            Set
                Me("AdvisoryTaggingListViewSorting") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property AdvisoryRemoveAllTags() As Boolean
            Get
                Return CType(Me("AdvisoryRemoveAllTags"),Boolean)
            End Get
            Set
                Me("AdvisoryRemoveAllTags") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property AdvisoryRemoveLyrics() As Boolean
            Get
                Return CType(Me("AdvisoryRemoveLyrics"),Boolean)
            End Get
            Set
                Me("AdvisoryRemoveLyrics") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property frmTrimSpecialCharsLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmTrimSpecialCharsLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmTrimSpecialCharsLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property frmTrimSpecialCharsReplaceInArtist() As Boolean
            Get
                Return CType(Me("frmTrimSpecialCharsReplaceInArtist"),Boolean)
            End Get
            Set
                Me("frmTrimSpecialCharsReplaceInArtist") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property frmTrimSpecialCharsReplaceInAlbum() As Boolean
            Get
                Return CType(Me("frmTrimSpecialCharsReplaceInAlbum"),Boolean)
            End Get
            Set
                Me("frmTrimSpecialCharsReplaceInAlbum") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property frmTrimSpecialCharsReplaceInTitle() As Boolean
            Get
                Return CType(Me("frmTrimSpecialCharsReplaceInTitle"),Boolean)
            End Get
            Set
                Me("frmTrimSpecialCharsReplaceInTitle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property frmTrimSpecialCharsReplaceInFileName() As Boolean
            Get
                Return CType(Me("frmTrimSpecialCharsReplaceInFileName"),Boolean)
            End Get
            Set
                Me("frmTrimSpecialCharsReplaceInFileName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property frmTrimSpecialCharsReplaceSquareBrackets() As Boolean
            Get
                Return CType(Me("frmTrimSpecialCharsReplaceSquareBrackets"),Boolean)
            End Get
            Set
                Me("frmTrimSpecialCharsReplaceSquareBrackets") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property frmTrimSpecialCharsReplaceRoundBrackets() As Boolean
            Get
                Return CType(Me("frmTrimSpecialCharsReplaceRoundBrackets"),Boolean)
            End Get
            Set
                Me("frmTrimSpecialCharsReplaceRoundBrackets") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property frmTrimSpecialCharsReplaceCurlyBraces() As Boolean
            Get
                Return CType(Me("frmTrimSpecialCharsReplaceCurlyBraces"),Boolean)
            End Get
            Set
                Me("frmTrimSpecialCharsReplaceCurlyBraces") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property frmTrimSpecialCharsReplaceSharpChar() As Boolean
            Get
                Return CType(Me("frmTrimSpecialCharsReplaceSharpChar"),Boolean)
            End Get
            Set
                Me("frmTrimSpecialCharsReplaceSharpChar") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property frmTrimSpecialCharsReplacePercentTwenty() As Boolean
            Get
                Return CType(Me("frmTrimSpecialCharsReplacePercentTwenty"),Boolean)
            End Get
            Set
                Me("frmTrimSpecialCharsReplacePercentTwenty") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property frmTrimSpecialCharsReplaceDashes() As Boolean
            Get
                Return CType(Me("frmTrimSpecialCharsReplaceDashes"),Boolean)
            End Get
            Set
                Me("frmTrimSpecialCharsReplaceDashes") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property frmTrimSpecialCharsReplaceUnderscores() As Boolean
            Get
                Return CType(Me("frmTrimSpecialCharsReplaceUnderscores"),Boolean)
            End Get
            Set
                Me("frmTrimSpecialCharsReplaceUnderscores") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property frmTrimSpecialCharsReplaceSpaces() As Boolean
            Get
                Return CType(Me("frmTrimSpecialCharsReplaceSpaces"),Boolean)
            End Get
            Set
                Me("frmTrimSpecialCharsReplaceSpaces") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property frmTrimSpecialCharsReplaceSquareBracketsWith() As String
            Get
                Return CType(Me("frmTrimSpecialCharsReplaceSquareBracketsWith"),String)
            End Get
            Set
                Me("frmTrimSpecialCharsReplaceSquareBracketsWith") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property frmTrimSpecialCharsReplaceRoundBracketsWith() As String
            Get
                Return CType(Me("frmTrimSpecialCharsReplaceRoundBracketsWith"),String)
            End Get
            Set
                Me("frmTrimSpecialCharsReplaceRoundBracketsWith") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property frmTrimSpecialCharsReplaceCurlyBracesWith() As String
            Get
                Return CType(Me("frmTrimSpecialCharsReplaceCurlyBracesWith"),String)
            End Get
            Set
                Me("frmTrimSpecialCharsReplaceCurlyBracesWith") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property frmTrimSpecialCharsReplaceSharpCharWith() As String
            Get
                Return CType(Me("frmTrimSpecialCharsReplaceSharpCharWith"),String)
            End Get
            Set
                Me("frmTrimSpecialCharsReplaceSharpCharWith") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property frmTrimSpecialCharsReplacePercentTwentyWith() As String
            Get
                Return CType(Me("frmTrimSpecialCharsReplacePercentTwentyWith"),String)
            End Get
            Set
                Me("frmTrimSpecialCharsReplacePercentTwentyWith") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property frmTrimSpecialCharsReplaceDashQty() As Integer
            Get
                Return CType(Me("frmTrimSpecialCharsReplaceDashQty"),Integer)
            End Get
            Set
                Me("frmTrimSpecialCharsReplaceDashQty") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property frmTrimSpecialCharsReplaceUnderscoreQty() As Integer
            Get
                Return CType(Me("frmTrimSpecialCharsReplaceUnderscoreQty"),Integer)
            End Get
            Set
                Me("frmTrimSpecialCharsReplaceUnderscoreQty") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property frmTrimSpecialCharsReplaceSpaceQty() As Integer
            Get
                Return CType(Me("frmTrimSpecialCharsReplaceSpaceQty"),Integer)
            End Get
            Set
                Me("frmTrimSpecialCharsReplaceSpaceQty") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property frmTrimSpecialCharsReplaceDashesWith() As String
            Get
                Return CType(Me("frmTrimSpecialCharsReplaceDashesWith"),String)
            End Get
            Set
                Me("frmTrimSpecialCharsReplaceDashesWith") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property frmTrimSpecialCharsReplaceUnderscoresWith() As String
            Get
                Return CType(Me("frmTrimSpecialCharsReplaceUnderscoresWith"),String)
            End Get
            Set
                Me("frmTrimSpecialCharsReplaceUnderscoresWith") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property frmTrimSpecialCharsReplaceSpacesWith() As String
            Get
                Return CType(Me("frmTrimSpecialCharsReplaceSpacesWith"),String)
            End Get
            Set
                Me("frmTrimSpecialCharsReplaceSpacesWith") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("01/01/0001 00:00:00")>  _
        Public Property OptionsUpdateProductNextReminderDate() As Date
            Get
                Return CType(Me("OptionsUpdateProductNextReminderDate"),Date)
            End Get
            Set
                Me("OptionsUpdateProductNextReminderDate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property AdvisoryManualCheckForUpdates() As Boolean
            Get
                Return CType(Me("AdvisoryManualCheckForUpdates"),Boolean)
            End Get
            Set
                Me("AdvisoryManualCheckForUpdates") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property AdvisoryProductRegistrationSaveWork() As Boolean
            Get
                Return CType(Me("AdvisoryProductRegistrationSaveWork"),Boolean)
            End Get
            Set
                Me("AdvisoryProductRegistrationSaveWork") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property DisplayEULA() As Boolean
            Get
                Return CType(Me("DisplayEULA"),Boolean)
            End Get
            Set
                Me("DisplayEULA") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Window")>  _
        Public Property OptionsListViewBgColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("OptionsListViewBgColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("OptionsListViewBgColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property OptionsListViewShowGridLines() As Boolean
            Get
                Return CType(Me("OptionsListViewShowGridLines"),Boolean)
            End Get
            Set
                Me("OptionsListViewShowGridLines") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3")>  _
        Public Property colAutoLookupIndexAlbum() As Integer
            Get
                Return CType(Me("colAutoLookupIndexAlbum"),Integer)
            End Get
            Set
                Me("colAutoLookupIndexAlbum") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property colAutoLookupIndexArtist() As Integer
            Get
                Return CType(Me("colAutoLookupIndexArtist"),Integer)
            End Get
            Set
                Me("colAutoLookupIndexArtist") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property colAutoLookupIndexComposers() As Integer
            Get
                Return CType(Me("colAutoLookupIndexComposers"),Integer)
            End Get
            Set
                Me("colAutoLookupIndexComposers") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property colAutoLookupIndexFileName() As Integer
            Get
                Return CType(Me("colAutoLookupIndexFileName"),Integer)
            End Get
            Set
                Me("colAutoLookupIndexFileName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("7")>  _
        Public Property colAutoLookupIndexGenre() As Integer
            Get
                Return CType(Me("colAutoLookupIndexGenre"),Integer)
            End Get
            Set
                Me("colAutoLookupIndexGenre") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property colAutoLookupIndexHasArtwork() As Integer
            Get
                Return CType(Me("colAutoLookupIndexHasArtwork"),Integer)
            End Get
            Set
                Me("colAutoLookupIndexHasArtwork") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("9")>  _
        Public Property colAutoLookupIndexHasLyrics() As Integer
            Get
                Return CType(Me("colAutoLookupIndexHasLyrics"),Integer)
            End Get
            Set
                Me("colAutoLookupIndexHasLyrics") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property colAutoLookupIndexStatus() As Integer
            Get
                Return CType(Me("colAutoLookupIndexStatus"),Integer)
            End Get
            Set
                Me("colAutoLookupIndexStatus") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property colAutoLookupIndexTrackNumber() As Integer
            Get
                Return CType(Me("colAutoLookupIndexTrackNumber"),Integer)
            End Get
            Set
                Me("colAutoLookupIndexTrackNumber") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property colAutoLookupIndexTrackTitle() As Integer
            Get
                Return CType(Me("colAutoLookupIndexTrackTitle"),Integer)
            End Get
            Set
                Me("colAutoLookupIndexTrackTitle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("6")>  _
        Public Property colAutoLookupIndexYear() As Integer
            Get
                Return CType(Me("colAutoLookupIndexYear"),Integer)
            End Get
            Set
                Me("colAutoLookupIndexYear") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property colAutoLookupWidthAlbum() As Integer
            Get
                Return CType(Me("colAutoLookupWidthAlbum"),Integer)
            End Get
            Set
                Me("colAutoLookupWidthAlbum") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property colAutoLookupWidthArtist() As Integer
            Get
                Return CType(Me("colAutoLookupWidthArtist"),Integer)
            End Get
            Set
                Me("colAutoLookupWidthArtist") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property colAutoLookupWidthComposers() As Integer
            Get
                Return CType(Me("colAutoLookupWidthComposers"),Integer)
            End Get
            Set
                Me("colAutoLookupWidthComposers") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property colAutoLookupWidthFileName() As Integer
            Get
                Return CType(Me("colAutoLookupWidthFileName"),Integer)
            End Get
            Set
                Me("colAutoLookupWidthFileName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property colAutoLookupWidthGenre() As Integer
            Get
                Return CType(Me("colAutoLookupWidthGenre"),Integer)
            End Get
            Set
                Me("colAutoLookupWidthGenre") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property colAutoLookupWidthHasArtwork() As Integer
            Get
                Return CType(Me("colAutoLookupWidthHasArtwork"),Integer)
            End Get
            Set
                Me("colAutoLookupWidthHasArtwork") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property colAutoLookupWidthHasLyrics() As Integer
            Get
                Return CType(Me("colAutoLookupWidthHasLyrics"),Integer)
            End Get
            Set
                Me("colAutoLookupWidthHasLyrics") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property colAutoLookupWidthStatus() As Integer
            Get
                Return CType(Me("colAutoLookupWidthStatus"),Integer)
            End Get
            Set
                Me("colAutoLookupWidthStatus") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property colAutoLookupWidthTrackNumber() As Integer
            Get
                Return CType(Me("colAutoLookupWidthTrackNumber"),Integer)
            End Get
            Set
                Me("colAutoLookupWidthTrackNumber") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property colAutoLookupWidthTrackTitle() As Integer
            Get
                Return CType(Me("colAutoLookupWidthTrackTitle"),Integer)
            End Get
            Set
                Me("colAutoLookupWidthTrackTitle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property colAutoLookupWidthYear() As Integer
            Get
                Return CType(Me("colAutoLookupWidthYear"),Integer)
            End Get
            Set
                Me("colAutoLookupWidthYear") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property frmBatchAssignIRSCCodesCountryCode() As String
            Get
                Return CType(Me("frmBatchAssignIRSCCodesCountryCode"),String)
            End Get
            Set
                Me("frmBatchAssignIRSCCodesCountryCode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property frmBatchAssignIRSCCodesLastUsedDesignation() As String
            Get
                Return CType(Me("frmBatchAssignIRSCCodesLastUsedDesignation"),String)
            End Get
            Set
                Me("frmBatchAssignIRSCCodesLastUsedDesignation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property frmBatchAssignIRSCCodesLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmBatchAssignIRSCCodesLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmBatchAssignIRSCCodesLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property frmBatchAssignIRSCCodesRegistrant() As String
            Get
                Return CType(Me("frmBatchAssignIRSCCodesRegistrant"),String)
            End Get
            Set
                Me("frmBatchAssignIRSCCodesRegistrant") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property frmBatchAssignIRSCCodesYear() As String
            Get
                Return CType(Me("frmBatchAssignIRSCCodesYear"),String)
            End Get
            Set
                Me("frmBatchAssignIRSCCodesYear") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property frmEditTagISRCCodeLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmEditTagISRCCodeLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmEditTagISRCCodeLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property frmFileLoadExceptionLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmFileLoadExceptionLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmFileLoadExceptionLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1024, 700")>  _
        Public Property frmFileLoadExceptionSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("frmFileLoadExceptionSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("frmFileLoadExceptionSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Normal")>  _
        Public Property frmFileLoadExceptionWindowState() As Global.System.Windows.Forms.FormWindowState
            Get
                Return CType(Me("frmFileLoadExceptionWindowState"),Global.System.Windows.Forms.FormWindowState)
            End Get
            Set
                Me("frmFileLoadExceptionWindowState") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property frmPatternRenameLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmPatternRenameLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmPatternRenameLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property frmPatternRenameOptionSeparator() As String
            Get
                Return CType(Me("frmPatternRenameOptionSeparator"),String)
            End Get
            Set
                Me("frmPatternRenameOptionSeparator") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property frmPatternRenameOptionTag1() As String
            Get
                Return CType(Me("frmPatternRenameOptionTag1"),String)
            End Get
            Set
                Me("frmPatternRenameOptionTag1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property frmPatternRenameOptionTag2() As String
            Get
                Return CType(Me("frmPatternRenameOptionTag2"),String)
            End Get
            Set
                Me("frmPatternRenameOptionTag2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property frmPatternRenameOptionTag3() As String
            Get
                Return CType(Me("frmPatternRenameOptionTag3"),String)
            End Get
            Set
                Me("frmPatternRenameOptionTag3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property frmPatternRenameOptionTag4() As String
            Get
                Return CType(Me("frmPatternRenameOptionTag4"),String)
            End Get
            Set
                Me("frmPatternRenameOptionTag4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property frmPatternRenameOptionUsePadding() As Boolean
            Get
                Return CType(Me("frmPatternRenameOptionUsePadding"),Boolean)
            End Get
            Set
                Me("frmPatternRenameOptionUsePadding") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property frmReplaceTextRegExApplyToAlbum() As Boolean
            Get
                Return CType(Me("frmReplaceTextRegExApplyToAlbum"),Boolean)
            End Get
            Set
                Me("frmReplaceTextRegExApplyToAlbum") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property frmReplaceTextRegExApplyToArtist() As Boolean
            Get
                Return CType(Me("frmReplaceTextRegExApplyToArtist"),Boolean)
            End Get
            Set
                Me("frmReplaceTextRegExApplyToArtist") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property frmReplaceTextRegExApplyToFileName() As Boolean
            Get
                Return CType(Me("frmReplaceTextRegExApplyToFileName"),Boolean)
            End Get
            Set
                Me("frmReplaceTextRegExApplyToFileName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property frmReplaceTextRegExApplyToTitle() As Boolean
            Get
                Return CType(Me("frmReplaceTextRegExApplyToTitle"),Boolean)
            End Get
            Set
                Me("frmReplaceTextRegExApplyToTitle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property frmReplaceTextRegExLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmReplaceTextRegExLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmReplaceTextRegExLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("127.0.0.1")>  _
        Public Property LicenseServerHost() As String
            Get
                Return CType(Me("LicenseServerHost"),String)
            End Get
            Set
                Me("LicenseServerHost") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8765/")>  _
        Public Property WebServerUrl() As String
            Get
                Return CType(Me("WebServerUrl"),String)
            End Get
            Set
                Me("WebServerUrl") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8765/albums/")>  _
        Public Property AlbumCatalogServiceUrl() As String
            Get
                Return CType(Me("AlbumCatalogServiceUrl"),String)
            End Get
            Set
                Me("AlbumCatalogServiceUrl") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8765/search")>  _
        Public Property LyricsSearchUrl() As String
            Get
                Return CType(Me("LyricsSearchUrl"),String)
            End Get
            Set
                Me("LyricsSearchUrl") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("errorreports@localhost")>  _
        Public Property ErrorReportMailAddress() As String
            Get
                Return CType(Me("ErrorReportMailAddress"),String)
            End Get
            Set
                Me("ErrorReportMailAddress") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("127.0.0.1")>  _
        Public Property ErrorReportSmtpServer() As String
            Get
                Return CType(Me("ErrorReportSmtpServer"),String)
            End Get
            Set
                Me("ErrorReportSmtpServer") = value
            End Set
        End Property
    End Class
End Namespace
