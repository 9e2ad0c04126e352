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
         Global.System.Configuration.DefaultSettingValueAttribute("http://lyrics.wikia.com/server.php")>  _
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
    End Class
End Namespace
