'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"), _
 Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
Friend Module ImageResources2

    Private resourceMan As Global.System.Resources.ResourceManager

    Private resourceCulture As Global.System.Globalization.CultureInfo

    '''<summary>
    '''  Returns the cached ResourceManager instance used by this class.
    '''</summary>
    Friend Function GetResourceManager() As Global.System.Resources.ResourceManager
        If Object.ReferenceEquals(resourceMan, Nothing) Then
            Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Mp3TagExpress.Resources", GetType(ImageResources2).Assembly)
            resourceMan = temp
        End If
        Return resourceMan
    End Function

    '''<summary>
    '''  Returns the culture used for resource lookups.
    '''</summary>
    Friend Function GetResourceCulture() As Global.System.Globalization.CultureInfo
        Return resourceCulture
    End Function

    '''<summary>
    '''  Overrides the culture used for resource lookups.
    '''</summary>
    Friend Sub SetResourceCulture(ByVal value As Global.System.Globalization.CultureInfo)
        resourceCulture = value
    End Sub

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmapFirst() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject("disconnectimage", resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmapSecond() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject("Log_in", resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmapThird() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject("logo", resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmapFourth() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject("Img1", resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmapFifth() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject("View_Regular[]", resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmapSixth() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject("Search_Text[]", resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function
End Module
