' Stand-in for the maker's outside library "database" (Access files), written from its callers in
' 002_ECGPro (modDatabase, FormConfigDB). Each database keeps the file name the program gives it
' (e.g. ECGPROVET.mdb, ECGPROVET_<ddMMyyHHmmss>.ddb), but the file is an SQLite database opened
' through Mono.Data.Sqlite.

Imports System.Globalization
Imports Mono.Data.Sqlite

Namespace database

    ''' <summary>
    ''' One database file: its registered tables, one connection, and the row operations. Errors in
    ''' an operation are written to the error output and answered with False / Nothing / -1.
    ''' </summary>
    Public MustInherit Class dbManager

        ''' <summary>A table of the database, with the columns it is created from.</summary>
        Public Class table
            Public name As String
            Public columns As New List(Of column)

            Public Sub New(db As dbManager, name As String)
                Me.name = name
            End Sub
        End Class

        ''' <summary>Dates are stored as sortable text, so they compare in order with date parameters.</summary>
        Private Const FORMATO_FECHA As String = "yyyy-MM-dd HH:mm:ss"

        Public databaseName As String = ""
        ''' <summary>The folder, as the program keeps it (ending in "\").</summary>
        Public databasePath As String = ""
        Public tables As New List(Of table)

        Private conexion As SqliteConnection
        Private archivoAbierto As String = ""

        ''' <summary>Full path of the file, with the program's "\" turned into this system's separator.</summary>
        Private Function archivo() As String
            If Trim(databaseName) = "" Then Return ""
            Dim carpeta As String = If(databasePath, "").Replace("\"c, IO.Path.DirectorySeparatorChar)
            If carpeta <> "" AndAlso Not carpeta.EndsWith(IO.Path.DirectorySeparatorChar) Then carpeta &= IO.Path.DirectorySeparatorChar
            Return carpeta & databaseName
        End Function

        ''' <summary>
        ''' Makes sure the file and every registered table exist. With crear they are created;
        ''' without it a missing one is reported (a message box if mostrarMensajes) and gives False.
        ''' The connection is left open.
        ''' </summary>
        Public Function checkDatabase(crear As Boolean, mostrarMensajes As Boolean) As Boolean
            closeConnection()
            Dim ruta As String = archivo()
            If ruta = "" Then Return False
            Try
                If Not IO.File.Exists(ruta) Then
                    If Not crear Then Return falta(ruta, mostrarMensajes)
                    IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(ruta))
                    SqliteConnection.CreateFile(ruta)
                End If
                If Not openConnection() Then Return False
                For Each t In tables
                    Dim existe As Object
                    Using cmd As New SqliteCommand("SELECT name FROM sqlite_master WHERE type='table' AND name=@t", conexion)
                        cmd.Parameters.AddWithValue("@t", t.name)
                        existe = cmd.ExecuteScalar()
                    End Using
                    If existe Is Nothing Then
                        If Not crear Then Return falta(ruta & " : " & t.name, mostrarMensajes)
                        Dim defs As New List(Of String)
                        For Each c In t.columns
                            defs.Add("[" & c.nombre & "] " & tipoSql(c.tipo))
                        Next
                        Using cmd As New SqliteCommand("CREATE TABLE [" & t.name & "] (" & String.Join(", ", defs) & ")", conexion)
                            cmd.ExecuteNonQuery()
                        End Using
                    End If
                Next
                Return True
            Catch ex As Exception
                Return fallo("checkDatabase", ex, False)
            End Try
        End Function

        Private Function falta(que As String, mostrar As Boolean) As Boolean
            If mostrar Then MsgBox("No se encuentra la base de datos: " & que, MsgBoxStyle.Exclamation, "DATABASE")
            Return False
        End Function

        Private Shared Function tipoSql(tipo As enums.datatypes) As String
            Select Case tipo
                Case enums.datatypes.autonumerico : Return "INTEGER PRIMARY KEY AUTOINCREMENT"
                Case enums.datatypes._byte, enums.datatypes._long : Return "INTEGER"
                Case enums.datatypes.fecha, enums.datatypes.fecha_hora : Return "DATETIME"
                Case enums.datatypes.blob : Return "BLOB"
                Case Else : Return "TEXT"
            End Select
        End Function

        ''' <summary>Opens the file if it exists (never creates it). True when the connection is open.</summary>
        Public Function openConnection() As Boolean
            Dim ruta As String = archivo()
            If conexion IsNot Nothing AndAlso archivoAbierto = ruta AndAlso conexion.State = ConnectionState.Open Then Return True
            closeConnection()
            If ruta = "" OrElse Not IO.File.Exists(ruta) Then Return False
            Try
                conexion = New SqliteConnection("Data Source=" & ruta & ";FailIfMissing=True")
                conexion.Open()
                archivoAbierto = ruta
                Return True
            Catch ex As Exception
                conexion = Nothing
                Return fallo("openConnection", ex, False)
            End Try
        End Function

        Public Function closeConnection() As Boolean
            If conexion Is Nothing Then Return True
            Try
                conexion.Close()
                conexion.Dispose()
                Return True
            Catch ex As Exception
                Return fallo("closeConnection", ex, False)
            Finally
                conexion = Nothing
                archivoAbierto = ""
            End Try
        End Function

        ''' <summary>
        ''' Inserts the item's values for the table's columns. A new item (id -1) gets its id from the
        ''' database; one that has an id keeps it (editaItem edits by deleting the row and adding it again).
        ''' </summary>
        Public Function addRow(tabla As table, item As databaseReady) As Boolean
            If item Is Nothing OrElse Not openConnection() Then Return False
            Try
                Dim nombres As New List(Of String), marcas As New List(Of String)
                Using cmd As New SqliteCommand("", conexion)
                    For Each c In tabla.columns
                        If c.tipo = enums.datatypes.autonumerico AndAlso item.id < 0 Then Continue For
                        nombres.Add("[" & c.nombre & "]")
                        marcas.Add("@p" & marcas.Count)
                        cmd.Parameters.AddWithValue(marcas(marcas.Count - 1), valorSql(item.get_column_value(c.nombre)))
                    Next
                    cmd.CommandText = "INSERT INTO [" & tabla.name & "] (" & String.Join(", ", nombres) & ") VALUES (" & String.Join(", ", marcas) & ")"
                    Return cmd.ExecuteNonQuery() = 1
                End Using
            Catch ex As Exception
                Return fallo("addRow", ex, False)
            End Try
        End Function

        ''' <summary>
        ''' SELECT _select FROM the table [WHERE _where] [ORDER BY _orderby], with the parametros
        ''' bound by name. Returns Nothing on failure.
        ''' </summary>
        Public Function readRows(tabla As table, _select As String, _where As String, _orderby As String, parametros As parametro()) As DataSet
            If Not openConnection() Then Return Nothing
            Try
                Using cmd As New SqliteCommand("SELECT " & If(Trim(_select) = "", "*", _select) & " FROM [" & tabla.name & "]" & clausula(" WHERE ", _where) & clausula(" ORDER BY ", _orderby), conexion)
                    If parametros IsNot Nothing Then
                        For Each p In parametros
                            cmd.Parameters.AddWithValue(p.nombre, valorSql(p.valor))
                        Next
                    End If
                    Dim ds As New DataSet
                    Using da As New SqliteDataAdapter(cmd)
                        da.Fill(ds)
                    End Using
                    Return ds
                End Using
            Catch ex As Exception
                Return fallo(Of DataSet)("readRows", ex, Nothing)
            End Try
        End Function

        ''' <summary>
        ''' Deletes the rows matching _where (all rows if it is empty). _select is Access's
        ''' "DELETE * FROM" column list, which SQLite does not take, so it is not used.
        ''' </summary>
        Public Function deleteRows(tabla As table, _select As String, _where As String) As Boolean
            If Not openConnection() Then Return False
            Try
                Using cmd As New SqliteCommand("DELETE FROM [" & tabla.name & "]" & clausula(" WHERE ", _where), conexion)
                    cmd.ExecuteNonQuery()
                End Using
                Return True
            Catch ex As Exception
                Return fallo("deleteRows", ex, False)
            End Try
        End Function

        ''' <summary>The id given to the last row inserted through this connection, or -1.</summary>
        Public Function getLastID() As Long
            If conexion Is Nothing Then Return -1
            Try
                Using cmd As New SqliteCommand("SELECT last_insert_rowid()", conexion)
                    Return CLng(cmd.ExecuteScalar())
                End Using
            Catch ex As Exception
                Return fallo("getLastID", ex, -1L)
            End Try
        End Function

        ''' <summary>Size of the file in megabytes (0 when there is none).</summary>
        Public Function getDatabaseSizeMb() As Double
            Dim ruta As String = archivo()
            If ruta = "" OrElse Not IO.File.Exists(ruta) Then Return 0
            Return New IO.FileInfo(ruta).Length / 1048576.0
        End Function

        Private Shared Function clausula(palabra As String, texto As String) As String
            Return If(Trim(texto) = "", "", palabra & texto)
        End Function

        ''' <summary>A value as stored: dates as sortable text, Nothing as NULL.</summary>
        Private Shared Function valorSql(valor As Object) As Object
            If valor Is Nothing Then Return DBNull.Value
            If TypeOf valor Is Date Then Return CDate(valor).ToString(FORMATO_FECHA, CultureInfo.InvariantCulture)
            If TypeOf valor Is [Enum] Then Return Convert.ToInt64(valor)
            Return valor
        End Function

        Private Function fallo(Of T)(operacion As String, ex As Exception, respuesta As T) As T
            Console.Error.WriteLine("database " & operacion & " (" & archivo() & "): " & ex.Message)
            Return respuesta
        End Function

    End Class

    ''' <summary>The flavour the program creates: an "Access" database, here an SQLite file.</summary>
    Public Class accessDb
        Inherits dbManager
    End Class

End Namespace
