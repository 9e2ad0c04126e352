'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
 Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
Friend Module ImageResources

    Private resourceMan As Global.System.Resources.ResourceManager

    Private resourceCulture As Global.System.Globalization.CultureInfo

    '''<summary>
    '''  Returns the cached ResourceManager instance used by this class.
    '''</summary>
    Friend Function GetResourceManager() As Global.System.Resources.ResourceManager
        If Object.ReferenceEquals(resourceMan, Nothing) Then
            Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager(StringDecryptor.DecryptString(493845286), GetType(ImageResources).Assembly)
            resourceMan = temp
        End If
        Return resourceMan
    End Function

    '''<summary>
    '''  Returns the culture used for all resource lookups using this strongly typed resource class.
    '''</summary>
    Friend Function GetResourceCulture() As Global.System.Globalization.CultureInfo
        Return resourceCulture
    End Function

    '''<summary>
    '''  Overrides the current thread's CurrentUICulture property for all
    '''  resource lookups using this strongly typed resource class.
    '''</summary>
    Friend Sub SetResourceCulture(ByVal value As Global.System.Globalization.CultureInfo)
        resourceCulture = value
    End Sub

    Friend Function LoadImage1() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493784940), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function LoadImage2() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493767516), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function LoadImage3() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493845318), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function LoadImage4() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493845366), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function LoadImage5() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493845349), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function LoadImage6() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493782284), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function LoadImage7() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493844631), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function LoadImage8() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493838274), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function LoadImage9() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493831778), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function LoadImage10() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493795664), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function LoadImage11() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493771020), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function LoadImage12() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493771213), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function LoadImage13() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493838322), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function LoadImage14() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493838305), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function LoadImage15() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493838097), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function LoadImage16() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493844610), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function LoadImage17() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493770564), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function LoadImage18() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493844620), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function LoadImage19() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493782507), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function LoadImage20() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493838085), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function LoadImage21() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493831999), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function
End Module
