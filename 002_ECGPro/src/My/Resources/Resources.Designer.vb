Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "17.0.0.0"),  _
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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ECGPro.Resources", GetType(Resources).Assembly)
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
        
        Friend ReadOnly Property bitmap_barra_botones() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bitmap_barra_botones", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property bitmap_barra_botones_vertical() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bitmap_barra_botones_vertical", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property bitmap_fondo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bitmap_fondo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property bitmap_fondo_vet() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bitmap_fondo_vet", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property bitmap_splash_fondo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bitmap_splash_fondo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property bitmap_splash_fondo_vet() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bitmap_splash_fondo_vet", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property boton_about() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("boton_about", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property boton_ayuda() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("boton_ayuda", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property boton_back() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("boton_back", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property boton_buscar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("boton_buscar", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property boton_config_db() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("boton_config_db", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property boton_config_general() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("boton_config_general", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property boton_cruz() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("boton_cruz", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property boton_cruz_small() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("boton_cruz_small", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property boton_doctor() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("boton_doctor", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property boton_ecg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("boton_ecg", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property boton_editar_datos() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("boton_editar_datos", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property boton_estudio() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("boton_estudio", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property boton_filtros() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("boton_filtros", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property boton_flecha() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("boton_flecha", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property boton_impresora() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("boton_impresora", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property boton_marcas() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("boton_marcas", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property boton_mediciones() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("boton_mediciones", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property boton_next() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("boton_next", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property boton_ok() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("boton_ok", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property boton_ok_small() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("boton_ok_small", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property boton_opciones() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("boton_opciones", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property boton_paciente() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("boton_paciente", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property boton_paciente_vet() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("boton_paciente_vet", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property boton_pdf() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("boton_pdf", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property boton_play() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("boton_play", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property boton_reload() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("boton_reload", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property boton_reload_small() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("boton_reload_small", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property boton_resultados() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("boton_resultados", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property boton_save() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("boton_save", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property boton_select() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("boton_select", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property boton_shutdown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("boton_shutdown", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property boton_stop() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("boton_stop", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Calvario_Header___2500_x_50() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Calvario_Header___2500_x_50", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
