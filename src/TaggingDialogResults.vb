' Result and mode enums of the tagging dialogs. Each dialog sets and returns its own enum; the
' callers in the main form spell some members differently (Accepted, resOK ...), so those names
' stand beside the dialog's own as aliases of the same value.

''' <summary>
''' The result of a dialog that has no enum of its own (frmLibraryRefreshLocations and its caller).
''' </summary>
Public Enum DialogOutcome
    None
    OK
    Cancel
End Enum

Partial Class frmEditTagMulti
    Public Enum EditResult
        None
        Save
        Cancel
        Accepted = Save
        blnProcess_Changes_To_Group = Save
    End Enum
End Class

Partial Class frmEditTagArtist
    Public Enum DialogOutcome
        None
        OK
        Cancel
        Accepted = OK
        resOK = OK
    End Enum
End Class

Partial Class frmEditTagComposers
    Public Enum DialogOutcome
        None
        OK
        Cancel
        Accepted = OK
    End Enum
End Class

Partial Class frmEditTagComments
    Public Enum EditResult
        None
        OK
        Cancel
    End Enum
End Class

Partial Class frmEditTagGrouping
    Public Enum DialogOutcome
        None
        OK
        Cancel
    End Enum
End Class

Partial Class frmEditTagISRCCode
    Public Enum DialogOutcome
        None
        OK
        Cancel
    End Enum
End Class

Partial Class InsertTextDialog
    ''' <summary>
    ''' POSTSEP shows the start/end choice (the title insert), REGEXP hides it (the file-name
    ''' prefix). Copyright and EncodedBy are the names the main form passes for these two.
    ''' </summary>
    Public Enum InsertMode
        POSTSEP
        REGEXP
        Copyright = POSTSEP
        EncodedBy = REGEXP
    End Enum

    ''' <summary>
    ''' NoItemSelected is the default, so closing with the close box counts as no insert.
    ''' </summary>
    Public Enum CloseAction
        NoItemSelected
        INSERT
        CANCEL
    End Enum
End Class

Partial Class AppendTextForm
    Public Enum AppendMode
        EncodedBy
        Album
        Artist
    End Enum

    ''' <summary>
    ''' NoItemSelected is the default, so closing with the close box counts as no append.
    ''' </summary>
    Public Enum DialogOutcome
        NoItemSelected
        Append
        Cancel
    End Enum
End Class

Partial Class frmTrimSpecialChars
    Public Enum TrimResult
        None
        pMainOK
        pMainCancel
        OK = pMainOK
    End Enum
End Class

Partial Class frmReplaceText
    Public Enum ReplaceOutcome
        None
        OK
        Cancel
    End Enum
End Class

Partial Class frmReplaceTextRegEx
    Public Enum DialogOutcome
        None
        OkDone
        CancelDone
    End Enum
End Class

Partial Class frmPatternRename
    Public Enum PatternRenameResult
        None
        OK
        Cancel
    End Enum
End Class

Partial Class frmRenameFile
    Public Enum NavigationResult
        Forward
        Back
    End Enum
End Class

Partial Class TrackListEditor
    ''' <summary>
    ''' Which column ApplyCaseRule strips of leading (and, for titles, trailing) numbers.
    ''' </summary>
    Public Enum CaseMode
        Title
        FileName
        All
    End Enum

    ''' <summary>
    ''' Which column ApplyTextCaseToFields puts into proper case.
    ''' </summary>
    Public Enum TextCaseField
        Artist
        Title
        Genre
        Comment
        AlbumArtist
        FileName
        All
    End Enum

    Public Enum ReplaceOperation
        Artist
        Album
        Title
        Genre
        FileName
    End Enum
End Class
