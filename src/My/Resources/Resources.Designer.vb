Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Direct.Resources", GetType(Resources).Assembly)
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
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property _14f23_Jalmeto_Sound_Labs_SBH10_v2_0_CF2() As String
            Get
                Return ResourceManager.GetString("_14f23_Jalmeto_Sound_Labs_SBH10_v2_0_CF2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property _14f23_Jalmeto_Sound_Labs_SBH20_v1_0_CF2() As String
            Get
                Return ResourceManager.GetString("_14f23_Jalmeto_Sound_Labs_SBH20_v1_0_CF2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property _14f23_Jalmeto_Sound_Labs_SBH20FF_v1_0_CF2() As String
            Get
                Return ResourceManager.GetString("_14f23_Jalmeto_Sound_Labs_SBH20FF_v1_0_CF2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property _14f23_Jalmeto_Sound_Labs_SBH20LF_v1_0_CF2() As String
            Get
                Return ResourceManager.GetString("_14f23_Jalmeto_Sound_Labs_SBH20LF_v1_0_CF2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property _14f23_Jalmeto_Sound_Labs_SH110_16_v1_0_CF2() As String
            Get
                Return ResourceManager.GetString("_14f23_Jalmeto_Sound_Labs_SH110_16_v1_0_CF2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property _14f23_Jalmeto_Sound_Labs_SH110_4_v1_0_CF2() As String
            Get
                Return ResourceManager.GetString("_14f23_Jalmeto_Sound_Labs_SH110_4_v1_0_CF2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property _14f23_Jalmeto_Sound_Labs_SM100_v1_0_CF2() As String
            Get
                Return ResourceManager.GetString("_14f23_Jalmeto_Sound_Labs_SM100_v1_0_CF2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property _14f23_Jalmeto_Sound_Labs_SM100B_v2_0_CF2() As String
            Get
                Return ResourceManager.GetString("_14f23_Jalmeto_Sound_Labs_SM100B_v2_0_CF2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property _14f23_Jalmeto_Sound_Labs_SM100F_v2_0_CF2() As String
            Get
                Return ResourceManager.GetString("_14f23_Jalmeto_Sound_Labs_SM100F_v2_0_CF2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property _14f23_Jalmeto_Sound_Labs_SM80F_v1_0_CF2() As String
            Get
                Return ResourceManager.GetString("_14f23_Jalmeto_Sound_Labs_SM80F_v1_0_CF2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property _14f23_Jalmeto_Sound_Labs_SM90_v1_0_CF2() As String
            Get
                Return ResourceManager.GetString("_14f23_Jalmeto_Sound_Labs_SM90_v1_0_CF2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property _14f23_Jalmeto_Sound_Labs_TDH3_v1_0_CF2() As String
            Get
                Return ResourceManager.GetString("_14f23_Jalmeto_Sound_Labs_TDH3_v1_0_CF2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property bc215_danleyskp() As String
            Get
                Return ResourceManager.GetString("bc215_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property bc215_single_v2() As String
            Get
                Return ResourceManager.GetString("bc215_single_v2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property bc215_single_v3() As String
            Get
                Return ResourceManager.GetString("bc215_single_v3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property bc215_x2_danleyskp() As String
            Get
                Return ResourceManager.GetString("bc215_x2_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property bc215_x2_v2() As String
            Get
                Return ResourceManager.GetString("bc215_x2_v2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property bc215_x2_v3() As String
            Get
                Return ResourceManager.GetString("bc215_x2_v3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property bc215_x4_danleyskp() As String
            Get
                Return ResourceManager.GetString("bc215_x4_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property bc215_x4_v2() As String
            Get
                Return ResourceManager.GetString("bc215_x4_v2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property bc215_x4_v3() As String
            Get
                Return ResourceManager.GetString("bc215_x4_v3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property bc218() As String
            Get
                Return ResourceManager.GetString("bc218", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property BC218_danleyskp() As String
            Get
                Return ResourceManager.GetString("BC218_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property bc218v2_danleyskp() As String
            Get
                Return ResourceManager.GetString("bc218v2_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property bc412() As String
            Get
                Return ResourceManager.GetString("bc412", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property BC412_danleyskp() As String
            Get
                Return ResourceManager.GetString("BC412_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property bc415() As String
            Get
                Return ResourceManager.GetString("bc415", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property BC415_danleyskp() As String
            Get
                Return ResourceManager.GetString("BC415_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property bc418() As String
            Get
                Return ResourceManager.GetString("bc418", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property BC418_danleyskp() As String
            Get
                Return ResourceManager.GetString("BC418_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property evtetix() As String
            Get
                Return ResourceManager.GetString("evtetix", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Jalmeto_SM90_v01_CF2() As String
            Get
                Return ResourceManager.GetString("Jalmeto_SM90_v01_CF2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Jalmeto_Sound_Labs_J9_42_Beta_CF2() As String
            Get
                Return ResourceManager.GetString("Jalmeto_Sound_Labs_J9_42_Beta_CF2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Jalmeto_Sound_Labs_J9_42_CF2() As String
            Get
                Return ResourceManager.GetString("Jalmeto_Sound_Labs_J9_42_CF2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Jalmeto_Sound_Labs_TDS_415C_CF2() As String
            Get
                Return ResourceManager.GetString("Jalmeto_Sound_Labs_TDS_415C_CF2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Jalmeto_TDS215_polars() As String
            Get
                Return ResourceManager.GetString("Jalmeto_TDS215_polars", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property jalmetoTDH215_DIRECT_IMPORT_v2_CF2() As String
            Get
                Return ResourceManager.GetString("jalmetoTDH215_DIRECT_IMPORT_v2_CF2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property dbh218() As String
            Get
                Return ResourceManager.GetString("dbh218", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property DBH218_danleyskp() As String
            Get
                Return ResourceManager.GetString("DBH218_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property DBH218LC() As String
            Get
                Return ResourceManager.GetString("DBH218LC", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon.
        '''</summary>
        Friend ReadOnly Property Direct_Icon() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Direct_Icon", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property dsl_logo_color() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("dsl_logo_color", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property dsl_logo_color1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("dsl_logo_color1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property edm10_danleyskp() As String
            Get
                Return ResourceManager.GetString("edm10_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property edm11_danleyskp() As String
            Get
                Return ResourceManager.GetString("edm11_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property edm12_danleyskp() As String
            Get
                Return ResourceManager.GetString("edm12_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property EDM7_danleyskp() As String
            Get
                Return ResourceManager.GetString("EDM7_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property edmFixed_danleyskp() As String
            Get
                Return ResourceManager.GetString("edmFixed_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property edmFixed2_danleyskp() As String
            Get
                Return ResourceManager.GetString("edmFixed2_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property flex_danleyskp() As String
            Get
                Return ResourceManager.GetString("flex_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property flex_polars() As String
            Get
                Return ResourceManager.GetString("flex_polars", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property gh60() As String
            Get
                Return ResourceManager.GetString("gh60", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property GH60_danleyskp() As String
            Get
                Return ResourceManager.GetString("GH60_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Go2_6CX_16_danleyskp() As String
            Get
                Return ResourceManager.GetString("Go2_6CX_16_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property GO2_8CX() As String
            Get
                Return ResourceManager.GetString("GO2_8CX", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property GO28CX_danleyskp() As String
            Get
                Return ResourceManager.GetString("GO28CX_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property goto6cx_polars() As String
            Get
                Return ResourceManager.GetString("goto6cx_polars", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property iconoabrir() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("iconoabrir", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property iconoguardar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("iconoguardar", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property icononuevo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icononuevo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property j1() As String
            Get
                Return ResourceManager.GetString("j1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property J1_94_Marzo2024() As String
            Get
                Return ResourceManager.GetString("J1_94_Marzo2024", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property J1_danleyskp() As String
            Get
                Return ResourceManager.GetString("J1_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property j1_edm() As String
            Get
                Return ResourceManager.GetString("j1_edm", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property J1c() As String
            Get
                Return ResourceManager.GetString("J1c", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property j2() As String
            Get
                Return ResourceManager.GetString("j2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property J2_danleyskp() As String
            Get
                Return ResourceManager.GetString("J2_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property J2a() As String
            Get
                Return ResourceManager.GetString("J2a", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property J2c() As String
            Get
                Return ResourceManager.GetString("J2c", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property j3() As String
            Get
                Return ResourceManager.GetString("j3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property j3_94() As String
            Get
                Return ResourceManager.GetString("j3_94", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property J3_94_danleyskp() As String
            Get
                Return ResourceManager.GetString("J3_94_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property J3_94_Marzo2024_() As String
            Get
                Return ResourceManager.GetString("J3_94_Marzo2024_", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property J3_danleyskp() As String
            Get
                Return ResourceManager.GetString("J3_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property j4() As String
            Get
                Return ResourceManager.GetString("j4", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property J4_danleyskp() As String
            Get
                Return ResourceManager.GetString("J4_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property J4_marzo2024_CF2() As String
            Get
                Return ResourceManager.GetString("J4_marzo2024_CF2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property j4test() As String
            Get
                Return ResourceManager.GetString("j4test", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property J5_Marzo2024_() As String
            Get
                Return ResourceManager.GetString("J5_Marzo2024_", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property J5Evtetix_danleyskp() As String
            Get
                Return ResourceManager.GetString("J5Evtetix_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property J6_danleyskp() As String
            Get
                Return ResourceManager.GetString("J6_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property j6_marzo2024_cf2() As String
            Get
                Return ResourceManager.GetString("j6_marzo2024_cf2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property J6b() As String
            Get
                Return ResourceManager.GetString("J6b", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property j7_2() As String
            Get
                Return ResourceManager.GetString("j7_2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property j7_95_marzo2024_2ch() As String
            Get
                Return ResourceManager.GetString("j7_95_marzo2024_2ch", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property j7_95_marzo2024_4ch() As String
            Get
                Return ResourceManager.GetString("j7_95_marzo2024_4ch", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property j7_polar() As String
            Get
                Return ResourceManager.GetString("j7_polar", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property j7_special() As String
            Get
                Return ResourceManager.GetString("j7_special", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property j7_v3() As String
            Get
                Return ResourceManager.GetString("j7_v3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property j7danleyskp() As String
            Get
                Return ResourceManager.GetString("j7danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property j7v2() As String
            Get
                Return ResourceManager.GetString("j7v2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property j8_byGartatia18Oct_2023() As String
            Get
                Return ResourceManager.GetString("j8_byGartatia18Oct_2023", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property J8_danleyskp() As String
            Get
                Return ResourceManager.GetString("J8_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property j8_special() As String
            Get
                Return ResourceManager.GetString("j8_special", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property j8v2() As String
            Get
                Return ResourceManager.GetString("j8v2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property J9_42_3D_for_Direct_2017_v2_danleyskp() As String
            Get
                Return ResourceManager.GetString("J9_42_3D_for_Direct_2017_v2_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property J9_42_Marzo2024_() As String
            Get
                Return ResourceManager.GetString("J9_42_Marzo2024_", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property j9_edm_danleyskp() As String
            Get
                Return ResourceManager.GetString("j9_edm_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property j9_special() As String
            Get
                Return ResourceManager.GetString("j9_special", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property jblvla901() As String
            Get
                Return ResourceManager.GetString("jblvla901", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property jnew() As String
            Get
                Return ResourceManager.GetString("jnew", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property jtest2() As String
            Get
                Return ResourceManager.GetString("jtest2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property logoAzulNuevo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("logoAzulNuevo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property logobmp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("logobmp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property logoDirect() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("logoDirect", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Mini180() As String
            Get
                Return ResourceManager.GetString("Mini180", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property MINI180_danleyskp() As String
            Get
                Return ResourceManager.GetString("MINI180_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property nano() As String
            Get
                Return ResourceManager.GetString("nano", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property NANO_danleyskp() As String
            Get
                Return ResourceManager.GetString("NANO_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property nanoSub() As String
            Get
                Return ResourceManager.GetString("nanoSub", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property NANOSUB_danleyskp() As String
            Get
                Return ResourceManager.GetString("NANOSUB_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Omni_danleyskp() As String
            Get
                Return ResourceManager.GetString("Omni_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property os100() As String
            Get
                Return ResourceManager.GetString("os100", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property OS100_danleyskp() As String
            Get
                Return ResourceManager.GetString("OS100_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property os115() As String
            Get
                Return ResourceManager.GetString("os115", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property OS115_danleyskp() As String
            Get
                Return ResourceManager.GetString("OS115_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property os12() As String
            Get
                Return ResourceManager.GetString("os12", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property OS12CX_danleyskp() As String
            Get
                Return ResourceManager.GetString("OS12CX_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property OS15CX_3D_for_Direct_2017_danleyskp() As String
            Get
                Return ResourceManager.GetString("OS15CX_3D_for_Direct_2017_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property OS63_v1_0_CF2() As String
            Get
                Return ResourceManager.GetString("OS63_v1_0_CF2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property OS63HO_3D_for_Direct_2017_danleyskp() As String
            Get
                Return ResourceManager.GetString("OS63HO_3D_for_Direct_2017_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property os80() As String
            Get
                Return ResourceManager.GetString("os80", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property OS80_danleyskp() As String
            Get
                Return ResourceManager.GetString("OS80_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property os80v2() As String
            Get
                Return ResourceManager.GetString("os80v2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property os90() As String
            Get
                Return ResourceManager.GetString("os90", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property OS90_danleyskp() As String
            Get
                Return ResourceManager.GetString("OS90_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property r_dcc24_v1() As String
            Get
                Return ResourceManager.GetString("r_dcc24_v1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property r_nfsinverted() As String
            Get
                Return ResourceManager.GetString("r_nfsinverted", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property r_nsf() As String
            Get
                Return ResourceManager.GetString("r_nsf", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property renkus_nsf() As String
            Get
                Return ResourceManager.GetString("renkus_nsf", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property sbh10() As String
            Get
                Return ResourceManager.GetString("sbh10", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property SBH10_danleyskp() As String
            Get
                Return ResourceManager.GetString("SBH10_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property sbh20() As String
            Get
                Return ResourceManager.GetString("sbh20", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property SBH20_danleyskp() As String
            Get
                Return ResourceManager.GetString("SBH20_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property sbh20_vsep() As String
            Get
                Return ResourceManager.GetString("sbh20_vsep", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property sbh20ff() As String
            Get
                Return ResourceManager.GetString("sbh20ff", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property SBH20FF_3D_for_Direct_2017_danleyskp() As String
            Get
                Return ResourceManager.GetString("SBH20FF_3D_for_Direct_2017_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property sbh20lf() As String
            Get
                Return ResourceManager.GetString("sbh20lf", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property SBH20LF_danleyskp() As String
            Get
                Return ResourceManager.GetString("SBH20LF_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property sf1() As String
            Get
                Return ResourceManager.GetString("sf1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property SF1_danleyskp() As String
            Get
                Return ResourceManager.GetString("SF1_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property SH110_3D_for_Direct_2017_danleyskp() As String
            Get
                Return ResourceManager.GetString("SH110_3D_for_Direct_2017_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property sh25() As String
            Get
                Return ResourceManager.GetString("sh25", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property sh25_2() As String
            Get
                Return ResourceManager.GetString("sh25_2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property sh25_3() As String
            Get
                Return ResourceManager.GetString("sh25_3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property SH25_danleyskp() As String
            Get
                Return ResourceManager.GetString("SH25_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property sh46() As String
            Get
                Return ResourceManager.GetString("sh46", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property sh46_2() As String
            Get
                Return ResourceManager.GetString("sh46_2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property sh46_3() As String
            Get
                Return ResourceManager.GetString("sh46_3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property SH46_danleyskp() As String
            Get
                Return ResourceManager.GetString("SH46_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property sh50() As String
            Get
                Return ResourceManager.GetString("sh50", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property sh50_2() As String
            Get
                Return ResourceManager.GetString("sh50_2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property sh50_3() As String
            Get
                Return ResourceManager.GetString("sh50_3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property sh50Cylenor() As String
            Get
                Return ResourceManager.GetString("sh50Cylenor", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property sh50dfa() As String
            Get
                Return ResourceManager.GetString("sh50dfa", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property sh50shdfa_2() As String
            Get
                Return ResourceManager.GetString("sh50shdfa_2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property sh50shdfa_3() As String
            Get
                Return ResourceManager.GetString("sh50shdfa_3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property sh50wireframe() As String
            Get
                Return ResourceManager.GetString("sh50wireframe", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property sh60() As String
            Get
                Return ResourceManager.GetString("sh60", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property sh60_2() As String
            Get
                Return ResourceManager.GetString("sh60_2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property sh60_3() As String
            Get
                Return ResourceManager.GetString("sh60_3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property SH60_danleyskp() As String
            Get
                Return ResourceManager.GetString("SH60_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property SH62_danleyskp() As String
            Get
                Return ResourceManager.GetString("SH62_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property sh62b() As String
            Get
                Return ResourceManager.GetString("sh62b", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property sh64() As String
            Get
                Return ResourceManager.GetString("sh64", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property SH64_danleyskp() As String
            Get
                Return ResourceManager.GetString("SH64_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property sh69() As String
            Get
                Return ResourceManager.GetString("sh69", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property sh69_2() As String
            Get
                Return ResourceManager.GetString("sh69_2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property sh69_3() As String
            Get
                Return ResourceManager.GetString("sh69_3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property SH69_danleyskp() As String
            Get
                Return ResourceManager.GetString("SH69_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property sh75() As String
            Get
                Return ResourceManager.GetString("sh75", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property SH75_danleyskp() As String
            Get
                Return ResourceManager.GetString("SH75_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property sh75_v2022() As String
            Get
                Return ResourceManager.GetString("sh75_v2022", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property sh9040() As String
            Get
                Return ResourceManager.GetString("sh9040", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property sh95() As String
            Get
                Return ResourceManager.GetString("sh95", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property SH95_danleyskp() As String
            Get
                Return ResourceManager.GetString("SH95_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property sh95ho() As String
            Get
                Return ResourceManager.GetString("sh95ho", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property SH95HO_danleyskp() As String
            Get
                Return ResourceManager.GetString("SH95HO_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property sh96() As String
            Get
                Return ResourceManager.GetString("sh96", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property SH96_danleyskp() As String
            Get
                Return ResourceManager.GetString("SH96_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property SH96HO_danleyskp() As String
            Get
                Return ResourceManager.GetString("SH96HO_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property shark() As String
            Get
                Return ResourceManager.GetString("shark", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property shark_v3() As String
            Get
                Return ResourceManager.GetString("shark_v3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property shark2() As String
            Get
                Return ResourceManager.GetString("shark2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property shark3() As String
            Get
                Return ResourceManager.GetString("shark3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property shark4() As String
            Get
                Return ResourceManager.GetString("shark4", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property sharkV2_danleyskp() As String
            Get
                Return ResourceManager.GetString("sharkV2_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property shdfa() As String
            Get
                Return ResourceManager.GetString("shdfa", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property SHDFA_danleyskp() As String
            Get
                Return ResourceManager.GetString("SHDFA_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property shmicro() As String
            Get
                Return ResourceManager.GetString("shmicro", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property SHMICRO_danleyskp() As String
            Get
                Return ResourceManager.GetString("SHMICRO_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property shmini() As String
            Get
                Return ResourceManager.GetString("shmini", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property SHMINI_danleyskp() As String
            Get
                Return ResourceManager.GetString("SHMINI_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property sm100() As String
            Get
                Return ResourceManager.GetString("sm100", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property SM100_danleyskp() As String
            Get
                Return ResourceManager.GetString("SM100_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property sm100b() As String
            Get
                Return ResourceManager.GetString("sm100b", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property SM100B_danleyskp() As String
            Get
                Return ResourceManager.GetString("SM100B_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property sm60() As String
            Get
                Return ResourceManager.GetString("sm60", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property sm60_2() As String
            Get
                Return ResourceManager.GetString("sm60_2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property sm60_3() As String
            Get
                Return ResourceManager.GetString("sm60_3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property SM60F_danleyskp() As String
            Get
                Return ResourceManager.GetString("SM60F_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property sm60m() As String
            Get
                Return ResourceManager.GetString("sm60m", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property SM60M_danleyskp() As String
            Get
                Return ResourceManager.GetString("SM60M_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property sm80() As String
            Get
                Return ResourceManager.GetString("sm80", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property SM80_danleyskp() As String
            Get
                Return ResourceManager.GetString("SM80_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property sm80f() As String
            Get
                Return ResourceManager.GetString("sm80f", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property SM80F_danleyskp() As String
            Get
                Return ResourceManager.GetString("SM80F_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property sm90_danleyskp() As String
            Get
                Return ResourceManager.GetString("sm90_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property sm90_danleyskp_v2() As String
            Get
                Return ResourceManager.GetString("sm90_danleyskp_v2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property sm90_danleyskp_v3() As String
            Get
                Return ResourceManager.GetString("sm90_danleyskp_v3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property sm96() As String
            Get
                Return ResourceManager.GetString("sm96", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property SM96_danleyskp() As String
            Get
                Return ResourceManager.GetString("SM96_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property tdh215_v3() As String
            Get
                Return ResourceManager.GetString("tdh215_v3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property TDH3_danleyskp() As String
            Get
                Return ResourceManager.GetString("TDH3_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property TDS_215_Cardioid_3D_for_Direct_2017_danleyskp() As String
            Get
                Return ResourceManager.GetString("TDS_215_Cardioid_3D_for_Direct_2017_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property TDS_215_Wireframe_danleyskp() As String
            Get
                Return ResourceManager.GetString("TDS_215_Wireframe_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property TDS_215_x2_Cardioid_CF2() As String
            Get
                Return ResourceManager.GetString("TDS_215_x2_Cardioid_CF2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property tds_415_danleyskp() As String
            Get
                Return ResourceManager.GetString("tds_415_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property tds415c_V3() As String
            Get
                Return ResourceManager.GetString("tds415c_V3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property TH112_danleyskp() As String
            Get
                Return ResourceManager.GetString("TH112_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property th112b() As String
            Get
                Return ResourceManager.GetString("th112b", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property th115() As String
            Get
                Return ResourceManager.GetString("th115", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property TH115_danleyskp() As String
            Get
                Return ResourceManager.GetString("TH115_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property TH115_MINI_danleyskp() As String
            Get
                Return ResourceManager.GetString("TH115_MINI_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property th118() As String
            Get
                Return ResourceManager.GetString("th118", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property TH118_danleyskp() As String
            Get
                Return ResourceManager.GetString("TH118_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property th118xl() As String
            Get
                Return ResourceManager.GetString("th118xl", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property TH118XL2_danleyskp() As String
            Get
                Return ResourceManager.GetString("TH118XL2_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property TH212_End_danleyskp() As String
            Get
                Return ResourceManager.GetString("TH212_End_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property TH212_Side_danleyskp() As String
            Get
                Return ResourceManager.GetString("TH212_Side_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property th212end() As String
            Get
                Return ResourceManager.GetString("th212end", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property th212side() As String
            Get
                Return ResourceManager.GetString("th212side", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property th412() As String
            Get
                Return ResourceManager.GetString("th412", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property TH412_danleyskp() As String
            Get
                Return ResourceManager.GetString("TH412_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property th50() As String
            Get
                Return ResourceManager.GetString("th50", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property TH50_danleyskp() As String
            Get
                Return ResourceManager.GetString("TH50_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property th812() As String
            Get
                Return ResourceManager.GetString("th812", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property TH812_danleyskp() As String
            Get
                Return ResourceManager.GetString("TH812_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property THMINI_danleyskp() As String
            Get
                Return ResourceManager.GetString("THMINI_danleyskp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property THmini115() As String
            Get
                Return ResourceManager.GetString("THmini115", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property xd62() As String
            Get
                Return ResourceManager.GetString("xd62", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property xd96() As String
            Get
                Return ResourceManager.GetString("xd96", resourceCulture)
            End Get
        End Property
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property J5Caleb_danleyskp() As String
            Get
                Return ResourceManager.GetString("J5Caleb_danleyskp", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property j8_byJason18Oct_2023() As String
            Get
                Return ResourceManager.GetString("j8_byJason18Oct_2023", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property solralix_logo_color1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("solralix_logo_color1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
