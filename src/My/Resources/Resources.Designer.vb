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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Laboratory.Resources", GetType(Resources).Assembly)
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
        
        Friend ReadOnly Property _1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property AnyDesk1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AnyDesk1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property BlueShadeBelow() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BlueShadeBelow", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property collapse() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("collapse", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property expand() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("expand", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property FlaskTestTube() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FlaskTestTube", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property FlaskTestTube2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FlaskTestTube2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property GreenShade() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GreenShade", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property imagesBackGround() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imagesBackGround", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property K_Lab_Background() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("K_Lab_Background", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property K_Lab_BackGround_Flask() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("K-Lab BackGround Flask", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property K_Lab_BackGround_Flask_New() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("K-Lab BackGround Flask New", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property K_Lab_BackGround_Flask_New1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("K-Lab BackGround Flask New1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property K_Lab_BackGround_Flask_New2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("K-Lab BackGround Flask New2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property K_Lab_BackGround_Flask1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("K-Lab BackGround Flask1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property K_Lab_BackGround_Flask10() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("K-Lab BackGround Flask10", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property K_Lab_BackGround_Flask2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("K-Lab BackGround Flask2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property K_Lab_BackGround_Flask3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("K-Lab BackGround Flask3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property K_Lab_BackGround_Flask4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("K-Lab BackGround Flask4", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property K_Lab_BackGround_Flask5() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("K-Lab BackGround Flask5", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property K_Lab_BackGround_Flask6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("K-Lab BackGround Flask6", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property K_Lab_BackGround_Flask7() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("K-Lab BackGround Flask7", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property K_Lab_BackGround_Flask8() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("K-Lab BackGround Flask8", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property K_Lab_BackGround_Flask9() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("K-Lab BackGround Flask9", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property K_Lab_Background_Old() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("K-Lab Background Old", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property K_Lab_Login_Image_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("K-Lab Login Image 2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Password() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Password", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Supremo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Supremo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Supremo1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Supremo1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TeamViewer() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TeamViewer", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property titbar1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("titbar1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property User01() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("User01", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property wallpapers111() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("wallpapers111", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
