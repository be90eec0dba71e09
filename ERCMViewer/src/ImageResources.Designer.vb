Option Strict On
Option Explicit On

Imports System

'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "17.0.0.0"),  _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
 Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
 Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
Friend Module ImageResources
    
    Private resourceMan As Global.System.Resources.ResourceManager
    
    Private resourceCulture As Global.System.Globalization.CultureInfo
    
    '''<summary>
    '''  Returns the cached ResourceManager instance used by this class.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(resourceMan, Nothing) Then
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("eRCM_Viewer.Resources", GetType(ImageResources).Assembly)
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
    
    Friend ReadOnly Property ACI_Ad0() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("ACI_Ad0", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property ACI_Ad1() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("ACI_Ad1", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property ACI_Ad2() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("ACI_Ad2", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property ACI_Ad3() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("ACI_Ad3", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property ACI_Ad4() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("ACI_Ad4", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property ACI_Ad5() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("ACI_Ad5", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property ACI_Ad6() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("ACI_Ad6", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property ACI_Ad7() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("ACI_Ad7", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property ACI_Ad8() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("ACI_Ad8", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property Ajax_Ad() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("Ajax_Ad", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property Arrow_Ad() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("Arrow_Ad", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property blue_triangle3d_down() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("blue_triangle3d_down", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property blue_triangle3d_up() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("blue_triangle3d_up", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property Brazil() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("Brazil", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property China() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("China", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property Clipboard() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("Clipboard", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property Close() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("Close", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property CMS_Ad() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("CMS_Ad", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property CompressionText90() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("CompressionText90", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property Copy() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("Copy", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property en_us() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("en_us", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property eRCM_Viewer_Splash_2023() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("eRCM_Viewer_Splash_2023", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property eRCM_Viewer_VVP_Help() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("eRCM_Viewer_VVP_Help", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property fives_orb_small() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("fives_orb_small", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property France() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("France", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property GE_HSR_Ad() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("GE_HSR_Ad", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property German() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("German", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property Help() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("Help", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property Init_ProSim() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("Init_ProSim", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property Internet() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("Internet", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property Italy() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("Italy", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property Knox_Western_Ad() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("Knox_Western_Ad", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property LeROI_Ad() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("LeROI_Ad", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property Load() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("Load", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property Menu_Icon() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("Menu_Icon", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property new_file_icon() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("new_file_icon", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property NG_Ad() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("NG_Ad", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property PDF_Icon() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("PDF_Icon", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property Powered_by_eCurves() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("Powered_by_eCurves", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property Print() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("Print", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property Russia() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("Russia", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property Save() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("Save", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property Save_As() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("Save_As", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property Search() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("Search", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property Spain() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("Spain", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property StatusChart() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("StatusChart", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property Table1() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("Table1", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property Table2() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("Table2", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property Table3() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("Table3", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property Table4() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("Table4", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property Table5() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("Table5", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property TensionText90() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("TensionText90", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property World() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("World", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
End Module
