Namespace My.Resources
    
    '''<summary>
    '''  用於查詢當地語系化字串等的強型別資源類別 
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Class MyResource
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  傳回這個類別使用的快取的 ResourceManager 執行個體。
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("CalneNix.MyResource", GetType(MyResource).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  覆寫目前執行緒的 CurrentUICulture 屬性，對象是所有
        '''  使用這個強型別資源類別的資源查閱。
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property alarm() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("alarm", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property back() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("back", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property baseline_build_green_18dp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("baseline_build_green_18dp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property baseline_build_white_18dp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("baseline_build_white_18dp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property baseline_date_range_white_18dp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("baseline_date_range_white_18dp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property baseline_history_white_18dp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("baseline_history_white_18dp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property baseline_keyboard_arrow_down_black_18dp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("baseline_keyboard_arrow_down_black_18dp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property baseline_keyboard_arrow_down_white_18dp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("baseline_keyboard_arrow_down_white_18dp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property baseline_keyboard_arrow_up_black_18dp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("baseline_keyboard_arrow_up_black_18dp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property baseline_keyboard_arrow_up_white_18dp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("baseline_keyboard_arrow_up_white_18dp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property baseline_lock_open_white_18dp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("baseline_lock_open_white_18dp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property baseline_lock_white_18dp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("baseline_lock_white_18dp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property baseline_minimize_white_18dp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("baseline_minimize_white_18dp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property baseline_toggle_off_black_36dp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("baseline_toggle_off_black_36dp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property baseline_toggle_on_black_36dp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("baseline_toggle_on_black_36dp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property BB1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BB1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property bubble() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bubble", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Button3_Image() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button3_Image", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property close() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("close", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Data_Edit() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Data_Edit", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property enter() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("enter", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Entypo_232b_142__128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Entypo_232b_142__128", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Entypo_232b_142__32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Entypo_232b_142__32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Entypo_232b_142__64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Entypo_232b_142__64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Entypo_2b_145__128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Entypo_2b_145__128", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Entypo_2b_145__32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Entypo_2b_145__32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Entypo_2b_145__64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Entypo_2b_145__64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Entypo_2d_144__128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Entypo_2d_144__128", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Entypo_2d_144__32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Entypo_2d_144__32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Entypo_2d_144__64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Entypo_2d_144__64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Entypo_d83d_13__128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Entypo_d83d_13__128", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Entypo_d83d_13__32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Entypo_d83d_13__32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Entypo_d83d_13__64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Entypo_d83d_13__64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Entypo_e715_141__128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Entypo_e715_141__128", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Entypo_e715_141__32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Entypo_e715_141__32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Entypo_e715_141__64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Entypo_e715_141__64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Entypo_e740_147__128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Entypo_e740_147__128", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Entypo_e740_147__32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Entypo_e740_147__32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Entypo_e740_147__64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Entypo_e740_147__64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Entypo_e75c_137__128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Entypo_e75c_137__128", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Entypo_e75c_137__32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Entypo_e75c_137__32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Entypo_e75c_137__64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Entypo_e75c_137__64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Entypo_e75d_136__128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Entypo_e75d_136__128", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Entypo_e75d_136__32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Entypo_e75d_136__32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Entypo_e75d_136__64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Entypo_e75d_136__64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Entypo_e75e_135__128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Entypo_e75e_135__128", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Entypo_e75e_135__32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Entypo_e75e_135__32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Entypo_e75e_135__64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Entypo_e75e_135__64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Entypo_e75f_134__128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Entypo_e75f_134__128", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Entypo_e75f_134__32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Entypo_e75f_134__32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Entypo_e75f_134__64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Entypo_e75f_134__64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Entypo_e764_18__128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Entypo_e764_18__128", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Entypo_e764_18__32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Entypo_e764_18__32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Entypo_e764_18__64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Entypo_e764_18__64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Entypo_e767_15__128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Entypo_e767_15__128", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Entypo_e767_15__32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Entypo_e767_15__32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Entypo_e767_15__64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Entypo_e767_15__64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Entypo_e7a2_6__128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Entypo_e7a2_6__128", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Entypo_e7a2_6__32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Entypo_e7a2_6__32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Entypo_e7a2_6__64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Entypo_e7a2_6__64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Entypo_f328_5__128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Entypo_f328_5__128", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Entypo_f328_5__32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Entypo_f328_5__32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Entypo_f328_5__64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Entypo_f328_5__64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Entypo_f32d_4__128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Entypo_f32d_4__128", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Entypo_f32d_4__32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Entypo_f32d_4__32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Entypo_f32d_4__64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Entypo_f32d_4__64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Entypo_f345_3__128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Entypo_f345_3__128", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Entypo_f345_3__32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Entypo_f345_3__32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Entypo_f345_3__64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Entypo_f345_3__64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property et_line_e010_94__128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("et_line_e010_94__128", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property et_line_e010_94__32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("et_line_e010_94__32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property et_line_e010_94__64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("et_line_e010_94__64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property et_line_e02c_90__128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("et_line_e02c_90__128", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property et_line_e032_88__128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("et_line_e032_88__128", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property et_line_e032_88__32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("et_line_e032_88__32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property et_line_e032_88__64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("et_line_e032_88__64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property FontAwesome_f019_127__128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FontAwesome_f019_127__128", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property FontAwesome_f019_127__32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FontAwesome_f019_127__32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property FontAwesome_f019_127__64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FontAwesome_f019_127__64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property FontAwesome_f03e_131__128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FontAwesome_f03e_131__128", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property FontAwesome_f03e_131__32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FontAwesome_f03e_131__32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property FontAwesome_f03e_131__64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FontAwesome_f03e_131__64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property FontAwesome_f073_0__128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FontAwesome_f073_0__128", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property FontAwesome_f073_0__32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FontAwesome_f073_0__32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property FontAwesome_f073_0__64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FontAwesome_f073_0__64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property FontAwesome_f18d_0__128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FontAwesome_f18d_0__128", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property FontAwesome_f18d_0__32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FontAwesome_f18d_0__32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property FontAwesome_f18d_0__64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FontAwesome_f18d_0__64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property ic_clear_black_18dp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ic_clear_black_18dp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property ic_close_white_48dp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ic_close_white_48dp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property ic_menu_clear_playlist() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ic_menu_clear_playlist", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property in_Bg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("in_Bg", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property in_Bg2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("in_Bg2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property in_Bg3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("in_Bg3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢當地語系化字串。
        '''</summary>
        Public Shared ReadOnly Property IncSubClass() As String
            Get
                Return ResourceManager.GetString("IncSubClass", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property kb() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("kb", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property linea_10c_28__128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("linea_10c_28__128", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property linea_10c_28__32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("linea_10c_28__32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property linea_10c_28__64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("linea_10c_28__64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property linea_10e_27__128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("linea_10e_27__128", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property linea_10e_27__32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("linea_10e_27__32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property linea_10e_27__64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("linea_10e_27__64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property linea_110_23__128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("linea_110_23__128", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property linea_110_23__128_拷貝() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("linea_110_23__128_拷貝", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property linea_110_23__32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("linea_110_23__32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property linea_110_23__32_拷貝() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("linea_110_23__32_拷貝", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property linea_110_23__64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("linea_110_23__64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property linea_110_23__64_拷貝() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("linea_110_23__64_拷貝", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property linea_112_24__128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("linea_112_24__128", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property linea_112_24__32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("linea_112_24__32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property linea_112_24__64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("linea_112_24__64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property linea_126_109__128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("linea_126_109__128", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property linea_126_109__32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("linea_126_109__32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property linea_126_109__64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("linea_126_109__64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property linea_128_108__128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("linea_128_108__128", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property linea_128_108__32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("linea_128_108__32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property linea_128_108__64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("linea_128_108__64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property linea_ac_101__128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("linea_ac_101__128", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property linea_ac_101__32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("linea_ac_101__32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property linea_ac_101__64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("linea_ac_101__64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property linea_d4_25__128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("linea_d4_25__128", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property linea_d4_25__32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("linea_d4_25__32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property linea_d4_25__64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("linea_d4_25__64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property linea_d5_26__128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("linea_d5_26__128", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property linea_d5_26__32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("linea_d5_26__32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property linea_d5_26__64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("linea_d5_26__64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property linea_ec_114__128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("linea_ec_114__128", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property linea_ec_114__32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("linea_ec_114__32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property linea_ec_114__64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("linea_ec_114__64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property linea_ee_118__128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("linea_ee_118__128", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property linea_ee_118__32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("linea_ee_118__32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property linea_ee_118__64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("linea_ee_118__64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property linea_fd_116__128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("linea_fd_116__128", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property linea_fd_116__32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("linea_fd_116__32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property linea_fd_116__64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("linea_fd_116__64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property linea_fe_115__128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("linea_fe_115__128", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property linea_fe_115__32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("linea_fe_115__32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property linea_fe_115__64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("linea_fe_115__64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property loginBG() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("loginBG", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property mainBG() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mainBG", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Material_Icons_e0d8_85__128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Material_Icons_e0d8_85__128", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Material_Icons_e0d8_85__32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Material_Icons_e0d8_85__32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Material_Icons_e0d8_85__64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Material_Icons_e0d8_85__64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Material_Icons_e167_79__128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Material_Icons_e167_79__128", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Material_Icons_e167_79__32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Material_Icons_e167_79__32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Material_Icons_e167_79__64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Material_Icons_e167_79__64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Material_Icons_e23c_75__128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Material_Icons_e23c_75__128", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Material_Icons_e23c_75__32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Material_Icons_e23c_75__32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Material_Icons_e23c_75__64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Material_Icons_e23c_75__64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Material_Icons_e899_63__128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Material_Icons_e899_63__128", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Material_Icons_e899_63__32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Material_Icons_e899_63__32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Material_Icons_e899_63__64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Material_Icons_e899_63__64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Material_Icons_e8c6_60__128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Material_Icons_e8c6_60__128", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Material_Icons_e8c6_60__32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Material_Icons_e8c6_60__32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Material_Icons_e8c6_60__64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Material_Icons_e8c6_60__64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Material_Icons_e8ce_59__128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Material_Icons_e8ce_59__128", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Material_Icons_e8ce_59__32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Material_Icons_e8ce_59__32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Material_Icons_e8ce_59__64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Material_Icons_e8ce_59__64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Material_Icons_e8e8_57__128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Material_Icons_e8e8_57__128", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Material_Icons_e8e8_57__32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Material_Icons_e8e8_57__32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Material_Icons_e8e8_57__64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Material_Icons_e8e8_57__64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property min() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("min", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property module_ir_sel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("module_ir_sel", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property module_ir_unsel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("module_ir_unsel", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property module_serial_sel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("module_serial_sel", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property module_serial_unsel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("module_serial_unsel", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property module_zwave_sel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("module_zwave_sel", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property module_zwave_unsel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("module_zwave_unsel", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property nn01() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("nn01", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property out_bag2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("out_bag2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property out_bag3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("out_bag3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property outline_qr_code_scanner_white_18() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("outline_qr_code_scanner_white_18", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Paste() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Paste", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property PushNotification() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PushNotification", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property s_alarm_fw() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("s_alarm_fw", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property skin() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("skin", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢當地語系化字串。
        '''</summary>
        Public Shared ReadOnly Property SubClass1() As String
            Get
                Return ResourceManager.GetString("SubClass1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property write() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("write", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Z_add() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Z_add", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Z_mi() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Z_mi", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property zreset() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("zreset", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  尋找 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property Zsave() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Zsave", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Class
End Namespace
