Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Mp3TagExpress.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property

        '''<summary>
        '''  Looks up a localized string similar to MessageBoxInformation2272.
        '''</summary>
        Friend ReadOnly Property MessageBoxInformation2272() As String
            Get
                Return ResourceManager.GetString("MessageBoxInformation2272", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to MessageBoxInformation2273.
        '''</summary>
        Friend ReadOnly Property MessageBoxInformation2273() As String
            Get
                Return ResourceManager.GetString("MessageBoxInformation2273", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to MessageBoxInformation2274.
        '''</summary>
        Friend ReadOnly Property MessageBoxInformation2274() As String
            Get
                Return ResourceManager.GetString("MessageBoxInformation2274", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to MessageBoxInformation2276.
        '''</summary>
        Friend ReadOnly Property MessageBoxInformation2276() As String
            Get
                Return ResourceManager.GetString("MessageBoxInformation2276", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to MsgFileExist.
        '''</summary>
        Friend ReadOnly Property MsgFileExist() As String
            Get
                Return ResourceManager.GetString("MsgFileExist", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to MsgFileExist1.
        '''</summary>
        Friend ReadOnly Property MsgFileExist1() As String
            Get
                Return ResourceManager.GetString("MsgFileExist1", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to StatusBarInformation2275.
        '''</summary>
        Friend ReadOnly Property StatusBarInformation2275() As String
            Get
                Return ResourceManager.GetString("StatusBarInformation2275", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to StatusBarInformation2277.
        '''</summary>
        Friend ReadOnly Property StatusBarInformation2277() As String
            Get
                Return ResourceManager.GetString("StatusBarInformation2277", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Step11.
        '''</summary>
        Friend ReadOnly Property Step11() As String
            Get
                Return ResourceManager.GetString("Step11", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to TreeNodes2204.
        '''</summary>
        Friend ReadOnly Property TreeNodes2204() As String
            Get
                Return ResourceManager.GetString("TreeNodes2204", resourceCulture)
            End Get
        End Property
    End Module

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resource1

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Mp3TagExpress.Resource1", GetType(Resource1).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cancel_Text.
        '''</summary>
        Friend ReadOnly Property Cancel_Text() As String
            Get
                Return ResourceManager.GetString("Cancel_Text", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to lblCurrentAction_Text.
        '''</summary>
        Friend ReadOnly Property lblCurrentAction_Text() As String
            Get
                Return ResourceManager.GetString("lblCurrentAction_Text", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to lblCurrentAction_Text1.
        '''</summary>
        Friend ReadOnly Property lblCurrentAction_Text1() As String
            Get
                Return ResourceManager.GetString("lblCurrentAction_Text1", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
