' Drives the patient, professional and database-settings windows through their own buttons, their
' Form_KeyDown handler and double clicks on their lists, with ModalAnswerer answering each modal
' dialog the clicks open. Each test then checks the list on screen and the module-level
' collections read back from the database. Prepara takes the shared form instances and calls
' Limpia, which also runs as TearDown, so every test starts and ends with the patient,
' professional and history tables emptied. Responde and Rellena turn a dictionary into a handler
' that fills input, combo and calendar dialogs by their titles, which scripts a new record's walk
' of prompts. Tests that change database files, folders, PATH or DB_principal put them back in a
' Finally.
Imports System.IO
Imports System.Reflection
Imports ownControls

''' <summary>
''' Patients (FormBasePacientes), professionals (FormBaseProf) and the database
''' settings (FormConfigDB), from the main window; then the rules beneath them.
''' </summary>
<TestFixture>
Public Class BaseDatosTests

    ''' <summary>
    ''' Set again in every SetUp from Programa.Forms, so each test works on the program's shared
    ''' windows, not on copies.
    ''' </summary>
    Private fp As FormPrincipal, fb As FormBasePacientes, fprof As FormBaseProf

    ''' <summary>
    ''' Calls Limpia first, so a test never meets records left by a failed earlier test.
    ''' </summary>
    <SetUp>
    Public Sub Prepara()
        fp = Programa.Forms.FormPrincipal : fb = Programa.Forms.FormBasePacientes : fprof = Programa.Forms.FormBaseProf
        Limpia()
    End Sub

    ''' <summary>Back to the main window with no patient, professional, history or filter (none before, none left behind).</summary>
    <TearDown>
    Public Sub Limpia()
        ' The array is built from the fields, so it needs Prepara to have run first. Only windows
        ' still visible are passed to MuestraForm together with fp.
        For Each f As formPlus In {fb, fprof, Programa.Forms.FormConfigDB, Programa.Forms.FormConfigGeneral}
            If f.Visible Then MuestraForm(fp, f)
        Next
        ' The patient filter is cleared before PreparaForm runs, so the main window is rebuilt
        ' without it.
        fp.pacienteBusqueda = Nothing : fp.readDatabase = True : fp.PreparaForm()
        leePacientes(False)
        ' ToList iterates a copy, so the loop holds even if a deletion changes Pacientes. The same
        ' pattern is used for professionals and histories below.
        For Each p In Pacientes.ToList : eliminaPaciente(p) : Next
        leeProfesionales(False)
        For Each p In Profesionales.ToList : eliminaProfesional(p) : Next
        leeHistorias(False)
        For Each h In Historias.ToList : eliminaHistoria(h) : Next
        fb.readDatabase = True : fprof.readDatabase = True
    End Sub

    ''' <summary>
    ''' Calls the form's private key handler by reflection, with the form as sender, so no focus or
    ''' real key press is needed. If the form has no such instance method, GetMethod gives Nothing
    ''' and the call fails with NullReferenceException.
    ''' </summary>
    Private Shared Sub Tecla(f As Form, k As Keys)
        f.GetType().GetMethod("Form_KeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f, New KeyEventArgs(k)})
    End Sub

    ''' <summary>A double click on a row of an element list, as the user edits a field.</summary>
    Private Shared Sub DobleClick(l As ListBox, columna As String)
        ' FindIndex gives -1 when no column has that nombre. A SelectedIndex of -1 leaves nothing
        ' selected for the double click. Cast throws if an item is not a database.column.
        l.SelectedIndex = l.Items.Cast(Of database.column).ToList.FindIndex(Function(c) c.nombre = columna)
        ' OnDoubleClick is protected, so it is taken from Control and invoked on the list. This
        ' raises DoubleClick to the form's handlers as a real click would.
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(l, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Answers the input, list and calendar dialogs whose title is the text of a key with that
    ''' key's value (Nothing cancels); an input dialog of another title is cancelled, which ends a
    ''' new record's walk. Message boxes are left to the answerer.
    ''' </summary>
    Private Shared Function Responde(valores As Dictionary(Of String, Object), Optional answer As DialogResult = DialogResult.OK) As ModalAnswerer
        ' The answerer's timer starts at once, so callers wrap the result in Using around the
        ' click and the timer stops when the modal walk has returned.
        Return New ModalAnswerer(answer, Rellena(valores))
    End Function

    Private Shared Function Rellena(valores As Dictionary(Of String, Object)) As Func(Of Form, Boolean)
        Return Function(f As Form)
            ' Title and localized key text are both uppercased, so the match ignores case, and the
            ' first matching key wins. For example, with key "telefono" a dialog titled with that
            ' string's text gets "999".
            Dim k = valores.Keys.FirstOrDefault(Function(x) mainStrings.GetString(x).ToUpper = f.Text.ToUpper)
            ' A title that matches no key and a key whose value is Nothing both end up as Nothing,
            ' and both press Boton2.
            Dim v As Object = If(k Is Nothing, Nothing, valores(k))
            If TypeOf f Is FormInput Then
                Dim d = DirectCast(f, FormInput)
                ' In a one-line If, every statement after Else belongs to the Else part. So the
                ' text is set and Boton1 clicked only when there is a value.
                If v Is Nothing Then d.Boton2.PerformClick() Else d.TextInput.Text = CStr(v) : d.Boton1.PerformClick()
            ElseIf TypeOf f Is FormCombo Then
                Dim d = DirectCast(f, FormCombo)
                If v Is Nothing Then d.Boton2.PerformClick() Else d.ComboList.SelectedItem = v : d.Boton1.PerformClick()
            ElseIf TypeOf f Is FormCalendario Then
                Dim d = DirectCast(f, FormCalendario)
                ' CDate lets the dictionary hold a Date; here fechaNacimiento is passed as one.
                If v Is Nothing Then d.Boton2.PerformClick() Else d.DateTimePicker1.Value = CDate(v) : d.Boton1.PerformClick()
            Else
                ' False hands the window back to ModalAnswerer, which closes it with its Answer.
                ' This is how message boxes are answered.
                Return False
            End If
            Return True
        End Function
    End Function

    Private Shared Function Nombres(l As ListBox) As String()
        ' Reads nombre late bound through CallByName, so the same helper serves patient and
        ' professional lists. An item without that property throws.
        Return l.Items.Cast(Of Object).Select(Function(o) CStr(CallByName(o, "nombre", CallType.Get))).ToArray
    End Function

    Private Shared Sub Busca(boton As Button, cajas As TextBox(), ParamArray textos As String())
        ' All three boxes are always written, with missing texts written as empty, so no text
        ' carries over from the previous search. Texts past the third are ignored.
        For i = 0 To 2 : cajas(i).Text = If(i < textos.Length, textos(i), "") : Next
        boton.PerformClick()
    End Sub

    Private Shared Function NuevoPaciente(nombre As String, apellido As String) As paciente
        ' Goes straight to agregaPaciente, skipping the window and its prompts. Only the name, the
        ' owner's surname and fechaAlta are set.
        Dim p As New paciente(mainDatabase) With {.nombre = nombre, .propietarioApellido = apellido, .fechaAlta = Now}
        agregaPaciente(p)
        Return p
    End Function

    <Test>
    Public Sub PacientesSeAgreganBuscanEditanYBorranDesdeLaVentanaPrincipal()
        ' F5 on the main window swaps it for the patient list, which the next assert checks.
        Tecla(fp, Keys.F5)
        Assert.That(fb.Visible AndAlso Not fp.Visible)

        Dim nacimiento As Date = Today.AddYears(-3)
        ' Keys are the column names whose localized text titles each prompt. sexo gets the
        ' localized word so that it equals an item of the combo.
        Using Responde(New Dictionary(Of String, Object) From {{"nombre", "REX"}, {"sexo", mainStrings.GetString("macho")},
                {"fechaNacimiento", nacimiento}, {"especie", "PERRO"}, {"raza", "BOXER"}, {"propietarioNombre", "ANA"},
                {"propietarioApellido", "GOMEZ"}, {"historiaClinica", "H-1"}, {"direccion", "CALLE 1" & vbCrLf & "PISO 2"},
                {"telefono", "123"}, {"celular", "456"}, {"email", "ana@x.com"}})
            ' Every prompt of the walk is modal, so all are answered before PerformClick returns,
            ' while the answerer is still alive.
            fb.BotonNuevo.PerformClick()
        End Using
        fb.BotonGuardar.PerformClick()
        Dim rex As paciente = fb.ListBase.SelectedItem
        ' The address is compared with carriage returns removed, so the CRLF typed in gives "CALLE
        ' 1", LF, "PISO 2". genero is compared by its enum name.
        Assert.That({rex.nombre, rex.genero.ToString, rex.especie, rex.raza, rex.propietarioNombre, rex.propietarioApellido,
                     rex.historiaClinica, rex.direccion.Replace(vbCr, ""), rex.telefono, rex.celular, rex.email},
                    [Is].EqualTo({"REX", "MACHO", "PERRO", "BOXER", "ANA", "GOMEZ", "H-1", "CALLE 1" & vbLf & "PISO 2", "123", "456", "ana@x.com"}))
        Assert.That(rex.fechaNacimiento, [Is].EqualTo(nacimiento))
        ' A birth date exactly three years back gives an age text starting "3 ", equal to
        ' calculaEdad's result in upper case.
        Assert.That(rex.get_column_value("edad"), [Is].EqualTo(calculaEdad(nacimiento, Nothing).ToUpper).And.StartsWith("3 "))

        ' The second one stops at the breed (the walk ends on the first cancel).
        Using Responde(New Dictionary(Of String, Object) From {{"nombre", "LUNA"}, {"sexo", mainStrings.GetString("hembra")},
                {"fechaNacimiento", Today.AddMonths(-5)}, {"especie", "GATO"}})
            ' The dictionary has no key for raza, so that prompt is cancelled and the walk stops
            ' there. The record is still saved with the fields answered so far.
            fb.BotonNuevo.PerformClick()
        End Using
        fb.BotonGuardar.PerformClick()
        Assert.That(Nombres(fb.ListBase), [Is].EquivalentTo({"REX", "LUNA"}))
        Assert.That(Ui.Legible(fb.ListBase), "every patient's name can be read")
        ' Today.AddMonths(-5) yields "5 MESES", written out in the expected text rather than taken
        ' from mainStrings.
        Assert.That(DirectCast(fb.ListBase.SelectedItem, paciente).get_column_value("edad"), [Is].EqualTo("5 MESES"))

        Dim cajas = {fb.TextParametro1, fb.TextParametro2, fb.TextParametro3}
        ' Each box narrows on different data: "LUN" finds LUNA by name, "GOM" finds REX by the
        ' owner's surname, and "AN" in the third box finds only REX, whose owner is ANA.
        Busca(fb.BotonSearch, cajas, "LUN")
        Assert.That(Nombres(fb.ListBase), [Is].EqualTo({"LUNA"}))
        Busca(fb.BotonSearch, cajas, "", "GOM")
        Assert.That(Nombres(fb.ListBase), [Is].EqualTo({"REX"}))
        Busca(fb.BotonSearch, cajas, "", "", "AN")
        Assert.That(Nombres(fb.ListBase), [Is].EqualTo({"REX"}))
        ' Busca with no texts empties all three boxes, and the whole list comes back.
        Busca(fb.BotonSearch, cajas)
        Assert.That(Nombres(fb.ListBase), [Is].EquivalentTo({"REX", "LUNA"}))

        ' Selects by id, not by position, since the list order is not asserted (EquivalentTo
        ' above).
        IDSeleccionado_set(fb.ListBase, rex.id)
        fb.BotonEditar.PerformClick()
        Using Responde(New Dictionary(Of String, Object) From {{"telefono", "999"}})
            DobleClick(fb.ListElemento, "telefono")
        End Using
        ' After the two Enter presses the stored address is "CALLE 3" with no line break, as
        ' checked after the reload below.
        Using New ModalAnswerer(DialogResult.OK, Function(f)
                                                     ' The first Enter broke the line in the box, the second accepts.
                                                     DirectCast(f, FormInput).TextInput.Text = "CALLE 3" & vbCrLf
                                                     Tecla(f, Keys.Enter) : Tecla(f, Keys.Enter)
                                                     Return True
                                                 End Function)
            DobleClick(fb.ListElemento, "direccion")
        End Using
        fb.BotonGuardar.PerformClick()
        ' After a restart the list is read again from the file.
        InicializaBases(False)
        ' InicializaBases and PreparaForm reread everything from the file. REX keeps its id and
        ' shows only the edited fields changed.
        fb.PreparaForm(False)
        Dim guardado As paciente = Pacientes.Single(Function(p) p.nombre = "REX")
        Assert.That({guardado.id, guardado.telefono, guardado.direccion}, [Is].EqualTo({rex.id, "999", "CALLE 3"}))

        Dim luna As paciente = Pacientes.Single(Function(p) p.nombre = "LUNA")
        IDSeleccionado_set(fb.ListBase, luna.id)
        ' Answering No to the confirmation, whose text must hold aviso_borra_paciente, leaves both
        ' patients in the list.
        Using m As New ModalAnswerer(DialogResult.No)
            fb.BotonEliminar.PerformClick()
            Assert.That(m.Seen.Single, Does.Contain(mainStrings.GetString("aviso_borra_paciente")))
        End Using
        Assert.That(Nombres(fb.ListBase), [Is].EquivalentTo({"REX", "LUNA"}))
        ' Selected again before the second try, this time answered Yes, which removes LUNA.
        IDSeleccionado_set(fb.ListBase, luna.id)
        Using New ModalAnswerer(DialogResult.Yes)
            fb.BotonEliminar.PerformClick()
        End Using
        Assert.That(Nombres(fb.ListBase), [Is].EqualTo({"REX"}))

        fb.BotonVolver.PerformClick()
        Assert.That(fp.Visible AndAlso Not fb.Visible)
    End Sub

    <Test>
    Public Sub ProfesionalesSeAgreganBuscanEditanYBorranDesdeLaPantallaDePacientes()
        Tecla(fp, Keys.F5)
        ' The professionals button on the patient window takes that window's place, as the assert
        ' shows.
        fb.BotonProfesionales.PerformClick()
        Assert.That(fprof.Visible AndAlso Not fb.Visible)

        Using Responde(New Dictionary(Of String, Object) From {{"nombre", "LUIS"}, {"apellido", "GARCIA"}, {"tipoDocumento", "DNI"},
                {"documento", "111"}, {"direccion", "CALLE 2"}, {"telefono", "222"}, {"celular", "333"}, {"email", "luis@x.com"}})
            fprof.BotonNuevo.PerformClick()
        End Using
        fprof.BotonGuardar.PerformClick()
        Using Responde(New Dictionary(Of String, Object) From {{"nombre", "MARIA"}, {"apellido", "LOPEZ"}, {"tipoDocumento", "DNI"}, {"documento", "444"}})
            fprof.BotonNuevo.PerformClick()
        End Using
        fprof.BotonGuardar.PerformClick()
        Assert.That(Nombres(fprof.ListBase), [Is].EquivalentTo({"LUIS", "MARIA"}))
        Dim luis As profesional = Profesionales.Single(Function(p) p.nombre = "LUIS")
        Assert.That({luis.apellido, luis.tipoDocumento, luis.documento, luis.direccion, luis.telefono, luis.celular, luis.email},
                    [Is].EqualTo({"GARCIA", "DNI", "111", "CALLE 2", "222", "333", "luis@x.com"}))

        Dim cajas = {fprof.TextParametro1, fprof.TextParametro2, fprof.TextParametro3}
        ' Here "GARC" in the first box finds LUIS by surname, "MAR" in the second finds MARIA by
        ' name, and "44" in the third finds her document 444.
        Busca(fprof.BotonSearch, cajas, "GARC")
        Assert.That(Nombres(fprof.ListBase), [Is].EqualTo({"LUIS"}))
        Busca(fprof.BotonSearch, cajas, "", "MAR")
        Assert.That(Nombres(fprof.ListBase), [Is].EqualTo({"MARIA"}))
        Busca(fprof.BotonSearch, cajas, "", "", "44")
        Assert.That(Nombres(fprof.ListBase), [Is].EqualTo({"MARIA"}))
        Busca(fprof.BotonSearch, cajas)
        Assert.That(Nombres(fprof.ListBase), [Is].EquivalentTo({"LUIS", "MARIA"}))

        IDSeleccionado_set(fprof.ListBase, luis.id)
        fprof.BotonEditar.PerformClick()
        ' The new document only has to survive the save and the reload from the file below.
        Using Responde(New Dictionary(Of String, Object) From {{"documento", "555"}})
            DobleClick(fprof.ListElemento, "documento")
        End Using
        fprof.BotonGuardar.PerformClick()
        InicializaBases(False)
        fprof.PreparaForm(False)
        Assert.That(Profesionales.Single(Function(p) p.nombre = "LUIS").documento, [Is].EqualTo("555"))

        IDSeleccionado_set(fprof.ListBase, luis.id)
        Using New ModalAnswerer(DialogResult.No)
            fprof.BotonEliminar.PerformClick()
        End Using
        Assert.That(Nombres(fprof.ListBase), [Is].EquivalentTo({"LUIS", "MARIA"}))
        IDSeleccionado_set(fprof.ListBase, luis.id)
        Using New ModalAnswerer(DialogResult.Yes)
            fprof.BotonEliminar.PerformClick()
        End Using
        Assert.That(Nombres(fprof.ListBase), [Is].EqualTo({"MARIA"}))

        fprof.BotonVolver.PerformClick()
        Assert.That(fp.Visible AndAlso Not fprof.Visible)
    End Sub

    <Test>
    Public Sub ElFiltroDePacienteDeLaVentanaPrincipalSeEligeConSeleccionar()
        ' Added without the window, so readDatabase is set before BotonPaciente opens the list.
        NuevoPaciente("TOBY", "RUIZ")
        Dim kira = NuevoPaciente("KIRA", "SOSA")
        fb.readDatabase = True
        fp.BotonPaciente.PerformClick()
        ' Opened from the main window's patient button, the list offers Seleccionar, which returns
        ' the chosen patient as the main window's filter.
        Assert.That(fb.Visible AndAlso fb.BotonSeleccionar.Visible)
        IDSeleccionado_set(fb.ListBase, kira.id)
        fb.BotonSeleccionar.PerformClick()
        Assert.That(fp.Visible AndAlso Not fb.Visible)
        Assert.That(fp.pacienteBusqueda.id, [Is].EqualTo(kira.id))
        ' The label shows the chosen patient's FullName.
        Assert.That(fp.LabelPaciente.Text, [Is].EqualTo(kira.FullName))
    End Sub

    <Test>
    Public Sub BasesDeDatosSeCreanConectanEligenYBorran()
        ' Kept so the Finally can delete the test's files and go back to the original database.
        Dim dir As String = DATABASE_DIR, principal As String = DB_principal
        NuevoPaciente("REX", "")
        Tecla(fp, Keys.F6)
        Programa.Forms.FormConfigGeneral.BotonConfigDB.PerformClick()
        Dim fdb = Programa.Forms.FormConfigDB
        Assert.That(fdb.Visible)
        ' Opens the database choice with BotonDBPrincipal. It wraps the handler Responde made, so
        ' it records every combo item before the original handler picks nombre, and it returns
        ' those items.
        Dim elegir = Function(nombre As String) As String()
                         Dim lista As String() = Nothing
                         Using m = Responde(New Dictionary(Of String, Object) From {{"seleccione_opcion", nombre}})
                             Dim elige = m.Handler
                             m.Handler = Function(f)
                                             lista = DirectCast(f, FormCombo).ComboList.Items.Cast(Of String).ToArray
                                             Return elige(f)
                                         End Function
                             fdb.BotonDBPrincipal.PerformClick()
                         End Using
                         Return lista
                     End Function
        Try
            ' At the start only ECGPROVET is offered.
            Assert.That(elegir("ECGPROVET"), [Is].EqualTo({"ECGPROVET"}))
            ' An empty name creates nothing, and DB_principal stays ECGPROVET.
            Using Responde(New Dictionary(Of String, Object) From {{"database", ""}})
                fdb.BotonCrearPrincipal.PerformClick()
            End Using
            Assert.That(DB_principal, [Is].EqualTo("ECGPROVET"))
            ' Creating PRUEBA writes one .mdb and exactly one PRUEBA_*.ddb, and the last message
            ' shown is db_creada.
            Using m = Responde(New Dictionary(Of String, Object) From {{"database", "PRUEBA"}})
                fdb.BotonCrearPrincipal.PerformClick()
                Assert.That(m.Seen.Last, [Is].EqualTo(mainStrings.GetString("db_creada")))
            End Using
            Assert.That(File.Exists(dir & "PRUEBA.mdb") AndAlso Directory.GetFiles(dir, "PRUEBA_*.ddb").Length = 1)
            Using New ModalAnswerer()
                fdb.BotonConectarPrincipal.PerformClick()
            End Using
            Assert.That(fdb.LabelDBPrincipalName.Text, [Is].EqualTo("PRUEBA"))
            ' The size label is a number with two decimals after a dot or a comma, e.g. "1,25
            ' Mbytes".
            Assert.That(fdb.LabelDBPrincipalSize.Text, Does.Match("^\d+[.,]\d\d Mbytes$"))
            ' Added while PRUEBA is connected, so PRUEBA holds only PRUEBITA, and REX stays in
            ' ECGPROVET (checked after reconnecting).
            NuevoPaciente("PRUEBITA", "")
            leePacientes(False)
            Assert.That(Pacientes.Select(Function(p) p.nombre), [Is].EqualTo({"PRUEBITA"}))
            ' Without its data file the database is not connected, and no message says it is.
            File.Delete(Directory.GetFiles(dir, "PRUEBA_*.ddb").Single)
            Using m As New ModalAnswerer()
                fdb.BotonConectarPrincipal.PerformClick()
                Assert.That(m.Seen, Has.No.Member(mainStrings.GetString("conexion_db_ok")))
            End Using
            ' After the failed connection the delete button is disabled.
            Assert.That(fdb.BotonBorrarPrincipal.Enabled, [Is].False)

            Assert.That(elegir("ECGPROVET"), [Is].EquivalentTo({"ECGPROVET", "PRUEBA"}))
            Using New ModalAnswerer()
                fdb.BotonConectarPrincipal.PerformClick()
            End Using
            leePacientes(False)
            Assert.That(Pacientes.Select(Function(p) p.nombre), [Is].EqualTo({"REX"}))

            elegir("PRUEBA")
            ' Answering No keeps the files. Yes then removes every PRUEBA file and empties
            ' DB_principal.
            Using New ModalAnswerer(DialogResult.No)
                fdb.BotonBorrarPrincipal.PerformClick()
            End Using
            Assert.That(File.Exists(dir & "PRUEBA.mdb"))
            Using New ModalAnswerer(DialogResult.Yes)
                fdb.BotonBorrarPrincipal.PerformClick()
            End Using
            Assert.That(Directory.GetFiles(dir, "PRUEBA*"), [Is].Empty)
            Assert.That(DB_principal, [Is].Empty)

            elegir("ECGPROVET")
            Using New ModalAnswerer()
                fdb.BotonConectarPrincipal.PerformClick()
            End Using
            Assert.That(fdb.BotonGuardar.Enabled)
            ' Saving after reconnecting clears unsaved and writes the chosen database to
            ' config.ini.
            fdb.BotonGuardar.PerformClick()
            Assert.That(unsaved, [Is].False)
            Assert.That(File.ReadAllText(CFG_DIR & "config.ini"), Does.Contain("BASE_PRINCIPAL=ECGPROVET"))
            leePacientes(False)
            Assert.That(Pacientes.Select(Function(p) p.nombre), [Is].EqualTo({"REX"}))
        Finally
            ' Runs even when an assert fails, so later tests find neither PRUEBA files nor another
            ' database connected.
            For Each f In Directory.GetFiles(dir, "PRUEBA*") : File.Delete(f) : Next
            If DB_principal <> principal Then DB_principal = principal : InicializaBases(False)
            unsaved = False
        End Try
    End Sub

    <Test>
    Public Sub LaCarpetaLocalSeCambiaYSeAbre()
        ' The three settings and PATH are saved here and put back in the Finally.
        Dim dir As String = DATABASE_DIR, principal As String = DB_principal, data As String = DB_data
        Dim path As String = Environment.GetEnvironmentVariable("PATH")
        Dim nueva As String = IO.Path.Combine(Programa.DataDir, "carpeta2")
        Directory.CreateDirectory(nueva)
        Tecla(fp, Keys.F6)
        Programa.Forms.FormConfigGeneral.BotonConfigDB.PerformClick()
        Dim fdb = Programa.Forms.FormConfigDB
        Try
            ' Returning False after setting SelectedPath lets the answerer close the folder dialog
            ' with OK, as the user accepting it.
            Using m As New ModalAnswerer(DialogResult.OK, Function(f)
                                                              ' The folder dialog: the user picks the new folder.
                                                              If f.GetType.Name = "DialogForm" Then fdb.FolderBrowse.SelectedPath = nueva
                                                              Return False
                                                          End Function)
                fdb.BotonDirectorioLocal.PerformClick()
                ' Exactly one window is seen, the folder dialog, so the change shows no message.
                Assert.That(m.Seen, Has.Count.EqualTo(1), "the folder dialog, no message")
            End Using
            ' The chosen folder is stored with a trailing backslash, and one .mdb and one .ddb are
            ' created in it.
            Assert.That(DATABASE_DIR, [Is].EqualTo(nueva & "\"))
            Assert.That(fdb.LabelDirectorioLocal.Text, [Is].EqualTo(nueva & "\"))
            Assert.That(Directory.GetFiles(nueva).Select(Function(f) IO.Path.GetExtension(f)), [Is].EquivalentTo({".mdb", ".ddb"}))

            ' The folder opens through explorer.exe, a plain stand-in program in stubs/bin.
            Environment.SetEnvironmentVariable("PATH", IO.Path.GetFullPath(IO.Path.Combine(TestContext.CurrentContext.TestDirectory, "../../../../../stubs/bin")) & ":" & path)
            ' PATH was changed just above only for this click, and it is restored in the Finally.
            Assert.DoesNotThrow(Sub() fdb.BotonAbrirCarpetaLocal.PerformClick())
            fdb.BotonGuardar.PerformClick()
            Assert.That(File.ReadAllText(CFG_DIR & "config.ini"), Does.Contain("DB_DIR=" & nueva & "\"))
        Finally
            Environment.SetEnvironmentVariable("PATH", path)
            ' Reinitializing after the restore reconnects the original folder and database for the
            ' tests that follow.
            DATABASE_DIR = dir : DB_principal = principal : DB_data = data
            InicializaBases(False)
            unsaved = False
        End Try
    End Sub

    <Test>
    Public Sub LaBusquedaAceptaComillasYUneLosCamposConY()
        ' O'REX and REX both contain "REX", so only the second box can tell them apart.
        NuevoPaciente("O'REX", "GOMEZ")
        NuevoPaciente("REX", "PEREZ")
        agregaProfesional(New profesional(mainDatabase) With {.nombre = "ANA", .apellido = "O'NEIL"})
        Tecla(fp, Keys.F5)
        Dim cajas = {fb.TextParametro1, fb.TextParametro2, fb.TextParametro3}
        Busca(fb.BotonSearch, cajas, "O'REX")
        ' A quote in the search text finds the quoted name rather than failing.
        Assert.That(Nombres(fb.ListBase), [Is].EqualTo({"O'REX"}))
        Busca(fb.BotonSearch, cajas, "REX", "PEREZ")
        ' "REX" with "PEREZ" leaves out O'REX, whose owner is GOMEZ, so the boxes are joined with
        ' AND. "O'REX" with "PEREZ" therefore finds nothing.
        Assert.That(Nombres(fb.ListBase), [Is].EqualTo({"REX"}))
        Busca(fb.BotonSearch, cajas, "O'REX", "PEREZ")
        Assert.That(Nombres(fb.ListBase), [Is].Empty)
        fb.BotonProfesionales.PerformClick()
        Busca(fprof.BotonSearch, {fprof.TextParametro1, fprof.TextParametro2, fprof.TextParametro3}, "O'NEIL")
        ' Professionals' search handles a quote in the surname too.
        Assert.That(Nombres(fprof.ListBase), [Is].EqualTo({"ANA"}))
    End Sub

    <Test>
    Public Sub LaEdadSeCalculaDeLaFechaDeNacimientoODeLosAñosIngresados()
        Tecla(fp, Keys.F5)
        ' Without a birth date (calendar cancelled) the walk asks for the age in years.
        Using Responde(New Dictionary(Of String, Object) From {{"nombre", "NINA"}, {"sexo", mainStrings.GetString("hembra")},
                {"fechaNacimiento", Nothing}, {mainStrings.GetString("ingreseEdadAños"), "2,5"}})
            fb.BotonNuevo.PerformClick()
        End Using
        fb.BotonGuardar.PerformClick()
        Dim nina As paciente = fb.ListBase.SelectedItem
        ' 2.5 years is 30 months, so the stored birth date is Today.AddMonths(-30) and the age
        ' reads 2 years, 6 months.
        Assert.That(nina.fechaNacimiento, [Is].EqualTo(Today.AddMonths(-30)))
        Assert.That(nina.get_column_value("edad"), [Is].EqualTo("2 " & mainStrings.GetString("años").ToUpper & ", 6 " & mainStrings.GetString("meses").ToUpper))
        ' A month is complete only on its day: one day short of a year is 11 months; a later date gives no age.
        Assert.That(calculaEdad(Today.AddYears(-1).AddDays(1), Nothing), [Is].EqualTo("11 " & mainStrings.GetString("meses")))
        ' A birth date one day past today gives an empty age.
        Assert.That(calculaEdad(Today.AddDays(1), Nothing), [Is].Empty)
    End Sub

    <Test>
    Public Sub EditarYGuardarConservaElIdSusDatosYSuHistoria()
        Tecla(fp, Keys.F5)
        ' Seven years and ten days back, so the birth date is not on a month boundary.
        Dim nacimiento As Date = Today.AddYears(-7).AddDays(-10)
        Using Responde(New Dictionary(Of String, Object) From {{"nombre", "BRUNO"}, {"sexo", mainStrings.GetString("hembra")}, {"fechaNacimiento", nacimiento}})
            fb.BotonNuevo.PerformClick()
        End Using
        fb.BotonGuardar.PerformClick()
        Dim id As Long = DirectCast(fb.ListBase.SelectedItem, paciente).id
        fb.BotonEditar.PerformClick()
        Using Responde(New Dictionary(Of String, Object) From {{"nombre", "BRUNO II"}})
            DobleClick(fb.ListElemento, "nombre")
        End Using
        fb.BotonGuardar.PerformClick()

        InicializaBases(False)
        fb.PreparaForm(False)
        Dim b As paciente = Pacientes.Single
        ' After the reload, the id, the new name, the gender and the birth date are all unchanged.
        Assert.That({b.id, b.nombre, b.genero, b.fechaNacimiento}, [Is].EqualTo({id, "BRUNO II", paciente._GENEROS.HEMBRA, nacimiento}))
        ' The patient's histories hold one entry, the one for the patient being added; the edit
        ' adds none.
        leeHistorias(False, , "idPaciente = '" & id & "'")
        Assert.That(Historias.Select(Function(h) h.texto), [Is].EqualTo({mainStrings.GetString("paciente_agregado_db")}))

        ' Deleting goes by that id: the row is gone from the file.
        eliminaPaciente(b)
        leePacientes(False)
        Assert.That(Pacientes, [Is].Empty)
    End Sub

    <Test>
    Public Sub LasBasesSeListanYBorranPorSusArchivos()
        Dim dir As String = DATABASE_DIR
        Dim archivos = {"PRUEBA.mdb", "PRUEBA_010120120000.ddb", "PRUEBA2.mdb", "PRUEBA2_010120120000.ddb", "PRUEBA.txt"}
        ' Five empty files: two databases with their data files, and one .txt with the same name
        ' start.
        For Each a In archivos : File.WriteAllText(dir & a, "") : Next
        Try
            ' Only .mdb files list as databases, so PRUEBA.txt adds none, and ECGPROVET is always
            ' there.
            Assert.That(getDBs(), [Is].EquivalentTo({"ECGPROVET", "PRUEBA", "PRUEBA2"}))
            Using m As New ModalAnswerer()
                ' Dropping PRUEBA removes its .mdb and its PRUEBA_ data file but leaves PRUEBA2's
                ' files and PRUEBA.txt, so it goes by the exact name, not by its start.
                Assert.That(dropDB("PRUEBA"))
                Assert.That(m.Seen, [Is].EqualTo({mainStrings.GetString("db_borrada")}))
            End Using
            Assert.That(Directory.GetFiles(dir, "PRUEBA*").Select(Function(f) IO.Path.GetFileName(f)),
                        [Is].EquivalentTo({"PRUEBA2.mdb", "PRUEBA2_010120120000.ddb", "PRUEBA.txt"}))
        Finally
            ' File.Delete does not throw on a missing file, so this cleans up whichever files are
            ' left.
            For Each a In archivos : File.Delete(dir & a) : Next
        End Try
    End Sub

End Class
