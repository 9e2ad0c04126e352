Imports Bass.Net
Imports Core
Imports NAudio
Imports NAudio.Wave
Imports wmiRip = DeviceController.WMI
Imports deviceRip = DeviceController

Partial Public Class frmMainForm
    Inherits System.Windows.Forms.Form

End Class
