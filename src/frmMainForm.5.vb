' Adds one event-capable tool strip separator field to this Windows Forms form.
Partial Public Class frmMainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to this separator's events.
    ''' </summary>
    Friend WithEvents _taggingListCopySeparator As System.Windows.Forms.ToolStripSeparator

End Class
