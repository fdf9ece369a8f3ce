''' <summary>
''' Lets the user inspect and change where the main database lives: pick one of the existing
''' databases, create or drop one, reconnect, or move the local database folder. Every handler edits
''' shared settings in modConfig and modRecursos or the connections in modDatabase, sets
''' modConfig.unsaved where a setting changes, and then calls PreparaForm to redraw the labels and
''' button states. Nothing is written to the config until Save runs writeConfig and clears the
''' unsaved flag. Navigation to FormPrincipal and FormConfigGeneral goes through buttons or the F1,
''' F2, F3 and F9 shortcuts.
''' </summary>
Public Class FormConfigDB

    Public Overrides Sub CargaForm()
        Me.Text = My.Application.Info.AssemblyName.ToUpper()
        Me.skin = modColores.selectedColorSkin
        Me.fitScreen()
        Me.TableFondo.BackgroundImage = My.Resources.bitmap_fondo_vet
        modMain.CargaFormulario(Me, 0.0)
        Me.ShowInTaskbar = True
    End Sub

    ''' <summary>
    ''' The size label is only queried when a main database name is set; a blank or whitespace-only
    ''' name shows the placeholder text in both labels. Save is enabled exactly while unsaved
    ''' settings exist.
    ''' </summary>
    Public Overrides Sub PreparaForm()
        MyBase.PreparaForm()
        If (Trim(modConfig.DB_principal) = "") Then
            modPantalla.updateText(LabelDBPrincipalName, mainStrings.GetString("ninguna_seleccionada"))
            modPantalla.updateText(LabelDBPrincipalSize, mainStrings.GetString("ninguna_seleccionada"))
        Else
            modPantalla.updateText(LabelDBPrincipalName, modConfig.DB_principal)
            ' The size is rounded to two decimals, so 3.456 is shown as "3.46 Mbytes".
            modPantalla.updateText(LabelDBPrincipalSize, Format(modDatabase.mainDatabase.getDatabaseSizeMb(), "####0.00") & " Mbytes")
        End If
        modPantalla.updateText(LabelDirectorioLocal, modRecursos.DATABASE_DIR)
        'activa/desactiva función
        BotonGuardar.Enabled = modConfig.unsaved
        BotonConfigDB.Enabled = False
    End Sub

#Region "eventos ventana"
    Private Sub FormAcercaDe_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        modPantalla.restaurar(Me)
    End Sub

    Private Sub Form_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Keys are ignored while the form is fully transparent.
        If (Me.Opacity = 0.0) Then Return
        Select Case e.KeyCode
            Case Keys.F1
                ' Each shortcut fires only when its button is both enabled and visible, so the
                ' keyboard follows the same rules as the mouse.
                If (Me.BotonVolver.Enabled And Me.BotonVolver.Visible) Then BotonVolver_Click()
            Case Keys.F2
                If (Me.BotonGuardar.Enabled And Me.BotonGuardar.Visible) Then BotonGuardar_Click()
            Case Keys.F3
                If (Me.BotonConfigGeneral.Enabled And Me.BotonConfigGeneral.Visible) Then BotonConfigGeneral_Click()
            Case Keys.F9
                If (Me.BotonSalir.Enabled And Me.BotonSalir.Visible) Then BotonSalir_Click()
        End Select
    End Sub

    Private Sub BotonVolver_Click() Handles BotonVolver.Click
        ' The target form is prepared before it is shown so that it displays the current settings.
        FormPrincipal.PreparaForm()
        modPantalla.MuestraForm(FormPrincipal, Me)
    End Sub

    Private Sub BotonGuardar_Click() Handles BotonGuardar.Click
        modConfig.writeConfig()
        ' The flag is cleared after writing, so the PreparaForm that follows disables Save.
        modConfig.unsaved = False
        Me.PreparaForm()
    End Sub

    Private Sub Form_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Closing is cancelled whenever salirDelPrograma returns False.
        e.Cancel = Not (modMain.salirDelPrograma())
    End Sub

    Private Sub BotonSalir_Click() Handles BotonSalir.Click
        If (MsgBox(modMain.mainStrings.GetString("confirma_salir"), MsgBoxStyle.Question + MsgBoxStyle.YesNo, mainStrings.GetString("salir_programa").ToUpper()) = MsgBoxResult.Yes) Then modMain.EndProgram()
    End Sub

    Private Sub BotonConfigGeneral_Click() Handles BotonConfigGeneral.Click
        FormConfigGeneral.PreparaForm()
        modPantalla.MuestraForm(FormConfigGeneral, Me)
    End Sub

#End Region

#Region "respuesta botones de configuración DB"
    Private Sub BotonDB_Click() Handles BotonDBPrincipal.Click
        Dim items As List(Of String)

        Cursor.Current = Cursors.WaitCursor
        items = modDatabase.getDBs()
        ' The wait cursor stays up for the fetch plus another half second.
        Threading.Thread.Sleep(500)
        Cursor.Current = Cursors.Default
        Dim elemento As String = modPantalla.MiCombo(items.ToArray(), modConfig.DB_principal, "EMPTY", False)
        Try
            ' The comparison ignores case, so picking "Clinica" while "CLINICA" is configured
            ' changes nothing. If either string is Nothing, ToUpper throws, and the Catch disables
            ' the create and delete buttons.
            If (elemento.ToUpper() <> modConfig.DB_principal.ToUpper()) Then
                modConfig.unsaved = True
                modConfig.DB_principal = elemento
                ' resetea listas
                With FormBasePacientes
                    ' The DataSource is detached before Items.Clear because WinForms refuses to
                    ' edit Items on a bound list.
                    .ListBase.DataSource = Nothing
                    .ListBase.Items.Clear()
                    .ListElemento.DataSource = Nothing
                    .ListElemento.Items.Clear()
                End With
                Me.PreparaForm()
            End If
            Me.BotonCrearPrincipal.Enabled = True
            Me.BotonBorrarPrincipal.Enabled = True
        Catch
            Me.BotonCrearPrincipal.Enabled = False
            Me.BotonBorrarPrincipal.Enabled = False
        End Try

    End Sub

    Private Sub BotonConectar_Click() Handles BotonConectarPrincipal.Click
        conectarConDB(False, True)
        PreparaForm()
    End Sub

    Private Sub BotonBorrar_Click() Handles BotonBorrarPrincipal.Click
        Dim resultado As Boolean
        Dim msvalue As MsgBoxResult

        ' All three connections are closed before the question is asked, and they stay closed even
        ' if the user answers No.
        resultado = modDatabase.mainDatabase.closeConnection()
        modDatabase.dataDatabase.closeConnection()
        modDatabase.testDatabase.closeConnection()
        Application.DoEvents()
        msvalue = MsgBox(modMain.mainStrings.GetString("aviso_borra_db") & vbCrLf & modMain.mainStrings.GetString("confirma_borrar"), MsgBoxStyle.Question + MsgBoxStyle.YesNo, mainStrings.GetString("atencion").ToUpper())
        If (msvalue = MsgBoxResult.Yes) Then
            modDatabase.mainDatabase.databaseName = ""
            modDatabase.dataDatabase.databaseName = ""
            modDatabase.testDatabase.databaseName = ""
            ' The configured names are cleared only when dropDB reports success.
            If (dropDB(modConfig.DB_principal)) Then
                modConfig.DB_principal = ""
                modConfig.DB_data = ""
                modConfig.unsaved = True
                PreparaForm()
            End If
        End If

    End Sub

    Private Sub BotonCrear_Click() Handles BotonCrearPrincipal.Click
        Dim dbname As String
        dbname = modPantalla.MiInputBox(modMain.mainStrings.GetString("database").ToUpper(), "", False, True, False, False)
        ' An empty or whitespace-only name cancels the action before any setting is touched.
        If (Trim(dbname).Equals("")) Then Return

        modConfig.DB_principal = dbname
        modConfig.unsaved = True
        ' The new name is already stored and marked unsaved before creation runs, so it stays set
        ' even if InicializaBases fails.
        If (modDatabase.InicializaBases(True, True)) Then
            MsgBox(modMain.mainStrings.GetString("db_creada"), vbOKOnly + vbInformation, mainStrings.GetString("informacion").ToUpper())
        Else
            MsgBox(modMain.mainStrings.GetString("error_creando_db"), vbExclamation + vbOKOnly, mainStrings.GetString("_error").ToUpper())
        End If
        PreparaForm()
    End Sub

    Private Sub BotonAbrirCarpetaLocal_Click() Handles BotonAbrirCarpetaLocal.Click
        ' The folder goes with this system's separator: Mono reads "\" in the arguments as an escape.
        Process.Start("explorer.exe", modRecursos.DATABASE_DIR.Replace("\"c, IO.Path.DirectorySeparatorChar))
    End Sub

    Private Sub BotonDirectorioLocal_Click() Handles BotonDirectorioLocal.Click
        Dim fb As FolderBrowserDialog = Me.FolderBrowse

        fb.SelectedPath = modRecursos.DATABASE_DIR
        fb.RootFolder = Environment.SpecialFolder.MyComputer
        fb.ShowNewFolderButton = True
        fb.ShowDialog()
        ' When the dialog is cancelled, SelectedPath keeps the preset folder, so the equality
        ' check below returns without any change.
        If (fb.SelectedPath.Trim() = "") Then Return
        If (fb.SelectedPath = modRecursos.DATABASE_DIR) Then Return
        modRecursos.DATABASE_DIR = fb.SelectedPath
        ' A trailing backslash is added, so "C:\Datos" becomes "C:\Datos\".
        If (Strings.Right(modRecursos.DATABASE_DIR, 1) <> "\") Then modRecursos.DATABASE_DIR = modRecursos.DATABASE_DIR + "\"
        modConfig.unsaved = True
        ' The main database name is cleared, and the new folder is initialised with creation
        ' allowed and no message boxes.
        modConfig.DB_principal = ""
        conectarConDB(True, False)
        PreparaForm()

    End Sub


    ''' <summary>
    ''' Runs InicializaBases, enables the create and delete buttons only on success, and shows a
    ''' confirmation only when mostrarMensajes is True.
    ''' </summary>
    Private Sub conectarConDB(crearBase As Boolean, mostrarMensajes As Boolean)
        Dim resultado As Boolean
        Dim msvalue As MsgBoxResult

        resultado = modDatabase.InicializaBases(crearBase, mostrarMensajes)
        If (resultado) Then
            Me.BotonCrearPrincipal.Enabled = True
            Me.BotonBorrarPrincipal.Enabled = True
            If (mostrarMensajes) Then msvalue = MsgBox(modMain.mainStrings.GetString("conexion_db_ok"), vbOKOnly, mainStrings.GetString("informacion").ToUpper())
        Else
            Me.BotonCrearPrincipal.Enabled = False
            Me.BotonBorrarPrincipal.Enabled = False
        End If
        ' Set on success and failure alike.
        FormPrincipal.readDatabase = True
    End Sub

#End Region

End Class
