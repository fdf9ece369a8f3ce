Option Strict On
Option Explicit On


Namespace My.Resources
    
    '''<summary>
    '''  Clase de recurso fuertemente tipado, para buscar cadenas traducidas, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "17.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Class strings
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Devuelve la instancia de ResourceManager almacenada en caché utilizada por esta clase.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ECGPro.strings", GetType(strings).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Reemplaza la propiedad CurrentUICulture del subproceso actual para todas las
        '''  búsquedas de recursos mediante esta clase de recurso fuertemente tipado.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend Shared ReadOnly Property _error() As String
            Get
                Return ResourceManager.GetString("_error", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property agregar_marcador_explicacion() As String
            Get
                Return ResourceManager.GetString("agregar_marcador_explicacion", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property altura() As String
            Get
                Return ResourceManager.GetString("altura", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property amplitud() As String
            Get
                Return ResourceManager.GetString("amplitud", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property año() As String
            Get
                Return ResourceManager.GetString("año", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property años() As String
            Get
                Return ResourceManager.GetString("años", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property antecedentes() As String
            Get
                Return ResourceManager.GetString("antecedentes", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property apellido() As String
            Get
                Return ResourceManager.GetString("apellido", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property apellido_propietario() As String
            Get
                Return ResourceManager.GetString("apellido_propietario", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property archivo_imagen_invalido() As String
            Get
                Return ResourceManager.GetString("archivo_imagen_invalido", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property archivos_pdf() As String
            Get
                Return ResourceManager.GetString("archivos_pdf", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property atencion() As String
            Get
                Return ResourceManager.GetString("atencion", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property aviso_borra_db() As String
            Get
                Return ResourceManager.GetString("aviso_borra_db", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property aviso_borra_estudio() As String
            Get
                Return ResourceManager.GetString("aviso_borra_estudio", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property aviso_borra_paciente() As String
            Get
                Return ResourceManager.GetString("aviso_borra_paciente", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property aviso_borra_prof() As String
            Get
                Return ResourceManager.GetString("aviso_borra_prof", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property borrar_datos_paciente_Q() As String
            Get
                Return ResourceManager.GetString("borrar_datos_paciente_Q", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property borrar_mediciones() As String
            Get
                Return ResourceManager.GetString("borrar_mediciones", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property cant_connect_data_db() As String
            Get
                Return ResourceManager.GetString("cant_connect_data_db", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property cant_connect_main_db() As String
            Get
                Return ResourceManager.GetString("cant_connect_main_db", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property cant_connect_server() As String
            Get
                Return ResourceManager.GetString("cant_connect_server", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property celular() As String
            Get
                Return ResourceManager.GetString("celular", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property cm_mv() As String
            Get
                Return ResourceManager.GetString("cm_mv", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property con_resultados() As String
            Get
                Return ResourceManager.GetString("con_resultados", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property conexion_db_ok() As String
            Get
                Return ResourceManager.GetString("conexion_db_ok", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property confirma_borrar() As String
            Get
                Return ResourceManager.GetString("confirma_borrar", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property confirma_salir() As String
            Get
                Return ResourceManager.GetString("confirma_salir", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property database() As String
            Get
                Return ResourceManager.GetString("database", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property dato_no_ingresado() As String
            Get
                Return ResourceManager.GetString("dato_no_ingresado", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property datos_paciente() As String
            Get
                Return ResourceManager.GetString("datos_paciente", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property datos_propietario() As String
            Get
                Return ResourceManager.GetString("datos_propietario", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property db_borrada() As String
            Get
                Return ResourceManager.GetString("db_borrada", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property db_creada() As String
            Get
                Return ResourceManager.GetString("db_creada", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property debe_seleccionar_estudio() As String
            Get
                Return ResourceManager.GetString("debe_seleccionar_estudio", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property debe_seleccionar_paciente() As String
            Get
                Return ResourceManager.GetString("debe_seleccionar_paciente", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property derivacionRitmo() As String
            Get
                Return ResourceManager.GetString("derivacionRitmo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property desactivado() As String
            Get
                Return ResourceManager.GetString("desactivado", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property desea_realizar_estudio() As String
            Get
                Return ResourceManager.GetString("desea_realizar_estudio", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property direccion() As String
            Get
                Return ResourceManager.GetString("direccion", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property documento() As String
            Get
                Return ResourceManager.GetString("documento", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property edad() As String
            Get
                Return ResourceManager.GetString("edad", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property electrodosDesconectados() As String
            Get
                Return ResourceManager.GetString("electrodosDesconectados", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property elija_fecha() As String
            Get
                Return ResourceManager.GetString("elija_fecha", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property email() As String
            Get
                Return ResourceManager.GetString("email", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property equipo_no_features() As String
            Get
                Return ResourceManager.GetString("equipo_no_features", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property error_act_tabla() As String
            Get
                Return ResourceManager.GetString("error_act_tabla", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property error_configurando_impresora() As String
            Get
                Return ResourceManager.GetString("error_configurando_impresora", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property error_creando_db() As String
            Get
                Return ResourceManager.GetString("error_creando_db", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property error_creando_tabla() As String
            Get
                Return ResourceManager.GetString("error_creando_tabla", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property error_elim_db() As String
            Get
                Return ResourceManager.GetString("error_elim_db", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property error_study_data_file() As String
            Get
                Return ResourceManager.GetString("error_study_data_file", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property especie() As String
            Get
                Return ResourceManager.GetString("especie", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property especie_raza_genero() As String
            Get
                Return ResourceManager.GetString("especie_raza_genero", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property estado_civil() As String
            Get
                Return ResourceManager.GetString("estado_civil", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property estudio_no_realizado() As String
            Get
                Return ResourceManager.GetString("estudio_no_realizado", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property estudios_con_resultados() As String
            Get
                Return ResourceManager.GetString("estudios_con_resultados", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property estudios_no_realizados() As String
            Get
                Return ResourceManager.GetString("estudios_no_realizados", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property estudios_sin_resultados() As String
            Get
                Return ResourceManager.GetString("estudios_sin_resultados", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property estudios_todos() As String
            Get
                Return ResourceManager.GetString("estudios_todos", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property familia() As String
            Get
                Return ResourceManager.GetString("familia", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property fecha_alta() As String
            Get
                Return ResourceManager.GetString("fecha_alta", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property fecha_hora_estudio() As String
            Get
                Return ResourceManager.GetString("fecha_hora_estudio", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property fechaAlta() As String
            Get
                Return ResourceManager.GetString("fechaAlta", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property fechaNacimiento() As String
            Get
                Return ResourceManager.GetString("fechaNacimiento", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property femenino() As String
            Get
                Return ResourceManager.GetString("femenino", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property filtro_linea() As String
            Get
                Return ResourceManager.GetString("filtro_linea", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property filtro_linea_basal() As String
            Get
                Return ResourceManager.GetString("filtro_linea_basal", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property filtro_tremor() As String
            Get
                Return ResourceManager.GetString("filtro_tremor", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property filtros() As String
            Get
                Return ResourceManager.GetString("filtros", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property fin_mediciones() As String
            Get
                Return ResourceManager.GetString("fin_mediciones", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property fin_onda_p() As String
            Get
                Return ResourceManager.GetString("fin_onda_p", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property fin_onda_t() As String
            Get
                Return ResourceManager.GetString("fin_onda_t", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property genero() As String
            Get
                Return ResourceManager.GetString("genero", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property graficos() As String
            Get
                Return ResourceManager.GetString("graficos", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property hay_datos_no_guardados() As String
            Get
                Return ResourceManager.GetString("hay_datos_no_guardados", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property hembra() As String
            Get
                Return ResourceManager.GetString("hembra", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property historia_clinica() As String
            Get
                Return ResourceManager.GetString("historia_clinica", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property historiaClinica() As String
            Get
                Return ResourceManager.GetString("historiaClinica", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property hoja_blanco() As String
            Get
                Return ResourceManager.GetString("hoja_blanco", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property hoja_membrete() As String
            Get
                Return ResourceManager.GetString("hoja_membrete", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property id_unico() As String
            Get
                Return ResourceManager.GetString("id_unico", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property imagen() As String
            Get
                Return ResourceManager.GetString("imagen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property impresora_margen_derecho() As String
            Get
                Return ResourceManager.GetString("impresora_margen_derecho", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property impresora_margen_inferior() As String
            Get
                Return ResourceManager.GetString("impresora_margen_inferior", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property impresora_margen_izquierdo() As String
            Get
                Return ResourceManager.GetString("impresora_margen_izquierdo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property impresora_margen_superior() As String
            Get
                Return ResourceManager.GetString("impresora_margen_superior", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property informacion() As String
            Get
                Return ResourceManager.GetString("informacion", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property informacion_estudio() As String
            Get
                Return ResourceManager.GetString("informacion_estudio", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property informacion_paciente() As String
            Get
                Return ResourceManager.GetString("informacion_paciente", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property informacion_profesional() As String
            Get
                Return ResourceManager.GetString("informacion_profesional", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ingrese_descripcion_marcador() As String
            Get
                Return ResourceManager.GetString("ingrese_descripcion_marcador", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ingreseEdadAños() As String
            Get
                Return ResourceManager.GetString("ingreseEdadAños", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property inicializando() As String
            Get
                Return ResourceManager.GetString("inicializando", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property inicio_onda_p() As String
            Get
                Return ResourceManager.GetString("inicio_onda_p", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property inicio_onda_q() As String
            Get
                Return ResourceManager.GetString("inicio_onda_q", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property inicio_onda_t() As String
            Get
                Return ResourceManager.GetString("inicio_onda_t", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property kg() As String
            Get
                Return ResourceManager.GetString("kg", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property la() As String
            Get
                Return ResourceManager.GetString("la", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ll() As String
            Get
                Return ResourceManager.GetString("ll", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property macho() As String
            Get
                Return ResourceManager.GetString("macho", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property margen_impresion_fondo() As String
            Get
                Return ResourceManager.GetString("margen_impresion_fondo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property margen_impresion_impresora() As String
            Get
                Return ResourceManager.GetString("margen_impresion_impresora", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property masculino() As String
            Get
                Return ResourceManager.GetString("masculino", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property mediciones() As String
            Get
                Return ResourceManager.GetString("mediciones", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property mes() As String
            Get
                Return ResourceManager.GetString("mes", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property meses() As String
            Get
                Return ResourceManager.GetString("meses", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property mm_seg() As String
            Get
                Return ResourceManager.GetString("mm_seg", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property motivos_estudio() As String
            Get
                Return ResourceManager.GetString("motivos_estudio", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property nacimiento() As String
            Get
                Return ResourceManager.GetString("nacimiento", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property negro() As String
            Get
                Return ResourceManager.GetString("negro", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ninguna_seleccionada() As String
            Get
                Return ResourceManager.GetString("ninguna_seleccionada", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ninguno() As String
            Get
                Return ResourceManager.GetString("ninguno", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ninguno_seleccionado() As String
            Get
                Return ResourceManager.GetString("ninguno_seleccionado", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property no() As String
            Get
                Return ResourceManager.GetString("no", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property no_data_db() As String
            Get
                Return ResourceManager.GetString("no_data_db", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property no_impresoras() As String
            Get
                Return ResourceManager.GetString("no_impresoras", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property no_ingresado() As String
            Get
                Return ResourceManager.GetString("no_ingresado", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property no_main_db() As String
            Get
                Return ResourceManager.GetString("no_main_db", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property no_realizado() As String
            Get
                Return ResourceManager.GetString("no_realizado", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property no_realizados() As String
            Get
                Return ResourceManager.GetString("no_realizados", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property no_server() As String
            Get
                Return ResourceManager.GetString("no_server", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property no_sql() As String
            Get
                Return ResourceManager.GetString("no_sql", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property no_tabla() As String
            Get
                Return ResourceManager.GetString("no_tabla", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property nombre() As String
            Get
                Return ResourceManager.GetString("nombre", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property nombre_paciente() As String
            Get
                Return ResourceManager.GetString("nombre_paciente", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property nombre_profesional() As String
            Get
                Return ResourceManager.GetString("nombre_profesional", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property nombre_propietario() As String
            Get
                Return ResourceManager.GetString("nombre_propietario", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property obra_social() As String
            Get
                Return ResourceManager.GetString("obra_social", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property observaciones() As String
            Get
                Return ResourceManager.GetString("observaciones", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property observaciones_estudio() As String
            Get
                Return ResourceManager.GetString("observaciones_estudio", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property opciones() As String
            Get
                Return ResourceManager.GetString("opciones", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property otros() As String
            Get
                Return ResourceManager.GetString("otros", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property paciente() As String
            Get
                Return ResourceManager.GetString("paciente", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property paciente_agregado_db() As String
            Get
                Return ResourceManager.GetString("paciente_agregado_db", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pdf_creado() As String
            Get
                Return ResourceManager.GetString("pdf_creado", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property peso() As String
            Get
                Return ResourceManager.GetString("peso", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property profesion() As String
            Get
                Return ResourceManager.GetString("profesion", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property profesional() As String
            Get
                Return ResourceManager.GetString("profesional", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property propiedad_calculada() As String
            Get
                Return ResourceManager.GetString("propiedad_calculada", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property propietarioApellido() As String
            Get
                Return ResourceManager.GetString("propietarioApellido", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property propietarioNombre() As String
            Get
                Return ResourceManager.GetString("propietarioNombre", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property proximo_r() As String
            Get
                Return ResourceManager.GetString("proximo_r", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property punto_j() As String
            Get
                Return ResourceManager.GetString("punto_j", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property punto_r() As String
            Get
                Return ResourceManager.GetString("punto_r", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ra() As String
            Get
                Return ResourceManager.GetString("ra", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property raza() As String
            Get
                Return ResourceManager.GetString("raza", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property realizar_mediciones() As String
            Get
                Return ResourceManager.GetString("realizar_mediciones", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property resultados() As String
            Get
                Return ResourceManager.GetString("resultados", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property resultados_estudio() As String
            Get
                Return ResourceManager.GetString("resultados_estudio", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property rl() As String
            Get
                Return ResourceManager.GetString("rl", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property rojo() As String
            Get
                Return ResourceManager.GetString("rojo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property salir() As String
            Get
                Return ResourceManager.GetString("salir", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property salir_programa() As String
            Get
                Return ResourceManager.GetString("salir_programa", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property seleccione_comienzo_complejo() As String
            Get
                Return ResourceManager.GetString("seleccione_comienzo_complejo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property seleccione_fin_complejo() As String
            Get
                Return ResourceManager.GetString("seleccione_fin_complejo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property seleccione_fin_p() As String
            Get
                Return ResourceManager.GetString("seleccione_fin_p", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property seleccione_fin_t() As String
            Get
                Return ResourceManager.GetString("seleccione_fin_t", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property seleccione_inicio_p() As String
            Get
                Return ResourceManager.GetString("seleccione_inicio_p", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property seleccione_inicio_q() As String
            Get
                Return ResourceManager.GetString("seleccione_inicio_q", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property seleccione_inicio_t() As String
            Get
                Return ResourceManager.GetString("seleccione_inicio_t", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property seleccione_opcion() As String
            Get
                Return ResourceManager.GetString("seleccione_opcion", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property seleccione_proximo_r() As String
            Get
                Return ResourceManager.GetString("seleccione_proximo_r", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property seleccione_punto_j() As String
            Get
                Return ResourceManager.GetString("seleccione_punto_j", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property seleccione_punto_r() As String
            Get
                Return ResourceManager.GetString("seleccione_punto_r", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property si() As String
            Get
                Return ResourceManager.GetString("si", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property sin_datos_estudio() As String
            Get
                Return ResourceManager.GetString("sin_datos_estudio", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property sin_mediciones() As String
            Get
                Return ResourceManager.GetString("sin_mediciones", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property sin_resultados() As String
            Get
                Return ResourceManager.GetString("sin_resultados", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property socio_numero() As String
            Get
                Return ResourceManager.GetString("socio_numero", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property String1() As String
            Get
                Return ResourceManager.GetString("String1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property talla() As String
            Get
                Return ResourceManager.GetString("talla", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property telefono() As String
            Get
                Return ResourceManager.GetString("telefono", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tipo_documento() As String
            Get
                Return ResourceManager.GetString("tipo_documento", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tipoDocumento() As String
            Get
                Return ResourceManager.GetString("tipoDocumento", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property todos() As String
            Get
                Return ResourceManager.GetString("todos", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tratamiento_actual() As String
            Get
                Return ResourceManager.GetString("tratamiento_actual", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property velocidad() As String
            Get
                Return ResourceManager.GetString("velocidad", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property verde() As String
            Get
                Return ResourceManager.GetString("verde", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
