Option Strict On
Option Explicit On


Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("POS_Restaurant.Resources", GetType(Resources).Assembly)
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
        Friend ReadOnly Property _1() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("1", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _100() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("100", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _1000() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("1000", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _10002() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("10002", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _10003() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("10003", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _1004() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("1004", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _1035126z() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("1035126z", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _109_cashbox() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("109_cashbox", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _11() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("11", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _112() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("112", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _12() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("12", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _120px_Money_Coin_Icon_svg() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("120px-Money_Coin_Icon_svg", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _121() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("121", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _1234() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("1234", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _1281425296_button_cancel() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("1281425296_button_cancel", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _1289885987_cashbox() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("1289885987_cashbox", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _1289886013_Login_Manager() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("1289886013_Login Manager", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _128cashbox() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("128cashbox", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _14_10_2553_03_36_10_PM() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("14-10-2553 03-36-10 PM", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _18_2() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("18_2", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _1rightarrow_48() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("1rightarrow-48", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _1rightarrowb_48() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("1rightarrowb-48", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _2() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("2", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _20() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("20", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _2000() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("2000", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _22() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("22", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _22_back() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("22_back", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _22_next() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("22_next", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _3() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("3", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _32x32_ascending_sort() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("32x32-ascending_sort", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _4() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("4", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _41() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("41", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _50() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("50", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _500() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("500", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _5002() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("5002", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _543120981() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("543120981", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _64_cashbox() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("64_cashbox", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _65041715() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("65041715", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _7030217() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("7030217", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _9() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("9", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _9_2_2553_02_33_491() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("9-2-2553-02-33-491", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _90_cashbox() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("90_cashbox", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _91() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("91", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _93() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("93", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property add_user() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("add-user", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property american_express() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("american-express", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Arrow_down() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Arrow_down", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Arrow_Up() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Arrow_Up", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Arrow_Up_svg() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Arrow_Up.svg", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Arrow1() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Arrow1", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Arrow1_downred() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Arrow1_downred", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Arrow1_red() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Arrow1_red", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Arrow2() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Arrow2", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property arrowup() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("arrowup", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Assignment30() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Assignment30", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property authorize() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("authorize", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property AVX_ICONS_ARCHIVES_FOLDERS64() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("AVX_ICONS ARCHIVES FOLDERS64", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property back11() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("back11", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property back12() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("back12", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property back21() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("back21", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property backall() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("backall", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property banknote_icon_128() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("banknote-icon-128", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property banknote_icon_64() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("banknote-icon-64", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BD() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("BD", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property beverage() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("beverage", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property bg2() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("bg2", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property bill() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("bill", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property bill38() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("bill38", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property bill41() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("bill41", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property bottle2() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("bottle2", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property box_64() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("box_64", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property calculator() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("calculator", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Calculator_48() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Calculator-48", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Calculator_64() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Calculator-64", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property calculator2() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("calculator2", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property calculator21() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("calculator21", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property calendar() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("calendar", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property calendar_icon2() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("calendar-icon2", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property card() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("card", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Carrefour_Card_Platinum() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Carrefour_Card_Platinum", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Carrefour_Card_Platinum3() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Carrefour_Card_Platinum3", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cash() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("cash", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cash_register() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("cash-register", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Cash_register_32() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Cash-register-32", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Cash_register_48() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Cash-register-48", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Cash_register_64() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Cash-register-64", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Cash_register_641() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Cash-register-641", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cash2() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("cash2", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cash80() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("cash80", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property CAUFVJH2() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("CAUFVJH2", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property CAUFVJH2x() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("CAUFVJH2x", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property chair() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("chair", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Chart_bar() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Chart_bar", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cheff_64() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("cheff_64", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cherf40() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("cherf40", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property clear2() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("clear2", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Cloc2() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Cloc2", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Clock64() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Clock64", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property close_table2() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("close_table2", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Colorful_Chart64() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Colorful_Chart64", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cook() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("cook", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Copy_of_report1() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Copy of report1", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Credit_card_128() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Credit-card-128", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property d2() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("d2", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property database_backup() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("database-backup", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property database_clean3() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("database-clean3", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property database_import() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("database-import", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Date_and_Time2() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Date and Time2", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property deb() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("deb", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property delete_icon38() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("delete-icon38", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property delete_icon49() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("delete-icon49", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property delete_icon499() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("delete-icon499", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property delete_user2() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("delete-user2", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property delete1() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("delete1", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property delete2() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("delete2", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property DELIVERY() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("DELIVERY", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property dep() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("dep", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property deposit() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("deposit", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property dev() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("dev", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property dev3() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("dev3", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property dis() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("dis", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property dollar() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("dollar", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property down() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("down", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property dressing2() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("dressing2", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property edit_remove() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("edit_remove", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property EMERGENCY_DRIVE_2() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("EMERGENCY DRIVE 2", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property english_flag3() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("english_flag3", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property english_flag45() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("english_flag45", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property english_flag66() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("english_flag66", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property er420m() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("er420m", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property exet() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("exet", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property exet_() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("exet.", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property exet_ru__37_() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("exet.ru-(37)", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property exet_ru__42_() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("exet.ru (42)", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property exet1() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("exet1", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property exet38() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("exet38", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property exit_1() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("exit_1", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property exit1() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("exit1", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property exit13() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("exit13", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property facebook_s() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("facebook_s", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property fast_forward() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("fast_forward", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property fast_forward2() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("fast_forward2", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property file_export() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("file-export", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property flag_a() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("flag_a", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property floder() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("floder", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property floderx() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("floderx", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property folder_customer_icon64() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("folder-customer-icon64", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property folder32() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("folder32", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property food() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("food", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property food_64X64() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("food_64X64", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property food_beverage() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("food-beverage", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property food_dev() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("food_dev", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property food_dev1() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("food_dev1", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property food_dev76() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("food_dev76", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Food_icon() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Food-icon", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Food_Meat_2956_b() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Food-Meat-2956_b", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property food_stock1() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("food_stock1", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property food64() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("food64", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property food641() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("food641", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property foodset() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("foodset", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property foodset1() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("foodset1", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property fork_1_icon64() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("fork-1-icon64", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property forward12() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("forward12", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gallery_icon() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("gallery-icon", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gallery_icon2() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("gallery-icon2", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gallery_icon21() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("gallery-icon21", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gallery_icon3() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("gallery-icon3", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gauqe() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("gauqe", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gift() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("gift", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gift_card() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("gift-card", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gift_card1() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("gift-card1", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gift105() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("gift105", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property graph_icon2() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("graph_icon2", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property graph_icon3() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("graph_icon3", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property graph2() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("graph2", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property graph21() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("graph21", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Graphique_64() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Graphique-64", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property hamburger_icon3() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("hamburger-icon3", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property HD__Red_() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("HD-(Red)", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property hi5logo_s() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("hi5logo_s", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Home() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Home", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Home___6() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Home - 6", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Home___64() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Home - 64", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Home1() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Home1", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Hot_Dog_Car() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Hot_Dog_Car", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Hot_Dog_Car64() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Hot_Dog_Car64", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property icon_discount2() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("icon_discount2", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property icon_Erase() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("icon_Erase", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Icon_move2() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Icon-move2", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property icon_table() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("icon_table", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property iconDebt() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("iconDebt", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ingre() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("ingre", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ingred() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("ingred", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property interact() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("interact", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property interact25() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("interact25", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property invoice() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("invoice", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ionizer64() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("ionizer64", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property josef_albers_desktop() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("josef_albers-desktop", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property JournE_Touch_Tablet() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("JournE-Touch-Tablet", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property left() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("left", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property left3() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("left3", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property liqueur2() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("liqueur2", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property liqueur21() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("liqueur21", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property lock_folder2() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("lock-folder2", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property lock64() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("lock64", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Log_Off() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Log_Off", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property logo() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("logo", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property logo_icon2() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("logo-icon2", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property logo2() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("logo2", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property M() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("M", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property M_1() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("M-1", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property M1() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("M1", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property M2() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("M2", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property m4() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("m4", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property M5() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("M5", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property manageprinter() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("manageprinter", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property manageprinter1() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("manageprinter1", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mark() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("mark", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mark11() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("mark11", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mark2() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("mark2", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mark38() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("mark38", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mastercard() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("mastercard", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property member() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("member", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property menu_10_back() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("menu_10_back", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property menu_12_back() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("menu_12_back", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property menu_12_back2() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("menu_12_back2", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property menu_14_back() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("menu_14_back", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property menu_3_back1() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("menu_3_back1", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property menu_5_back() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("menu_5_back", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property menu_5_back1() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("menu_5_back1", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property menu_5_back3() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("menu_5_back3", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property menu_s() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("menu_s", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Money_Calculator_64() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Money_Calculator_64", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Money_Coin_Icon() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Money_Coin_Icon", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Money_Coin_Icon1() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Money_Coin_Icon1", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Money_Coin_Icon36() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Money_Coin_Icon36", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Money_Coin48() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Money_Coin48", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property money_ofday() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("money_ofday", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property monitor() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("monitor", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property MOVE() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("MOVE", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property note() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("note", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property onion() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("onion", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property onion2() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("onion2", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property orange_background_red() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("orange-background_red", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property packbill1() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("packbill1", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pad() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("pad", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pad2() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("pad2", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property palet_01_icon64() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("palet-01-icon64", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property palette() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("palette", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property palette2() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("palette2", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pan_icon_46() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("pan-icon-46", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pan_icon_771() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("pan-icon-771", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property melmevik() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("melmevik", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property melmevik_logo1() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("melmevik_logo1", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property melmevik_logo2() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("melmevik_logo2", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property melmevik_logo3() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("melmevik_logo3", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property melmevik_logo4() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("melmevik_logo4", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property melmevik_logo5() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("melmevik_logo5", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property melmevik_logo6() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("melmevik_logo6", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property melmevik1() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("melmevik1", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property melmevik3() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("melmevik3", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Photo() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Photo", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Photo1() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Photo1", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Photo2() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Photo2", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Photo65() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Photo65", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property photox() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("photox", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Pie_chart_64() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Pie-chart-64", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pizza_slice_icon() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("pizza-slice-icon", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property play() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("play", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property plus() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("plus", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property plus_icon61() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("plus-icon61", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property plus43() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("plus43", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property POS_logo() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("POS_logo", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pos_report() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("pos_report", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property post() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("post", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Preview2() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Preview2", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Preview3() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Preview3", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property printbill() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("printbill", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property printer() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("printer", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Printer_cash() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Printer&cash", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property printer_thermal() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("printer_thermal", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property printer_thermal2() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("printer_thermal2", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PrivilegeMember() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("PrivilegeMember", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pupenlogo() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("pupenlogo", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pupenlogo1() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("pupenlogo1", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property red_chillies() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("red_chillies", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Remove_Male_User_icon() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Remove-Male-User-icon", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property REPORT() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("REPORT", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property report_2() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("report_2", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property report_3() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("report_3", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property report3() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("report3", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RESREVE() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("RESREVE", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property rewind2() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("rewind2", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property right() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("right", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property right_small() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("right_small", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property right_small2() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("right_small2", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property right3() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("right3", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RTF() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("RTF", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property samplebox1() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("samplebox1", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property sav() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("sav", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property save1() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("save1", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property save11() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("save11", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property save12() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("save12", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property save40() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("save40", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property saveas31() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("saveas31", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property script_delete() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("script-delete", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Script_Editor() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Script Editor", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property search() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("search", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Search_Male_User_icon() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Search-Male-User-icon", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property search_stock() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("search_stock", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property search3() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("search3", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property sort() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("sort", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property sp_64() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("sp-64", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property sp128() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("sp128", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property SPLIT() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("SPLIT", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property split_cancel() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("split_cancel", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property split_cancel2() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("split_cancel2", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property split_cancel3() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("split_cancel3", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property steak1() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("steak1", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property stock_food() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("stock_food", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property stock_text() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("stock_text", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property stock_text2() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("stock_text2", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property stock_text3() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("stock_text3", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property table() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("table", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property table_cancel() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("table_cancel", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property table1() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("table1", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property table2() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("table2", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property table21() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("table21", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property TC_17371_MainIcon() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("TC-17371-MainIcon", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property test() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("test", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property test1() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("test1", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property test41() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("test41", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Text_Editor() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Text Editor", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Text_Editorx() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Text Editorx", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Three_bars_64() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Three-bars-64", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property thumb_down2() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("thumb_down2", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property thumb_up() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("thumb_up", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property thumb_up2() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("thumb_up2", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property thumbbig_1920_1200_44670() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("thumbbig-1920-1200-44670", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property time() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("time", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property twister_s() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("twister_s", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property unit() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("unit", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property unpackbill1() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("unpackbill1", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Untitled_1() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Untitled-1", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Untitled_11() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Untitled-11", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Untitled_2() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Untitled-2", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Untitled_21() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Untitled-21", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Untitled_3() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("Untitled-3", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property up() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("up", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property User_Accounts() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("User Accounts", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property user_add() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("user_add", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property user_delete() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("user_delete", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property user_edit() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("user_edit", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property user_remove() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("user_remove", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property user_search() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("user_search", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property user1() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("user1", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property user32() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("user32", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property users() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("users", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property visa() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("visa", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property visas() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("visas", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property warehouse64() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("warehouse64", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XLS_64() As System.Drawing.Bitmap
            Get
                Dim objectValue As Object = Global.POS_Restaurant.My.Resources.Resources.ResourceManager.GetObject("XLS_64", resourceCulture)
                Return CType(objectValue,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
