Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("VIC20PrgGen.Resources", GetType(Resources).Assembly)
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
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet00r() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet00r", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet01lr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet01lr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet01ur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet01ur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet02lr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet02lr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet02ur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet02ur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet03lr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet03lr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet03ur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet03ur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet04lr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet04lr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet04ur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet04ur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet05lr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet05lr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet05ur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet05ur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet06lr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet06lr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet06ur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet06ur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet07lr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet07lr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet07ur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet07ur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet08lr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet08lr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet08ur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet08ur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet09lr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet09lr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet09ur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet09ur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet0alr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet0alr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet0aur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet0aur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet0blr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet0blr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet0bur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet0bur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet0clr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet0clr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet0cur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet0cur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet0dlr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet0dlr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet0dur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet0dur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet0elr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet0elr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet0eur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet0eur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet0flr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet0flr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet0fur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet0fur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet10lr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet10lr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet10ur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet10ur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet11lr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet11lr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet11ur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet11ur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet12lr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet12lr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet12ur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet12ur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet13lr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet13lr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet13ur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet13ur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet14lr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet14lr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet14ur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet14ur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet15lr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet15lr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet15ur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet15ur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet16lr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet16lr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet16ur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet16ur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet17lr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet17lr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet17ur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet17ur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet18lr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet18lr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet18ur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet18ur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet19lr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet19lr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet19ur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet19ur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet1alr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet1alr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet1aur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet1aur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet1br() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet1br", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet1cr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet1cr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet1dr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet1dr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet1er() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet1er", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet1fr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet1fr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet23", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet25", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet26() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet26", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet27() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet27", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet28() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet28", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet29() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet29", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet2a() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet2a", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet2b() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet2b", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet2c() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet2c", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet2d() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet2d", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet2e() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet2e", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet2f() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet2f", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet2f1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet2f1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet30() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet30", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet31() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet31", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet33() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet33", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet34() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet34", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet35() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet35", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet36() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet36", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet37() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet37", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet38() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet38", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet39() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet39", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet3a() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet3a", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet3b() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet3b", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet3c() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet3c", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet3d() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet3d", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet3e() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet3e", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet3e1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet3e1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet3f() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet3f", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet3f1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet3f1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet40() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet40", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet41l() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet41l", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet41u() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet41u", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet42l() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet42l", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet42u() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet42u", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet42u1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet42u1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet43l() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet43l", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet43u() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet43u", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet44l1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet44l1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet44u() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet44u", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet44u1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet44u1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet45l() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet45l", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet45u() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet45u", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet46l() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet46l", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet46u() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet46u", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet47l() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet47l", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet47u() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet47u", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet47u1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet47u1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet48l() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet48l", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet48l1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet48l1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet48u() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet48u", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet48u1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet48u1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet49l() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet49l", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet49u() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet49u", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet4al() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet4al", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet4au() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet4au", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet4bl() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet4bl", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet4bu() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet4bu", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet4cl() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet4cl", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet4cu() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet4cu", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet4dl() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet4dl", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet4du() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet4du", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet4du1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet4du1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet4el() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet4el", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet4eu() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet4eu", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet4fl() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet4fl", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet4fu() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet4fu", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet50l() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet50l", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet50u() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet50u", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet51l() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet51l", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet51u() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet51u", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet52l() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet52l", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet52l1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet52l1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet52u() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet52u", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet53l() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet53l", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet53u() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet53u", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet54l() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet54l", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet54u() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet54u", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet55l() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet55l", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet55u() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet55u", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet56l() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet56l", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet56u() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet56u", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet57l() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet57l", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet57u() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet57u", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet58l() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet58l", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet58u() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet58u", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet59l() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet59l", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet59l1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet59l1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet59u() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet59u", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet5al() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet5al", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet5au() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet5au", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet5b() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet5b", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet5c() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet5c", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet5d() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet5d", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet5e() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet5e", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet5f() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet5f", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet80r() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet80r", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet81lr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet81lr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet81ur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet81ur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet82lr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet82lr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet82ur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet82ur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet83lr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet83lr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet83ur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet83ur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet84lr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet84lr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet84ur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet84ur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet85lr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet85lr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet85ur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet85ur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet86lr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet86lr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet86ur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet86ur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet87lr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet87lr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet87ur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet87ur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet88lr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet88lr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet88ur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet88ur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet89lr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet89lr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet89ur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet89ur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet8alr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet8alr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet8aur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet8aur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet8blr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet8blr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet8bur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet8bur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet8clr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet8clr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet8cur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet8cur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet8dlr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet8dlr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet8dur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet8dur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet8elr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet8elr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet8eur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet8eur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet8flr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet8flr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet8fur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet8fur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet90lr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet90lr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet90ur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet90ur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet91lr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet91lr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet91ur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet91ur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet92lr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet92lr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet92ur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet92ur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet93lr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet93lr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet93ur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet93ur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet94lr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet94lr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet94ur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet94ur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet95lr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet95lr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet95ur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet95ur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet96lr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet96lr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet96ur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet96ur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet97lr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet97lr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet97ur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet97ur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet98lr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet98lr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet98ur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet98ur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet99lr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet99lr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet99ur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet99ur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet9alr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet9alr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet9aur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet9aur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet9br() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet9br", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet9cr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet9cr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet9dr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet9dr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet9elr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet9elr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet9eur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet9eur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet9flr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet9flr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpet9fur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpet9fur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpeta0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpeta0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpeta01() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpeta01", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpeta1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpeta1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpeta2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpeta2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpeta3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpeta3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpeta4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpeta4", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpeta41() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpeta41", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpeta5() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpeta5", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpeta6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpeta6", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpeta7() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpeta7", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpeta8() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpeta8", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpeta9l() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpeta9l", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpeta9u() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpeta9u", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetaa() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetaa", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetab() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetab", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetac() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetac", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetad() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetad", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetae() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetae", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetaf() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetaf", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetb0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetb0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetb01() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetb01", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetb1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetb1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetb2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetb2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetb3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetb3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetb4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetb4", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetb5() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetb5", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetb6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetb6", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetb7() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetb7", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetb8() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetb8", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetb9() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetb9", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetbal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetbal", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetbau() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetbau", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetbb() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetbb", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetbc() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetbc", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetbd() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetbd", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetbe() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetbe", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetbf() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetbf", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetc0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetc0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetc1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetc1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetc2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetc2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetc3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetc3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetc4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetc4", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetc5() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetc5", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetc51() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetc51", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetc6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetc6", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetc7() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetc7", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetc8() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetc8", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetc9() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetc9", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetca() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetca", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetcb() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetcb", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetcc() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetcc", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetccr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetccr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetcd() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetcd", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetce() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetce", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetcf() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetcf", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetd0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetd0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetd0r() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetd0r", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetd1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetd1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetd2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetd2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetd3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetd3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetd4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetd4", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetd5() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetd5", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetd6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetd6", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetd7() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetd7", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetd8() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetd8", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetd9() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetd9", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetda() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetda", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetdb() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetdb", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetdc() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetdc", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetdd() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetdd", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetdel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetdel", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetdeu() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetdeu", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetdfl() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetdfl", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cbmpetdfu() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cbmpetdfu", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Keyboard_CBM_B() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Keyboard_CBM_B", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Keyboard_CBM_LOCK_A() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Keyboard_CBM_LOCK_A", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Keyboard_CTRL_B() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Keyboard_CTRL_B", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Keyboard_SHIFT_B() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Keyboard_SHIFT_B", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Keyboard_SHIFT_LOCK_B() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Keyboard_SHIFT_LOCK_B", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Keyboard_Standard_F() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Keyboard_Standard_F", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Keyboard_Standard_Selected_B() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Keyboard_Standard_Selected_B", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property NewPBas() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("NewPBas", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property OpenASM() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("OpenASM", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property OpenBas() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("OpenBas", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property OpenLib() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("OpenLib", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property OpenPBas() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("OpenPBas", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PixelOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PixelOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PixelOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PixelOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property shiftedMap() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("shiftedMap", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property unshiftedMap() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("unshiftedMap", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property v20pzlmixed() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("v20pzlmixed", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property v20pzlsolved() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("v20pzlsolved", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
