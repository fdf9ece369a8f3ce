Imports System.Globalization
Imports System.Resources

''' <summary>
''' Arranque y cierre del programa, los textos de los recursos en el idioma actual y los estudios
''' que se comparten entre pantallas.
''' </summary>
Module modMain

#Region "TEXTOS"
    ' Each one reads its .resx through the project's ResourceManager, in the current UI culture.
    Public mainStrings As New stringsRecursos(My.Resources.strings.ResourceManager)
    Public filtrosStrings As New stringsRecursos(My.Resources.stringsFiltros.ResourceManager)
    Public antecedentesStrings As New stringsRecursos(My.Resources.vet_stringsAntecedentes.ResourceManager)
    Public medicacionStrings As New stringsRecursos(My.Resources.vet_stringsMedicacion.ResourceManager)
#End Region

#Region "ESTUDIOS"
    Public nuevoEstudio As estudio      'estudio que se está preparando o registrando
    Public estudioCargado As estudio    'estudio seleccionado en la lista principal

    Public Enum enumSiNo As Byte
        no = 0
        si = 1
    End Enum
#End Region

    ' Set once the program starts to end, so the forms' FormClosing lets every window close
    ' without asking again.
    Private saliendo As Boolean = False

    Private Const CARPETA_DATOS As String = "ECGPro"

#Region "ARRANQUE"
    ''' <summary>
    ''' Sets the program's folders under baseDatos, by default the user's application data folder
    ''' (ECGPro in it). Every path ends in the system's separator, as the rest of the program
    ''' appends file names to them (images, too, which GDI+ opens without MONO_IOMAP).
    ''' </summary>
    Public Sub defineCarpetas(Optional ByVal baseDatos As String = "")
        Dim sep As String = IO.Path.DirectorySeparatorChar
        AppPath = My.Application.Info.DirectoryPath & sep
        If baseDatos.Trim = "" Then
            baseDatos = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & sep & CARPETA_DATOS
        End If
        If Right(baseDatos, 1) <> sep Then baseDatos &= sep
        AppDataPath = baseDatos
        CFG_DIR = AppDataPath & "config" & sep
        TMP_DIR = AppDataPath & "tmp" & sep
        DEFAULT_DATABASE_DIR = AppDataPath & "database" & sep
        DATABASE_DIR = DEFAULT_DATABASE_DIR
        For Each d As String In {CFG_DIR, TMP_DIR, DEFAULT_DATABASE_DIR}
            IO.Directory.CreateDirectory(d)
        Next
    End Sub

    ''' <summary>
    ''' Everything the program does before its main window shows: folders, defaults and
    ''' config.ini, language, databases, device and printer. FormPrincipal is prepared (its study
    ''' list read) and made visible once it is shown.
    ''' </summary>
    Public Sub iniciaPrograma()
        defineCarpetas()
        ' Spanish is the first language; it is set before any screen is built.
        modPantalla.setIdioma("CASTELLANO")
        modConfig.CargaValoresDefault()
        modConfig.readConfig()
        modConfig.checkConfig()
        modPantalla.setIdioma(idioma)
        modDatabase.InicializaBases(True, False)
        modConfig.setControlsConfig()
        modImpresion.configuraImpresora(False)

        FormPrincipal.PreparaForm()
        AddHandler FormPrincipal.Shown, AddressOf principalMostrado
    End Sub

    ' The main form loads at opacity 0, like every screen; MuestraForm is not used for it, so it
    ' is made visible here once shown.
    Private Sub principalMostrado(sender As Object, e As EventArgs)
        RemoveHandler FormPrincipal.Shown, AddressOf principalMostrado
        FormPrincipal.Opacity = 1
        FormPrincipal.Activate()
    End Sub
#End Region

#Region "FORMULARIOS"
    ''' <summary>
    ''' Common set-up of a screen while it loads: it stays at the given opacity (0 keeps it
    ''' invisible until MuestraForm or the dialog shows it) and its KeyDown handler receives the
    ''' function keys before the controls do.
    ''' </summary>
    Public Sub CargaFormulario(ByVal f As Form, ByVal opacidad As Double)
        f.KeyPreview = True
        f.Opacity = opacidad
    End Sub

    ''' <summary>
    ''' Asks whether to leave the program and ends it on Yes. True means the program is ending,
    ''' so a closing window may close; once ending, it answers True without asking.
    ''' </summary>
    Public Function salirDelPrograma() As Boolean
        If saliendo Then Return True
        If MsgBox(mainStrings.GetString("confirma_salir"), MsgBoxStyle.Question + MsgBoxStyle.YesNo,
                  mainStrings.GetString("salir_programa").ToUpper) = MsgBoxResult.Yes Then
            EndProgram()
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Ends the program: the device is disconnected, the databases closed, the temporary files
    ''' deleted and every window closed.
    ''' </summary>
    Public Sub EndProgram()
        If saliendo Then Exit Sub
        saliendo = True
        Try
            If modComunicaciones.usb IsNot Nothing Then modComunicaciones.destruirUSB_SERIE()
        Catch ex As Exception
        End Try
        Try
            modDatabase.mainDatabase.closeConnection()
            modDatabase.dataDatabase.closeConnection()
        Catch ex As Exception
        End Try
        Try
            For Each f As String In IO.Directory.GetFiles(TMP_DIR, "*.tmp")
                IO.File.Delete(f)
            Next
        Catch ex As Exception
        End Try
        Application.Exit()
    End Sub
#End Region

#Region "FUNCIONES"
    ''' <summary>
    ''' Age between two dates in years and months, e.g. "3 años, 2 meses", "1 año" or "5 meses",
    ''' in the current language. A hasta of Nothing means today; a birth date after hasta gives "".
    ''' </summary>
    Public Function calculaEdad(ByVal nacimiento As Date, ByVal hasta As Date) As String
        If hasta = Nothing Then hasta = Today
        Dim meses As Integer = (hasta.Year - nacimiento.Year) * 12 + hasta.Month - nacimiento.Month
        If hasta.Day < nacimiento.Day Then meses -= 1
        If meses < 0 Then Return ""

        Dim a As Integer = meses \ 12, m As Integer = meses Mod 12
        Dim txtAños As String = a & " " & mainStrings.GetString(If(a = 1, "año", "años"))
        Dim txtMeses As String = m & " " & mainStrings.GetString(If(m = 1, "mes", "meses"))
        If a = 0 Then Return txtMeses
        If m = 0 Then Return txtAños
        Return txtAños & ", " & txtMeses
    End Function
#End Region

End Module

''' <summary>
''' The texts of one .resx in the current UI culture. Keys are matched without regard to case, and
''' a key the resources lack answers itself, so a name with no translation is shown as it is.
''' </summary>
Public Class stringsRecursos
    Private ReadOnly rm As ResourceManager

    Public Sub New(ByVal recursos As ResourceManager)
        rm = recursos
        rm.IgnoreCase = True
    End Sub

    Public Function GetString(ByVal key As String) As String
        If key Is Nothing Then Return ""
        Dim s As String = rm.GetString(key, CultureInfo.CurrentUICulture)
        If s Is Nothing Then Return key
        Return s
    End Function

    ''' <summary>
    ''' Every key of the resources with its text in the current UI culture.
    ''' </summary>
    Public Function GetStringsKeysAndValues() As List(Of KeyValuePair(Of String, String))
        Dim r As New List(Of KeyValuePair(Of String, String))
        For Each e As DictionaryEntry In rm.GetResourceSet(CultureInfo.InvariantCulture, True, True)
            r.Add(New KeyValuePair(Of String, String)(CStr(e.Key), GetString(CStr(e.Key))))
        Next
        Return r
    End Function
End Class
