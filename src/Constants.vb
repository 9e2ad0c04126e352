''' <summary>
''' Character constants used by the rename dialogs.
''' </summary>
Friend NotInheritable Class Constants
    Public Const cDot As String = "."
    Public Const cSpace As String = " "
    Public Const cLeftParenth As String = "("
    Public Const cExclMark As String = "!"
    ''' <summary>
    ''' The digit place holder of a number mask: TrackListEditor.RenameSequentially puts one digit
    ''' for each "0".
    ''' </summary>
    Public Const cWildCard As String = "0"
    Public Const cCF_Text As String = "Text"
End Class
