' Keeps the program's settings in shared module fields and moves them between memory and a
' key=value text file. CargaValoresDefault fills the fields with fixed values and the screen DPI.
' readConfig overwrites only the keys found in config.ini, so any key that is absent keeps its
' earlier value. writeConfig writes the current fields back in a format readConfig can parse.
' setControlsConfig hands the loaded values to the device, printer and chart objects, so it must
' run after the fields have been set.
#Region "Librerias"
Imports System.Net.Sockets
#End Region

Module modConfig

    ''' <summary>
    ''' Pairs a name with a local flag; servidores holds values of this type.
    ''' </summary>
    Public Structure serv_str
        Public name As String
        Public local As Boolean
    End Structure

#Region "VARIABLES DE ESTADO"
    Public version As String = My.Application.Info.AssemblyName & " " & My.Application.Info.Version.ToString(3)

    Public AppPath As String 'ruta de la aplicación instalada
    Public AppDataPath As String  'ruta de los datos del programa
#End Region

#Region "GLOBAL VARIABLES"
    Public puerto As String
    Public dispositivo As String
    ''' <summary>
    ''' The members are 0 and 1; writeConfig stores that number and readConfig turns it back with
    ''' Val.
    ''' </summary>
    Public Enum frecuencias_linea
        _50HZ
        _60HZ
    End Enum

    Public Const SPAN_AMPLITUD As Single = 0.5      'Span fijo para el registro de PAI
    Public Const LEFT_MARGIN_MM As Integer = 6      'Margen izquierdo en mm para evitar que se imprima fuera del papel

    'VALORES DE CONFIGURACION
    Public ppiX As Integer
    Public ppiY As Integer
    Public idiomas As New List(Of String)
    Public idioma As String

    Public velocidad As String
    Public amplitud As String
    Public canal_ritmo As String
    Public presentacion As String
    Public impresoraNombre As String = ""
    Public impresoraLandscape As Boolean = False
    Public impresoraSiempreGeneraPdf As Boolean
    ''' <summary>
    ''' Filled through Val in readConfig, so a stored value above 255 raises an overflow error on
    ''' conversion to Byte, and non-numeric text becomes 0.
    ''' </summary>
    Public sonidoQRS As Byte
    Public mostrarLatidos As Byte
    Public colorECG As String

    Public freq_linea As frecuencias_linea
    ''' <summary>
    ''' Each flag holds an enumSiNo value, and its matching _name string is stored beside it in the
    ''' file.
    ''' </summary>
    Public fil_linea As Byte, fil_linea_name As String = ""
    Public fil_lineaBasal As Byte, fil_lineaBasal_name As String = ""
    Public fil_pasabajos As Byte, fil_pasabajos_name As String = ""

    'Variables de estado
    Public unsaved As Boolean       'indica que hay cambios sin guardar

    Public DB_principal As String 'ruta de la base de datos maestra
    Public DB_data As String 'ruta del fichero de datos del paciente actual

    Public servidores As New List(Of serv_str)
#End Region

#Region "METODOS DEL MODULO"
    'Carga los controles que se han de inicializar
    Public Sub setControlsConfig()

        ' Passes a fixed device name, so the setting in dispositivo plays no part in the choice.
        modComunicaciones.equipo = selectEquipo("ECGVET-01")

        'Propiedades de la impresión del ECG
        modImpresion.impresora = New ownControls.printerPlus(impresoraLandscape)
        ' Copies the configured DPI, whether measured or read from the file, into the chart so
        ' both use the same values.
        FormEstudio.gECG.ppiX = ppiX
        FormEstudio.gECG.ppiY = ppiY
    End Sub


    ''' <summary>
    ''' Carga los valores por defecto de las configuraciones del programa
    ''' </summary>
    Public Sub CargaValoresDefault()

        ' The form's Graphics reports the DPI as Single values; assigning them to Integer rounds
        ' them, so 96.0 becomes 96.
        Dim gr = FormPrincipal.CreateGraphics  'obtenemos los ppi en que estamos usando
        ppiX = gr.DpiX
        ppiY = gr.DpiY
        gr.Dispose()

        ' The list is appended to, not cleared, so a second call lists each language twice.
        idiomas.Add("CASTELLANO")
        idiomas.Add("ENGLISH")
        idioma = idiomas(0)

        DB_principal = ""
        DB_data = ""

        unsaved = False
        puerto = "USB-SERIE"
        dispositivo = "ERGO-01"

        impresoraSiempreGeneraPdf = False
        impresoraNombre = ""
        impresoraLandscape = False

        freq_linea = frecuencias_linea._50HZ

        ' Each filter's on/off flag goes with the name set next to it; writeConfig stores both.
        fil_linea = enumSiNo.no
        fil_linea_name = "ESTANDAR"
        fil_lineaBasal = enumSiNo.si
        fil_lineaBasal_name = "0.1Hz"
        fil_pasabajos = enumSiNo.si
        fil_pasabajos_name = "35Hz"

        sonidoQRS = 1
        mostrarLatidos = 0

        velocidad = "25"
        amplitud = "1"
        canal_ritmo = "II"
        presentacion = "7x1"
        colorECG = "NEGRO"

    End Sub

    ''' <summary>
    ''' Turns the baseline and low-pass filters on whatever was loaded; the line filter and all
    ''' three names are left alone.
    ''' </summary>
    Public Sub checkConfig()
        ' Si se inicializan parámetros fuera de rango
        fil_lineaBasal = enumSiNo.si
        fil_pasabajos = enumSiNo.si
    End Sub

    ''' <summary>
    ''' Lee las configuraciones de la aplicación desde el fichero de configuración
    ''' </summary>
    Public Sub readConfig()
        ' CFG_DIR is joined with no separator, so it must already end in a backslash.
        Dim cfg As String = CFG_DIR & "config.ini"
        If My.Computer.FileSystem.FileExists(cfg) Then  'si existe el fichero de configuracion
            'Leemos el fichero línea a línea
            Dim configs() As String = Split(My.Computer.FileSystem.ReadAllText(cfg, System.Text.Encoding.Default), vbCrLf, -1, CompareMethod.Text)
            Dim i As Integer, equal As Integer, valor As String
            For i = 0 To UBound(configs)
                ' InStr is 1-based and finds the first "=", so a value may contain "=":
                ' "BASE_PRINCIPAL=a=b" gives the name BASE_PRINCIPAL and the value "a=b". Lines
                ' without "=" are skipped.
                equal = InStr(configs(i), "=")
                If equal > 0 Then
                    Dim cfgname As String = Left(configs(i), equal - 1)  'Nombre de la configuracion
                    valor = Right(configs(i), Len(configs(i)) - equal)   'Valor de la configuracion
                    ' Key names are matched without regard to case but are not trimmed, so "IDIOMA
                    ' =X" matches nothing. Unknown keys are ignored.
                    Select Case UCase(cfgname)
                        Case "BASE_PRINCIPAL"
                            DB_principal = valor
                        Case "DB_DIR"
                            DATABASE_DIR = valor
                            ' Adds a trailing backslash so later paths can be joined directly. If
                            ' the folder cannot be found or created, DEFAULT_DATABASE_DIR is used.
                            If Right(DATABASE_DIR, 1) <> "\" Then DATABASE_DIR = DATABASE_DIR & "\"
                            If Not ownControls._functions.checkExistsCreateDir(DATABASE_DIR) Then DATABASE_DIR = DEFAULT_DATABASE_DIR
                        Case "IDIOMA"
                            idioma = valor.ToUpper
                        Case "PUERTO"
                            puerto = valor
                        Case "DISPOSITIVO"
                            dispositivo = valor

                        Case "PPIX"
                            ' CInt raises an error on non-numeric text. With no handler here, the
                            ' error leaves readConfig and the keys after it go unread.
                            ppiX = CInt(valor)
                        Case "PPIY"
                            ppiY = CInt(valor)

                        Case "VELOCIDAD"
                            velocidad = valor
                        Case "AMPLITUD"
                            amplitud = valor
                        Case "PRESENTACION"
                            presentacion = valor
                        Case "COLOR_ECG"
                            colorECG = valor
                        Case "CANAL_RITMO"
                            canal_ritmo = valor

                        Case "IMPRESORA_NOMBRE"
                            impresoraNombre = valor
                        Case "IMPRESORA_LANDSCAPE"
                            ' Val reads the leading number, so "1" or "2" give True and empty or
                            ' non-numeric text gives False.
                            If Val(valor) = 0 Then
                                impresoraLandscape = False
                            Else
                                impresoraLandscape = True
                            End If
                        Case "IMPRESORA_GENERA_PDF"
                            If Val(valor) = 0 Then
                                impresoraSiempreGeneraPdf = False
                            Else
                                impresoraSiempreGeneraPdf = True
                            End If

                        Case "FREQ_LINEA"
                            ' Val of "1" gives _60HZ; any other number is stored as it is, even
                            ' outside the enum.
                            freq_linea = Val(valor)
                        Case "FIL_LINEA"
                            fil_linea = Val(valor)
                        Case "FIL_LINEA_NAME"
                            fil_linea_name = valor
                        Case "FIL_LINEA_BASAL"
                            fil_lineaBasal = Val(valor)
                        Case "FIL_LINEA_BASAL_NAME"
                            ' A stored "ESTANDAR" is replaced with the same name
                            ' CargaValoresDefault uses.
                            If valor.ToUpper = "ESTANDAR" Then valor = "0.1Hz" 'Modificacion de versiones anteriores
                            fil_lineaBasal_name = valor
                        Case "FIL_PASABAJOS"
                            fil_pasabajos = Val(valor)
                        Case "FIL_PASABAJOS_NAME"
                            If valor.ToUpper = "ESTANDAR" Then valor = "35Hz" 'Modificacion de versiones anteriores
                            fil_pasabajos_name = valor

                        Case "SONIDO_QRS"
                            sonidoQRS = Val(valor)
                        Case "FRECUENCIA_CARDIACA"
                            mostrarLatidos = Val(valor)
                    End Select
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Escribe los valores de configuraciones de la aplicacion en el fichero de configuracion
    ''' </summary>
    Public Sub writeConfig()
        ' Writes every field on each call, and the order of keys does not matter to readConfig.
        Dim cfg As String = CFG_DIR & "config.ini"
        Dim cfgtxt As String
        Dim cfglist As New List(Of String)

        cfglist.Add("BASE_PRINCIPAL=" & DB_principal)
        cfglist.Add("DB_DIR=" & DATABASE_DIR)
        cfglist.Add("IDIOMA=" & idioma)
        ' Port and device are stored in upper case. If either field is Nothing, the ToUpper call
        ' raises an error.
        cfglist.Add("PUERTO=" & puerto.ToUpper)
        cfglist.Add("DISPOSITIVO=" & dispositivo.ToUpper)

        cfglist.Add("PPIX=" & ppiX)
        cfglist.Add("PPIY=" & ppiY)

        cfglist.Add("VELOCIDAD=" & velocidad)
        cfglist.Add("AMPLITUD=" & amplitud)
        cfglist.Add("PRESENTACION=" & presentacion)
        cfglist.Add("COLOR_ECG=" & colorECG)
        cfglist.Add("CANAL_RITMO=" & canal_ritmo)

        cfglist.Add("SONIDO_QRS=" & sonidoQRS)
        cfglist.Add("FRECUENCIA_CARDIACA=" & mostrarLatidos)

        If impresoraSiempreGeneraPdf Then
            cfglist.Add("IMPRESORA_GENERA_PDF=1")
        Else
            cfglist.Add("IMPRESORA_GENERA_PDF=0")
        End If
        cfglist.Add("IMPRESORA_NOMBRE=" & impresoraNombre)
        If impresoraLandscape = True Then
            cfglist.Add("IMPRESORA_LANDSCAPE=1")
        Else
            cfglist.Add("IMPRESORA_LANDSCAPE=0")
        End If

        ' Concatenating the enum writes its number, such as FREQ_LINEA=0, which Val reads back.
        cfglist.Add("FREQ_LINEA=" & freq_linea)

        cfglist.Add("FIL_LINEA=" & fil_linea)
        cfglist.Add("FIL_LINEA_NAME=" & fil_linea_name)

        cfglist.Add("FIL_LINEA_BASAL=" & fil_lineaBasal)
        cfglist.Add("FIL_LINEA_BASAL_NAME=" & fil_lineaBasal_name)
        cfglist.Add("FIL_PASABAJOS=" & fil_pasabajos)
        cfglist.Add("FIL_PASABAJOS_NAME=" & fil_pasabajos_name)

        ' Joining with CRLF matches the split in readConfig; the last line has no line break.
        cfgtxt = Join(cfglist.ToArray, vbCrLf)
        ' With append set to False, the file is replaced, not added to.
        My.Computer.FileSystem.WriteAllText(cfg, cfgtxt, False)
    End Sub

    ''' <summary>
    ''' Matches the name after trimming and upper-casing, so " ecgvet-01 " returns _ecgvet01, and an
    ''' unknown name returns Nothing. The shared equipo field is cleared first, so it stays Nothing
    ''' until the caller assigns the result.
    ''' </summary>
    Public Function selectEquipo(ByVal nombre As String) As equipos.equipo
        If modComunicaciones.equipo IsNot Nothing Then
            modComunicaciones.equipo = Nothing
        End If
        Select Case nombre.ToUpper.Trim
            Case "ECGVET-01"
                selectEquipo = _ecgvet01
            Case "ECG_GENERICO"
                selectEquipo = _ecg_generico

            Case Else
                selectEquipo = Nothing
        End Select
    End Function


#End Region
End Module
