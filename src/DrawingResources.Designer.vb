'''<summary>
'''  A strongly-typed resource module for the toolbar and background images (Mp3TagExpress.Resources).
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
 Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
Friend Module DrawingResources

    Private resourceMan As Global.System.Resources.ResourceManager

    Private resourceCulture As Global.System.Globalization.CultureInfo

    '''<summary>
    '''  Returns the cached ResourceManager instance used by this module.
    '''</summary>
    Friend Function GetResourceManager() As Global.System.Resources.ResourceManager
        If Object.ReferenceEquals(resourceMan, Nothing) Then
            Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Mp3TagExpress.Resources", GetType(DrawingResources).Assembly)
            resourceMan = temp
        End If
        Return resourceMan
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property gradback() As System.Drawing.Bitmap
        Get
            Dim obj As Object = GetResourceManager().GetObject("gradback", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property cross_script() As System.Drawing.Bitmap
        Get
            Dim obj As Object = GetResourceManager().GetObject("cross_script", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property SaveHS() As System.Drawing.Bitmap
        Get
            Dim obj As Object = GetResourceManager().GetObject("SaveHS", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property font() As System.Drawing.Bitmap
        Get
            Dim obj As Object = GetResourceManager().GetObject("font", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property printer_blue() As System.Drawing.Bitmap
        Get
            Dim obj As Object = GetResourceManager().GetObject("printer_blue", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property MusicSMS() As System.Drawing.Bitmap
        Get
            Dim obj As Object = GetResourceManager().GetObject("MusicSMS", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property TagArtworkArrowDownGrey() As System.Drawing.Bitmap
        Get
            Dim obj As Object = GetResourceManager().GetObject("TagArtworkArrowDownGrey", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property TagArtworkArrowUpGrey() As System.Drawing.Bitmap
        Get
            Dim obj As Object = GetResourceManager().GetObject("TagArtworkArrowUpGrey", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property
End Module
