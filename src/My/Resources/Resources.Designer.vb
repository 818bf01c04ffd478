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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Norvatro.Resources", GetType(Resources).Assembly)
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
        
        Friend ReadOnly Property BP() As String
            Get
                Return ResourceManager.GetString("BP", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BP1() As String
            Get
                Return ResourceManager.GetString("BP1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BP10() As String
            Get
                Return ResourceManager.GetString("BP10", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BP11() As String
            Get
                Return ResourceManager.GetString("BP11", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BP12() As String
            Get
                Return ResourceManager.GetString("BP12", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BP13() As String
            Get
                Return ResourceManager.GetString("BP13", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BP14() As String
            Get
                Return ResourceManager.GetString("BP14", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BP15() As String
            Get
                Return ResourceManager.GetString("BP15", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BP16() As String
            Get
                Return ResourceManager.GetString("BP16", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BP17() As String
            Get
                Return ResourceManager.GetString("BP17", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BP18() As String
            Get
                Return ResourceManager.GetString("BP18", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BP19() As String
            Get
                Return ResourceManager.GetString("BP19", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BP2() As String
            Get
                Return ResourceManager.GetString("BP2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BP20() As String
            Get
                Return ResourceManager.GetString("BP20", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BP21() As String
            Get
                Return ResourceManager.GetString("BP21", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BP22() As String
            Get
                Return ResourceManager.GetString("BP22", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BP23() As String
            Get
                Return ResourceManager.GetString("BP23", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BP24() As String
            Get
                Return ResourceManager.GetString("BP24", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BP25() As String
            Get
                Return ResourceManager.GetString("BP25", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BP26() As String
            Get
                Return ResourceManager.GetString("BP26", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BP27() As String
            Get
                Return ResourceManager.GetString("BP27", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BP28() As String
            Get
                Return ResourceManager.GetString("BP28", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BP29() As String
            Get
                Return ResourceManager.GetString("BP29", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BP3() As String
            Get
                Return ResourceManager.GetString("BP3", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BP30() As String
            Get
                Return ResourceManager.GetString("BP30", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BP31() As String
            Get
                Return ResourceManager.GetString("BP31", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BP32() As String
            Get
                Return ResourceManager.GetString("BP32", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BP33() As String
            Get
                Return ResourceManager.GetString("BP33", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BP4() As String
            Get
                Return ResourceManager.GetString("BP4", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BP5() As String
            Get
                Return ResourceManager.GetString("BP5", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BP6() As String
            Get
                Return ResourceManager.GetString("BP6", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BP7() As String
            Get
                Return ResourceManager.GetString("BP7", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BP8() As String
            Get
                Return ResourceManager.GetString("BP8", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BP9() As String
            Get
                Return ResourceManager.GetString("BP9", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Del_Pr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Del_Pr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Del_Pr_n() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Del_Pr_n", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property device() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("device", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property down_n() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("down_n", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property edit() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("edit", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property edit_n() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("edit_n", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property export() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("export", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property export_n() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("export_n", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property FBP1() As String
            Get
                Return ResourceManager.GetString("FBP1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FBP10() As String
            Get
                Return ResourceManager.GetString("FBP10", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FBP11() As String
            Get
                Return ResourceManager.GetString("FBP11", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FBP12() As String
            Get
                Return ResourceManager.GetString("FBP12", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FBP13() As String
            Get
                Return ResourceManager.GetString("FBP13", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FBP14() As String
            Get
                Return ResourceManager.GetString("FBP14", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FBP15() As String
            Get
                Return ResourceManager.GetString("FBP15", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FBP16() As String
            Get
                Return ResourceManager.GetString("FBP16", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FBP17() As String
            Get
                Return ResourceManager.GetString("FBP17", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FBP18() As String
            Get
                Return ResourceManager.GetString("FBP18", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FBP19() As String
            Get
                Return ResourceManager.GetString("FBP19", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FBP2() As String
            Get
                Return ResourceManager.GetString("FBP2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FBP20() As String
            Get
                Return ResourceManager.GetString("FBP20", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FBP21() As String
            Get
                Return ResourceManager.GetString("FBP21", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FBP22() As String
            Get
                Return ResourceManager.GetString("FBP22", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FBP23() As String
            Get
                Return ResourceManager.GetString("FBP23", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FBP24() As String
            Get
                Return ResourceManager.GetString("FBP24", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FBP25() As String
            Get
                Return ResourceManager.GetString("FBP25", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FBP26() As String
            Get
                Return ResourceManager.GetString("FBP26", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FBP27() As String
            Get
                Return ResourceManager.GetString("FBP27", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FBP28() As String
            Get
                Return ResourceManager.GetString("FBP28", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FBP29() As String
            Get
                Return ResourceManager.GetString("FBP29", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FBP3() As String
            Get
                Return ResourceManager.GetString("FBP3", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FBP30() As String
            Get
                Return ResourceManager.GetString("FBP30", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FBP31() As String
            Get
                Return ResourceManager.GetString("FBP31", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FBP32() As String
            Get
                Return ResourceManager.GetString("FBP32", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FBP33() As String
            Get
                Return ResourceManager.GetString("FBP33", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FBP4() As String
            Get
                Return ResourceManager.GetString("FBP4", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FBP5() As String
            Get
                Return ResourceManager.GetString("FBP5", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FBP6() As String
            Get
                Return ResourceManager.GetString("FBP6", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FBP7() As String
            Get
                Return ResourceManager.GetString("FBP7", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FBP8() As String
            Get
                Return ResourceManager.GetString("FBP8", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FBP9() As String
            Get
                Return ResourceManager.GetString("FBP9", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FGH1() As String
            Get
                Return ResourceManager.GetString("FGH1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FGH10() As String
            Get
                Return ResourceManager.GetString("FGH10", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FGH11() As String
            Get
                Return ResourceManager.GetString("FGH11", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FGH12() As String
            Get
                Return ResourceManager.GetString("FGH12", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FGH13() As String
            Get
                Return ResourceManager.GetString("FGH13", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FGH14() As String
            Get
                Return ResourceManager.GetString("FGH14", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FGH15() As String
            Get
                Return ResourceManager.GetString("FGH15", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FGH16() As String
            Get
                Return ResourceManager.GetString("FGH16", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FGH17() As String
            Get
                Return ResourceManager.GetString("FGH17", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FGH18() As String
            Get
                Return ResourceManager.GetString("FGH18", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FGH19() As String
            Get
                Return ResourceManager.GetString("FGH19", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FGH2() As String
            Get
                Return ResourceManager.GetString("FGH2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FGH20() As String
            Get
                Return ResourceManager.GetString("FGH20", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FGH21() As String
            Get
                Return ResourceManager.GetString("FGH21", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FGH22() As String
            Get
                Return ResourceManager.GetString("FGH22", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FGH23() As String
            Get
                Return ResourceManager.GetString("FGH23", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FGH24() As String
            Get
                Return ResourceManager.GetString("FGH24", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FGH25() As String
            Get
                Return ResourceManager.GetString("FGH25", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FGH26() As String
            Get
                Return ResourceManager.GetString("FGH26", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FGH27() As String
            Get
                Return ResourceManager.GetString("FGH27", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FGH28() As String
            Get
                Return ResourceManager.GetString("FGH28", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FGH29() As String
            Get
                Return ResourceManager.GetString("FGH29", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FGH3() As String
            Get
                Return ResourceManager.GetString("FGH3", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FGH30() As String
            Get
                Return ResourceManager.GetString("FGH30", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FGH31() As String
            Get
                Return ResourceManager.GetString("FGH31", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FGH32() As String
            Get
                Return ResourceManager.GetString("FGH32", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FGH33() As String
            Get
                Return ResourceManager.GetString("FGH33", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FGH34() As String
            Get
                Return ResourceManager.GetString("FGH34", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FGH35() As String
            Get
                Return ResourceManager.GetString("FGH35", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FGH36() As String
            Get
                Return ResourceManager.GetString("FGH36", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FGH37() As String
            Get
                Return ResourceManager.GetString("FGH37", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FGH38() As String
            Get
                Return ResourceManager.GetString("FGH38", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FGH39() As String
            Get
                Return ResourceManager.GetString("FGH39", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FGH4() As String
            Get
                Return ResourceManager.GetString("FGH4", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FGH40() As String
            Get
                Return ResourceManager.GetString("FGH40", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FGH41() As String
            Get
                Return ResourceManager.GetString("FGH41", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FGH5() As String
            Get
                Return ResourceManager.GetString("FGH5", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FGH6() As String
            Get
                Return ResourceManager.GetString("FGH6", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FGH7() As String
            Get
                Return ResourceManager.GetString("FGH7", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FGH8() As String
            Get
                Return ResourceManager.GetString("FGH8", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FGH9() As String
            Get
                Return ResourceManager.GetString("FGH9", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property GH() As String
            Get
                Return ResourceManager.GetString("GH", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property GH1() As String
            Get
                Return ResourceManager.GetString("GH1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property GH10() As String
            Get
                Return ResourceManager.GetString("GH10", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property GH11() As String
            Get
                Return ResourceManager.GetString("GH11", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property GH12() As String
            Get
                Return ResourceManager.GetString("GH12", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property GH13() As String
            Get
                Return ResourceManager.GetString("GH13", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property GH14() As String
            Get
                Return ResourceManager.GetString("GH14", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property GH15() As String
            Get
                Return ResourceManager.GetString("GH15", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property GH16() As String
            Get
                Return ResourceManager.GetString("GH16", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property GH17() As String
            Get
                Return ResourceManager.GetString("GH17", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property GH18() As String
            Get
                Return ResourceManager.GetString("GH18", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property GH19() As String
            Get
                Return ResourceManager.GetString("GH19", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property GH2() As String
            Get
                Return ResourceManager.GetString("GH2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property GH20() As String
            Get
                Return ResourceManager.GetString("GH20", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property GH21() As String
            Get
                Return ResourceManager.GetString("GH21", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property GH22() As String
            Get
                Return ResourceManager.GetString("GH22", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property GH23() As String
            Get
                Return ResourceManager.GetString("GH23", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property GH24() As String
            Get
                Return ResourceManager.GetString("GH24", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property GH25() As String
            Get
                Return ResourceManager.GetString("GH25", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property GH26() As String
            Get
                Return ResourceManager.GetString("GH26", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property GH27() As String
            Get
                Return ResourceManager.GetString("GH27", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property GH28() As String
            Get
                Return ResourceManager.GetString("GH28", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property GH29() As String
            Get
                Return ResourceManager.GetString("GH29", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property GH3() As String
            Get
                Return ResourceManager.GetString("GH3", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property GH30() As String
            Get
                Return ResourceManager.GetString("GH30", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property GH31() As String
            Get
                Return ResourceManager.GetString("GH31", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property GH32() As String
            Get
                Return ResourceManager.GetString("GH32", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property GH33() As String
            Get
                Return ResourceManager.GetString("GH33", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property GH34() As String
            Get
                Return ResourceManager.GetString("GH34", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property GH35() As String
            Get
                Return ResourceManager.GetString("GH35", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property GH36() As String
            Get
                Return ResourceManager.GetString("GH36", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property GH37() As String
            Get
                Return ResourceManager.GetString("GH37", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property GH38() As String
            Get
                Return ResourceManager.GetString("GH38", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property GH39() As String
            Get
                Return ResourceManager.GetString("GH39", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property GH4() As String
            Get
                Return ResourceManager.GetString("GH4", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property GH40() As String
            Get
                Return ResourceManager.GetString("GH40", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property GH41() As String
            Get
                Return ResourceManager.GetString("GH41", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property GH5() As String
            Get
                Return ResourceManager.GetString("GH5", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property GH6() As String
            Get
                Return ResourceManager.GetString("GH6", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property GH7() As String
            Get
                Return ResourceManager.GetString("GH7", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property GH8() As String
            Get
                Return ResourceManager.GetString("GH8", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property GH9() As String
            Get
                Return ResourceManager.GetString("GH9", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property import() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("import", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property import_n() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("import_n", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property new_complex() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("new_complex", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property new_complex_n() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("new_complex_n", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property print() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("print", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property print_n() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("print_n", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property save_complex() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("save_complex", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property save_complex_n() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("save_complex_n", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("up", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property up_n() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("up_n", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
