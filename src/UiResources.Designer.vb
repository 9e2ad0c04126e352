'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"), _
 Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
Friend Module UiResources

    Private resourceMan As Global.System.Resources.ResourceManager

    Private resourceCulture As Global.System.Globalization.CultureInfo

    '''<summary>
    '''  Returns the cached ResourceManager instance used by this class.
    '''</summary>
    Friend Function GetResourceManager() As Global.System.Resources.ResourceManager
        If Object.ReferenceEquals(resourceMan, Nothing) Then
            Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager(StringDecryptor.DecryptString(493830479), GetType(UiResources).Assembly)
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

    Friend Function GetBitmap1() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493830505), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap2() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493831832), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetIcon1() As System.Drawing.Icon
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493831816), resourceCulture)
        Return CType(obj, System.Drawing.Icon)
    End Function

    Friend Function GetText1() As String
        Return GetResourceManager().GetString(StringDecryptor.DecryptString(493831866), resourceCulture)
    End Function

    Friend Function GetBitmap3() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493785495), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap4() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493806731), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap5() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493791868), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap6() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493771567), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap7() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493831850), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap8() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493831875), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap9() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493831923), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap10() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493831909), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap11() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493831707), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetIcon2() As System.Drawing.Icon
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493831688), resourceCulture)
        Return CType(obj, System.Drawing.Icon)
    End Function

    Friend Function GetBitmap12() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493784206), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap13() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493831742), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetText2() As String
        Return GetResourceManager().GetString(StringDecryptor.DecryptString(493771284), resourceCulture)
    End Function

    Friend Function GetBitmap14() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493782284), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap15() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493794256), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap16() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493831721), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap17() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493783698), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap18() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493831774), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetText3() As String
        Return GetResourceManager().GetString(StringDecryptor.DecryptString(493831758), resourceCulture)
    End Function

    Friend Function GetBitmap19() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493831778), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap20() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493832081), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap21() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493832072), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap22() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493832116), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap23() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493832097), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap24() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493832150), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap25() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493777871), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap26() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493782354), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetText4() As String
        Return GetResourceManager().GetString(StringDecryptor.DecryptString(493832139), resourceCulture)
    End Function

    Friend Function GetBitmap27() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493832185), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap28() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493770564), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap29() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493832168), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap30() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493831966), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap31() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493790071), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap32() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493782507), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap33() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493831951), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap34() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493788568), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap35() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecryptor.DecryptString(493831999), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetText5() As String
        Return GetResourceManager().GetString(StringDecryptor.DecryptString(493831978), resourceCulture)
    End Function
End Module
