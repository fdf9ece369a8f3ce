' Keeps the program's records in a main .mdb database and a companion .ddb data database, and
' mirrors them in bindable in-memory lists. InicializaBases must run first: it names the main
' file, rebuilds the table layouts from the item classes, checks both databases, and reads the
' dbinfo settings that name the data file. Adds, edits and deletes go through agregaItem,
' editaItem and eliminaItem, and each opens and closes the connection around its own statement.
' Reads go through leeItems. The lee* loaders clear and refill the shared BindingLists and some
' rebind form list boxes to them, while the single-item lookups search those lists before
' querying.
Imports database

Public Module modDatabase

    ''' <summary>
    ''' Byte-backed outcome codes for an edit: cancelled, accepted or skipped.
    ''' </summary>
    Public Enum respuestasEdicion As Byte
        CANCELO = 0
        ACEPTO = 1
        SKIP = 2
    End Enum

    Public testDatabase As New accessDb
    Public mainDatabase As New accessDb
    ''' <summary>
    ''' mainDatabase holds settings (dbinfo), patients, professionals, clinical histories and
    ''' studies. These table objects are created once at module load and reused, and the creaTabla
    ''' routines rebuild their column lists.
    ''' </summary>
    Private tablaMainDbInfo As dbManager.table = New dbManager.table(mainDatabase, "dbinfo")
    Private tablaPacientes As dbManager.table = New dbManager.table(mainDatabase, "pacientes")
    Private tablaProfesionales As dbManager.table = New dbManager.table(mainDatabase, "profesionales")
    Private tablaHistoriasClinicas As dbManager.table = New dbManager.table(mainDatabase, "historias")
    Private tablaEstudios As dbManager.table = New dbManager.table(mainDatabase, "estudios")

    ''' <summary>
    ''' dataDatabase is the .ddb file with its own dbinfo table plus estudiosData, so study data
    ''' sits apart from the main records.
    ''' </summary>
    Public dataDatabase As New accessDb
    Private tablaDataDbInfo As dbManager.table = New dbManager.table(dataDatabase, "dbinfo")
    Private tablaEstudiosData As dbManager.table = New dbManager.table(dataDatabase, "estudiosData")

    ''' <summary>
    ''' Module-wide caches that forms bind to. The lee* routines clear and refill them in place
    ''' rather than replacing the list object, so bound controls keep pointing at the same list.
    ''' </summary>
    Public Estudios As New ComponentModel.BindingList(Of estudio)
    Public EstudiosData As New ComponentModel.BindingList(Of estudio_data)
    Public Pacientes As New ComponentModel.BindingList(Of paciente)
    Public Configuraciones As New ComponentModel.BindingList(Of configuracion)
    Public Historias As New ComponentModel.BindingList(Of historiaClinica)
    Public Profesionales As New ComponentModel.BindingList(Of profesional)

    Public Function InicializaBases(Optional crear As Boolean = True, Optional mostrarmsg As Boolean = False) As Boolean

        Dim resultado As Boolean = False
        'MAIN DATABASE    
        If Trim(DB_principal) = "" Then
            If crear Then
                DB_principal = "ECGPROVET"
            Else
                Cursor.Current = Cursors.Default
                MsgBox(mainStrings.GetString("no_main_db"), vbInformation, mainStrings.GetString("informacion").ToUpper)
                Return False
            End If
        End If
        With mainDatabase
            ' The table list is rebuilt before checkDatabase so the check, which is passed crear,
            ' sees the current layout.
            creaTablas_mainDB()
            .databaseName = DB_principal + ".mdb"
            .databasePath = DATABASE_DIR
            resultado = .checkDatabase(crear, True)
        End With
        ' This provisional name is replaced by inicializaConfiguracion, which takes DATA_DB_NAME
        ' from dbinfo or makes and stores a new one. The name is the main name, an underscore and
        ' a 12-digit ddMMyyHHmmss stamp, the shape dropDB looks for.
        If Trim(DB_data) = "" Then
            DB_data = DB_principal + "_" + Format(Now, "ddMMyyHHmmss")
        End If
        ' Runs after the main database check because it reads dbinfo, and before the data database
        ' setup because it decides DB_data.
        inicializaConfiguracion()


        'DATA DATABASE
        With dataDatabase
            creaTablas_dataDB()
            .databaseName = DB_data + ".ddb"
            .databasePath = DATABASE_DIR
            ' The result is True only when both checks succeed; the data check still runs when the
            ' main one failed.
            resultado = .checkDatabase(crear, True) And resultado
        End With

        FormBasePacientes.readDatabase = True
        FormBaseProf.readDatabase = True
        FormPrincipal.readDatabase = True

        Cursor.Current = Cursors.Default

        ' Both connections end closed, matching the open-per-operation pattern of the helpers
        ' below.
        mainDatabase.closeConnection()
        dataDatabase.closeConnection()

        writeConfig()

        Return resultado

    End Function

    ''' <summary>
    ''' Rebuilds the main table list from scratch; clearing first stops a repeated initialisation
    ''' from registering a table twice.
    ''' </summary>
    Public Sub creaTablas_mainDB()
        mainDatabase.tables.Clear()
        creaTablaMainDbInfo()
        creaTablaPacientes()
        creaTablaProfesionales()
        creaTablaHistoriasClinicas()
        creaTablaEstudios()
    End Sub

    ''' <summary>
    ''' Each creaTabla routine builds a throwaway item bound to the database only to ask it for its
    ''' column definitions. It then clears the reused table's columns, adds the new ones and
    ''' registers the table with the database.
    ''' </summary>
    Private Sub creaTablaMainDbInfo()
        Dim tipoItem As New configuracion(mainDatabase)
        With tablaMainDbInfo
            .columns.Clear()
            .columns.AddRange(tipoItem.columns_get())
        End With
        mainDatabase.tables.Add(tablaMainDbInfo)
    End Sub

    ''' <summary>
    ''' Same pattern as creaTablaMainDbInfo, using the paciente columns.
    ''' </summary>
    Public Sub creaTablaPacientes()
        Dim tipoItem As New paciente(mainDatabase)
        With tablaPacientes
            .columns.Clear()
            .columns.AddRange(tipoItem.columns_get)
        End With
        mainDatabase.tables.Add(tablaPacientes)
    End Sub

    Public Sub creaTablaProfesionales()
        Dim tipoItem As New profesional(mainDatabase)
        With tablaProfesionales
            .columns.Clear()
            .columns.AddRange(tipoItem.columns_get)
        End With
        mainDatabase.tables.Add(tablaProfesionales)
    End Sub

    Public Sub creaTablaHistoriasClinicas()
        Dim tipoItem As New historiaClinica(mainDatabase)
        With tablaHistoriasClinicas
            .columns.Clear()
            .columns.AddRange(tipoItem.columns_get)
        End With
        mainDatabase.tables.Add(tablaHistoriasClinicas)
    End Sub

    Public Sub creaTablaEstudios()
        Dim tipoItem As New estudio(mainDatabase)
        With tablaEstudios
            .columns.Clear()
            .columns.AddRange(tipoItem.columns_get)
        End With
        mainDatabase.tables.Add(tablaEstudios)
    End Sub

    ''' <summary>
    ''' Same rebuild for the data database: its own dbinfo table plus estudiosData.
    ''' </summary>
    Public Sub creaTablas_dataDB()
        dataDatabase.tables.Clear()
        creaTablaDataDbInfo()
        creaTablaEstudiosData()
    End Sub

    Private Sub creaTablaDataDbInfo()
        Dim tipoItem As New configuracion(dataDatabase)
        With tablaDataDbInfo
            .columns.Clear()
            .columns.AddRange(tipoItem.columns_get())
        End With
        dataDatabase.tables.Add(tablaDataDbInfo)
    End Sub

    Public Sub creaTablaEstudiosData()
        Dim tipoItem As New estudio_data(dataDatabase)
        With tablaEstudiosData
            .columns.Clear()
            .columns.AddRange(tipoItem.columns_get)
        End With
        dataDatabase.tables.Add(tablaEstudiosData)
    End Sub

    ''' <summary>
    ''' Returns -1 for Nothing; otherwise returns the id stored back into item_agregar, which a
    ''' failed insert leaves as it was. The connection is opened and closed around this one insert.
    ''' </summary>
    Private Function agregaItem(ByRef DB As dbManager, table As dbManager.table, ByRef item_agregar As databaseReady) As Long

        'MAIN CLASS
        If item_agregar Is Nothing Then Return -1

        'OPEN DATABASE
        DB.openConnection()

        'ADD ITEM    
        Dim resultado As Boolean = DB.addRow(table, item_agregar)

        'UPDATE ID
        If resultado Then item_agregar.id = DB.getLastID

        'CLOSE DATABASE
        DB.closeConnection()

        Return item_agregar.id

    End Function

    ''' <summary>
    ''' Opens the connection, reads through readRows, copies the rows of the first result table into
    ''' an array and closes the connection, so callers need not open it themselves. A Nothing
    ''' DataSet, one with no tables, or a first table with no columns gives an empty array rather
    ''' than Nothing, so callers can loop without checking.
    ''' </summary>
    Public Function leeItems(ByRef DB As dbManager, ByRef tabla As dbManager.table, _select As String, _where As String, _orderby As String, Optional parametros As parametro() = Nothing) As DataRow()
        Dim resultado As New List(Of DataRow)

        With DB
            .openConnection()
            Using ds As DataSet = .readRows(tabla, _select, _where, _orderby, parametros)
                If ds IsNot Nothing Then
                    Select Case True
                        Case ds.Tables.Count > 0
                            If ds.Tables(0).Columns.Count > 0 Then
                                For Each dr In ds.Tables(0).Rows

                                    resultado.Add(dr)
                                Next
                            End If
                    End Select
                End If
            End Using
            .closeConnection()
        End With


        Return resultado.ToArray

    End Function

    ''' <summary>
    ''' Editing deletes every row whose id column equals the item's id and then inserts the item
    ''' again. The new row keeps the item's id.
    ''' </summary>
    Private Sub editaItem(ByRef DB As dbManager, table As dbManager.table, table_index_ID As String, ByRef item_editar As databaseReady)

        ' A Nothing item is ignored, so no row is deleted.
        If item_editar Is Nothing Then Return

        eliminaItem(DB, table, table_index_ID, item_editar.id)
        Dim resultadoagrega As Long = agregaItem(DB, table, item_editar)

    End Sub

    ''' <summary>
    ''' The filter is plain text: the column name, an equals sign and the id. Column id with id 42
    ''' gives id=42, which deletes every matching row. Callers pass a Long id, which Visual Basic
    ''' turns into its decimal text. No outcome is reported to the caller.
    ''' </summary>
    Public Sub eliminaItem(ByRef DB As dbManager, table As dbManager.table, idColumnName As String, borrar_ID As String)

        Dim resultado As Boolean = DB.openConnection()

        resultado = DB.deleteRows(table, "*", idColumnName + "=" + borrar_ID)

        resultado = DB.closeConnection()

    End Sub

    Public Sub agregaInfoMaindatabase(ByRef nuevo As configuracion)
        ' Through the ByRef chain, the insert writes the new id back into nuevo.
        Dim resultado As Long = agregaItem(mainDatabase, tablaMainDbInfo, nuevo)
    End Sub

    Public Sub guardaConfiguracion(configname As String, configvalue As String)

        ' The first cached setting with this nombre is updated. The search never queries the
        ' database, so leeConfiguraciones must already have filled the cache.
        For Each conf In Configuraciones
            If conf.nombre = configname Then
                conf.valor = configvalue
                ' The setting is rewritten through delete and re-insert, keeping conf.id.
                ' The cached entry is updated in place, so Configuraciones stays in step.
                editaItem(mainDatabase, tablaMainDbInfo, "id", conf)
                Return
            End If
        Next

        ' An unknown name becomes a new setting that is added to the cache first and then
        ' inserted, which fills in its id on the same object.
        Dim newItem As New configuracion(mainDatabase)
        newItem.nombre = configname
        newItem.valor = configvalue
        Configuraciones.Add(newItem)
        agregaInfoMaindatabase(newItem)

    End Sub

    ''' <summary>
    ''' Removes only the row; the entry stays in Configuraciones until the next leeConfiguraciones.
    ''' </summary>
    Public Sub eliminaConfiguracion(ByRef borrar As configuracion)
        eliminaItem(mainDatabase, tablaMainDbInfo, "id", borrar.id)
    End Sub

    ''' <summary>
    ''' Returns the valor of the first cached match. With no match, defaultValue is converted to
    ''' String, so the default Nothing comes back as Nothing; inicializaConfiguracion relies on that
    ''' to tell a missing setting from an empty one.
    ''' </summary>
    Public Function leeConfiguracion(configname As String, Optional defaultValue As Object = Nothing) As String

        For Each conf In Configuraciones
            Select Case True
                Case conf.nombre = configname
                    Return conf.valor
            End Select
        Next
        Return defaultValue

    End Function

    Public Sub leeConfiguraciones(Optional _select As String = "*", Optional _where As String = "", Optional _orderby As String = "")

        mainDatabase.openConnection()

        Dim comando As String

        If Not _select.Trim.Equals("") Then
            comando = "SELECT " + _select
        Else
            comando = "SELECT *"
        End If

        If Not _where.Trim.Equals("") Then
            comando = comando + " WHERE " + _where
        End If

        If Not _orderby.Trim.Equals("") Then
            comando = comando + " ORDER BY " + _orderby
        End If

        ' The cache is emptied before the read, so a query that returns no rows leaves it empty.
        Configuraciones.Clear()

        ' The query uses the caller's select, where and order text, and leeItems opens and closes
        ' the connection itself.
        For Each dr In leeItems(mainDatabase, tablaMainDbInfo, _select, _where, _orderby)
            Dim newItem As New configuracion(mainDatabase)

            newItem.loadColumnsFromDatarow(dr)

            Configuraciones.Add(newItem)
        Next

    End Sub

    Public Sub inicializaConfiguracion()

        ' Settings must be loaded before DATA_DB_NAME can be looked up.
        leeConfiguraciones()

        DB_data = leeConfiguracion("DATA_DB_NAME")
        ' A missing setting and an empty one are handled alike: a fresh time-stamped name is made
        ' and stored.
        If DB_data Is Nothing Then
            DB_data = DB_principal + "_" + Format(Now, "ddMMyyHHmmss")

            guardaConfiguracion("DATA_DB_NAME", DB_data)
        ElseIf DB_data = "" Then
            DB_data = DB_principal + "_" + Format(Now, "ddMMyyHHmmss")

            guardaConfiguracion("DATA_DB_NAME", DB_data)
        End If

        ' Reloading replaces the cache with the rows as stored, including any setting inserted
        ' just above.
        leeConfiguraciones()
    End Sub

    Public Function agregaPaciente(ByRef nuevo As paciente) As Long
        Return agregaItem(mainDatabase, tablaPacientes, nuevo)
    End Function

    Public Sub editaPaciente(ByRef nuevo As paciente)
        editaItem(mainDatabase, tablaPacientes, "id", nuevo)
    End Sub

    Public Sub eliminaPaciente(ByRef borrar As paciente)
        eliminaItem(mainDatabase, tablaPacientes, "id", borrar.id)
    End Sub

    Public Sub leePacientes(showMsg As Boolean, Optional _select As String = "*", Optional _where As String = "", Optional _orderby As String = "")

        Dim openResult As Boolean = mainDatabase.openConnection()

        Cursor.Current = Cursors.WaitCursor

        With FormBasePacientes
            ' LockWindowUpdate suspends drawing of the form while its list boxes are detached and
            ' refilled; LockWindowUpdate(0) at the end releases it.
            LockWindowUpdate(.Handle.ToInt32)
            .ListBase.BeginUpdate()
            .ListElemento.BeginUpdate()

            ' Detaching the data sources before Pacientes.Clear keeps the bound list boxes from
            ' reacting to each removal and addition.
            .ListBase.DataSource = Nothing
            .ListElemento.DataSource = Nothing

            .ListElemento.EndUpdate()
            .ListBase.EndUpdate()

            ' Limpiar la lista de Pacientes y asignarle las filas de datos
            Pacientes.Clear()

            Dim dd As DataRow() = leeItems(mainDatabase, tablaPacientes, _select, _where, _orderby)
            For Each dr In dd
                Dim nuevoItem As New paciente(mainDatabase)
                nuevoItem.loadColumnsFromDatarow(dr)
                Pacientes.Add(nuevoItem)
            Next

            .ListBase.BeginUpdate()
            ' Items show their ToString text and report id as the selected value.
            .ListBase.ValueMember = "id"
            .ListBase.DisplayMember = "ToString"
            .ListBase.DataSource = Pacientes
            .ListElemento.EndUpdate()
            .ListBase.EndUpdate()
            .ListBase.Select()

            ' ListElemento was detached above. If nothing rebound it while ListBase was being
            ' rebound, actualizaListElementos refills it.
            If .ListElemento.DataSource Is Nothing Then
                .actualizaListElementos()
            End If

            Dim formResult As Boolean = LockWindowUpdate(0)
        End With

        Cursor.Current = Cursors.Default

    End Sub

    Public Function leePaciente(pacID As Long) As paciente

        ' A negative id gives a blank paciente rather than Nothing.
        If pacID < 0 Then
            Return New paciente(mainDatabase)
        End If

        ' The cache is searched first, so a patient already loaded comes back as that same shared
        ' object.
        For Each paciente In Pacientes
            With paciente
                Select Case True
                    Case .id = pacID
                        Return paciente
                End Select
            End With
        Next

        ' DESCARGA DE LA BASE DE DATOS
        Dim regSelect As String = "*"
        ' For id 15 the filter is (id = 15), and only the first returned row is used.
        Dim regWhere As String = "(id = " & pacID & ")"
        Dim regOrderBy As String = ""
        ' Any failure while reading is swallowed and falls through to a blank paciente.
        Try
            For Each dr In leeItems(mainDatabase, tablaPacientes, regSelect, regWhere, regOrderBy)
                Dim newpac As New paciente(mainDatabase)
                newpac.loadColumnsFromDatarow(dr)
                Return newpac
            Next
        Catch ex As Exception
        End Try

        Return New paciente(mainDatabase)

    End Function

    Public Sub agregaHistoria(ByRef nuevo As historiaClinica)
        Dim resultado As Long = agregaItem(mainDatabase, tablaHistoriasClinicas, nuevo)
    End Sub

    Public Sub editaHistoria(ByRef nuevo As historiaClinica)
        editaItem(mainDatabase, tablaHistoriasClinicas, "id", nuevo)
    End Sub

    Public Sub eliminaHistoria(ByRef borrar As historiaClinica)
        eliminaItem(mainDatabase, tablaHistoriasClinicas, "id", borrar.id)
    End Sub

    Public Sub leeHistorias(showMsg As Boolean, Optional _select As String = "*", Optional _where As String = "", Optional _orderby As String = "")

        Cursor.Current = Cursors.WaitCursor

        ' showMsg only adds a half-second pause before loading.
        If showMsg Then
            Threading.Thread.Sleep(500)
        End If

        Historias.Clear()

        Dim comando As String

        If Not _select.Trim.Equals("") Then
            comando = "SELECT " + _select
        Else
            comando = "SELECT *"
        End If

        If Not _where.Trim.Equals("") Then
            comando = comando + " WHERE " + _where
        End If

        If Not _orderby.Trim.Equals("") Then
            comando = comando + " ORDER BY " + _orderby
        Else
            comando = comando + " ORDER BY FECHA DESC"
        End If

        Historias.Clear()
        ' Rows are fetched with the caller's select, where and order text exactly as given.
        For Each dr In leeItems(mainDatabase, tablaHistoriasClinicas, _select, _where, _orderby)
            Dim nuevoItem As New historiaClinica(mainDatabase)

            nuevoItem.loadColumnsFromDatarow(dr)

            Historias.Add(nuevoItem)
        Next

        Cursor.Current = Cursors.Default

    End Sub

    Public Function leeHistoria(histID As Long) As historiaClinica

        If histID < 0 Then
            Return New historiaClinica(mainDatabase)
        End If

        For Each historia In Historias
            With historia
                Select Case True
                    Case .id = histID
                        Return historia
                End Select
            End With
        Next

        ' DESCARGA DE LA BASE DE DATOS
        Dim _select As String = ""
        ' As in leePaciente: the cache first, then the first row for (id = n), and a blank
        ' historiaClinica for a negative id, no match or any read error.
        Dim _where As String = "(id = " & histID & ")"
        Dim _orderby As String = ""

        Dim comando As String
        If Not _select.Trim.Equals("") Then
            comando = "SELECT " + _select
        Else
            comando = "SELECT *"
        End If
        If Not _where.Trim.Equals("") Then
            comando = comando + " WHERE " + _where
        End If
        If Not _orderby.Trim.Equals("") Then
            comando = comando + " ORDER BY " + _orderby
        End If

        Try
            For Each dr In leeItems(mainDatabase, tablaHistoriasClinicas, _select, _where, _orderby)
                Dim newHist As New historiaClinica(mainDatabase)
                newHist.loadColumnsFromDatarow(dr)

                Return newHist
            Next
        Catch ex As Exception
        End Try

        Return New historiaClinica(mainDatabase)

    End Function

    Public Sub cargaHistoriaPaciente(pacID As Long, ByRef l As ownControls.listboxPlus)

        ' Drawing of the list box's form is suspended while the list is emptied and rebound.
        Dim formResult As Boolean = LockWindowUpdate(l.FindForm.Handle.ToInt32)
        With l
            .BeginUpdate()
            .DataSource = Nothing
            .Items.Clear()
            .EndUpdate()

            ' For patient 15 the filter is idPaciente = '15', with the id quoted as text, and the
            ' newest FECHA comes first. showMsg True adds leeHistorias' half-second pause. A
            ' negative id just empties Historias.
            If pacID > -1 Then
                leeHistorias(True, , "idPaciente = '" & pacID & "'", "FECHA DESC")
            Else
                Historias.Clear()
            End If

            .BeginUpdate()
            .ValueMember = "id"
            .DisplayMember = "ToString"
            ' The list box is bound to the module-wide Historias, so any later leeHistorias call
            ' changes what it shows.
            .DataSource = Historias
            .EndUpdate()
            .Select()

        End With
        formResult = LockWindowUpdate(0)

    End Sub

    Public Sub agregaProfesional(ByRef nuevo As profesional)
        Dim resultado As Long = agregaItem(mainDatabase, tablaProfesionales, nuevo)
    End Sub

    Public Sub editaProfesional(ByRef nuevo As profesional)
        editaItem(mainDatabase, tablaProfesionales, "id", nuevo)
    End Sub

    Public Sub eliminaProfesional(ByRef borrar As profesional)
        eliminaItem(mainDatabase, tablaProfesionales, "id", borrar.id)
    End Sub

    Public Sub leeProfesionales(showMsg As Boolean, Optional _select As String = "*", Optional _where As String = "", Optional _orderby As String = "")

        Cursor.Current = Cursors.WaitCursor

        ' Same detach, refill and rebind sequence as leePacientes, applied to FormBaseProf and
        ' Profesionales.
        With FormBaseProf
            Dim formResult As Boolean = LockWindowUpdate(FormBaseProf.Handle.ToInt32)
            .ListBase.BeginUpdate()
            .ListElemento.BeginUpdate()

            .ListBase.DataSource = Nothing
            .ListElemento.DataSource = Nothing

            .ListElemento.EndUpdate()
            .ListBase.EndUpdate()

            Dim comando As String

            If Not _select.Trim.Equals("") Then
                comando = "SELECT " + _select
            Else
                comando = "SELECT *"
            End If

            If Not _where.Trim.Equals("") Then
                comando = comando + " WHERE " + _where
            End If

            If Not _orderby.Trim.Equals("") Then
                comando = comando + " ORDER BY " + _orderby
            End If

            Profesionales.Clear()
            For Each dr In leeItems(mainDatabase, tablaProfesionales, _select, _where, _orderby)
                Dim nuevoItem As New profesional(mainDatabase)

                nuevoItem.loadColumnsFromDatarow(dr)

                Profesionales.Add(nuevoItem)
            Next

            .ListBase.BeginUpdate()
            .ListBase.ValueMember = "id"
            .ListBase.DisplayMember = "ToString"
            .ListBase.DataSource = Profesionales
            .ListElemento.EndUpdate()
            .ListBase.EndUpdate()
            .ListBase.Select()

            If .ListElemento.DataSource Is Nothing Then
                .actualizaListElementos()
            End If

            formResult = LockWindowUpdate(0)
        End With
        Cursor.Current = Cursors.Default

    End Sub

    Function leeProfesional(profID As Long) As profesional

        ' The cache first, then a query on (id = n). A negative id, no match or a read error gives
        ' a blank profesional.
        If profID < 0 Then
            Return New profesional(mainDatabase)
        End If

        For Each profes In Profesionales
            With profes
                Select Case True
                    Case .id = profID
                        Return profes
                End Select
            End With
        Next

        ' DESCARGA DE LA BASE DE DATOS
        Dim _select As String = "*"
        Dim _where As String = "(id = " & profID & ")"
        Dim _orderby As String = ""

        Try
            For Each dr In leeItems(mainDatabase, tablaProfesionales, _select, _where, _orderby)
                Dim newProf As New profesional(mainDatabase)
                newProf.loadColumnsFromDatarow(dr)
                Return newProf
            Next
        Catch ex As Exception
        End Try

        Return New profesional(mainDatabase)

    End Function

    ''' <summary>
    ''' Study data is written to dataDatabase, while agregaEstudio writes study records to
    ''' mainDatabase.
    ''' </summary>
    Public Function agregaEstudioData(ByRef nuevo As estudio_data) As Long
        Return agregaItem(dataDatabase, tablaEstudiosData, nuevo)
    End Function

    Public Sub editaEstudioData(ByRef nuevo As estudio_data)
        editaItem(dataDatabase, tablaEstudiosData, "id", nuevo)
    End Sub

    Public Function agregaEstudio(ByRef nuevo As estudio) As Long
        Return agregaItem(mainDatabase, tablaEstudios, nuevo)
    End Function

    Public Sub editaEstudio(ByRef nuevo As estudio)
        editaItem(mainDatabase, tablaEstudios, "id", nuevo)
    End Sub

    Public Sub eliminaEstudio(ByRef borrar As estudio)
        eliminaItem(mainDatabase, tablaEstudios, "id", borrar.id)
    End Sub

    Public Sub eliminaEstudioData(ByRef borrar As estudio_data)
        ' This overload skips Nothing; the Long overload below deletes by a bare id.
        If borrar IsNot Nothing Then
            eliminaItem(dataDatabase, tablaEstudiosData, "id", borrar.id)
        End If
    End Sub

    Public Sub eliminaEstudioData(ByRef borrar As Long)
        eliminaItem(dataDatabase, tablaEstudiosData, "id", borrar)
    End Sub

    ''' <summary>
    ''' Defaults to the newest HORA first. It is the only loader here that passes parametros through
    ''' leeItems to readRows.
    ''' </summary>
    Public Sub leeEstudios(showMsg As Boolean, Optional _select As String = "*", Optional _where As String = "", Optional _orderby As String = "HORA DESC", Optional ByVal parametros As parametro() = Nothing)

        Cursor.Current = Cursors.WaitCursor

        With FormPrincipal
            LockWindowUpdate(FormPrincipal.Handle.ToInt32)
            .ListBase.BeginUpdate()
            ' Unlike leePacientes there is no second list box, so only ListBase is detached,
            ' refilled from Estudios and rebound.
            .ListBase.DataSource = Nothing
            .ListBase.EndUpdate()

            ' Limpiar la lista de Estudios y asignarle las filas de datos
            Estudios.Clear()
            For Each dr In leeItems(mainDatabase, tablaEstudios, _select, _where, _orderby, parametros)
                Dim nuevoItem As New estudio(mainDatabase)
                nuevoItem.loadColumnsFromDatarow(dr)
                Estudios.Add(nuevoItem)
            Next

            .ListBase.BeginUpdate()
            .ListBase.ValueMember = "id"
            .ListBase.DisplayMember = "ToString"
            .ListBase.DataSource = Estudios
            .ListBase.EndUpdate()
            .ListBase.Select()
            LockWindowUpdate(0)
        End With
        Cursor.Current = Cursors.Default

    End Sub

    Public Sub leeEstudiosData(showMsg As Boolean, Optional _select As String = "*", Optional _where As String = "", Optional _orderby As String = "")

        Dim comando As String

        If Not _select.Trim.Equals("") Then
            comando = "SELECT " + _select
        Else
            comando = "SELECT *"
        End If

        If Not _where.Trim.Equals("") Then
            comando = comando + " WHERE " + _where
        End If

        If Not _orderby.Trim.Equals("") Then
            comando = comando + " ORDER BY " + _orderby
        End If

        ' No form is bound here; the cache is cleared first, so a query with no rows leaves it
        ' empty.
        EstudiosData.Clear()

        For Each dd In leeItems(dataDatabase, tablaEstudiosData, _select, _where, _orderby)
            Dim nuevo As New estudio_data(dataDatabase)
            nuevo.loadColumnsFromDatarow(dd)
            EstudiosData.Add(nuevo)
        Next

    End Sub

    Public Function leeEstudioData(estudioID As Long) As estudio_data

        If estudioID < 0 Then
            Return New estudio_data(dataDatabase)
        End If

        ' Same cache-then-query lookup as leePaciente, but with no Try, so a read error reaches
        ' the caller.
        For Each estudioData In EstudiosData
            With estudioData
                Select Case True
                    Case .id = estudioID
                        Return estudioData
                End Select
            End With
        Next

        ' DESCARGA DE LA BASE DE DATOS
        Dim regSelect As String = "*"
        Dim regWhere As String = "(id = " & estudioID & ")"
        Dim regOrderBy As String = ""
        For Each dd In leeItems(dataDatabase, tablaEstudiosData, regSelect, regWhere, regOrderBy)
            Dim nuevoItem As New estudio_data(dataDatabase)
            nuevoItem.loadColumnsFromDatarow(dd)
            Return nuevoItem
        Next

        Return New estudio_data(dataDatabase)

    End Function

    Public Function getDBs() As List(Of String)
        Dim resultado As New List(Of String)

        Dim directorio As String = DATABASE_DIR
        Dim archivos() As String

        ' Lists main database names: each .mdb file directly inside DATABASE_DIR with its
        ' extension cut off, so ECGPROVET.mdb becomes ECGPROVET, the form DB_principal takes.
        archivos = IO.Directory.GetFiles(directorio, "*.mdb", IO.SearchOption.TopDirectoryOnly)

        For Each archivo In archivos
            Dim f As New IO.FileInfo(archivo)
            resultado.Add(f.Name.Remove(f.Name.Length - f.Extension.Length))
        Next

        Return resultado
    End Function

    Public Function dropDB(db As String) As Boolean

        Dim result As Boolean = False

        ' MAIN DATABASE
        Dim mainDB As String = DATABASE_DIR + db + ".mdb"
        Try
            Dim archivos() As String
            archivos = IO.Directory.GetFiles(DATABASE_DIR, db + ".mdb", IO.SearchOption.TopDirectoryOnly)
            For c As Integer = 0 To archivos.Length - 1
                IO.File.Delete(archivos(c))
            Next
        Catch ex As Exception
        End Try

        ' DATA DATABASE
        Try
            Dim archivos() As String
            ' The question-mark wildcards after the underscore cover the ddMMyyHHmmss stamp that
            ' InicializaBases appends to the main name.
            archivos = IO.Directory.GetFiles(DATABASE_DIR, db + "_????????????.ddb", IO.SearchOption.TopDirectoryOnly)
            For c As Integer = 0 To archivos.Length - 1
                IO.File.Delete(archivos(c))
            Next
        Catch ex As Exception
        End Try

        ' Success depends only on the main file being gone; leftover data files change neither the
        ' result nor the message.
        If Not IO.File.Exists(mainDB) Then
            Dim msg As MsgBoxResult = MsgBox(mainStrings.GetString("db_borrada"), MsgBoxStyle.Information, mainStrings.GetString("informacion").ToUpper)
            result = True
        Else
            Dim msg As MsgBoxResult = MsgBox(mainStrings.GetString("error_elim_db"), MsgBoxStyle.Exclamation, mainStrings.GetString("_error").ToUpper)
        End If

        Return result

    End Function

End Module
