' Stand-in for the maker's outside library "database" (Access files), written from its callers in
' 002_ECGPro: the base of every stored record (paciente, profesional, historiaClinica, estudio,
' estudio_data, configuracion).

Namespace database

    ''' <summary>
    ''' A record made of named columns. The derived class adds its columns in initColumns (after
    ''' MyBase.initColumns, which adds the "id" key) and reads and writes them by name.
    ''' </summary>
    Public MustInherit Class databaseReady

        Private columnas As New List(Of column)

        ''' <summary>The database the record belongs to.</summary>
        Public Property db As dbManager

        ''' <summary>The record's key: -1 until the database gives it one.</summary>
        Public Property id As Long
            Get
                Return CLng(get_column_value("id"))
            End Get
            Set(value As Long)
                set_column_value("id", value)
            End Set
        End Property

        Protected Overridable Sub initColumns()
            columnas.Clear()
            columns_add("id", "id", enums.datatypes.autonumerico, -1, "R", Nothing)
        End Sub

        ''' <summary>Adds a column; its value starts as the default. edicion: see column.</summary>
        Protected Sub columns_add(nombre As String, titulo As String, tipo As enums.datatypes, valorDefault As Object, edicion As String, opciones As String())
            columnas.Add(New column(nombre, titulo, tipo, valorDefault, edicion, opciones))
        End Sub

        ''' <summary>
        ''' The columns in order, as a new list; without the id when incluirId is False (the editing
        ''' screens). Calculated columns are brought up to date first.
        ''' </summary>
        Public Function columns_get(Optional incluirId As Boolean = True) As List(Of column)
            Dim lista As New List(Of column)
            For Each c In columnas
                If c.calculada Then get_column_value(c.nombre)
                If incluirId OrElse c.tipo <> enums.datatypes.autonumerico Then lista.Add(c)
            Next
            Return lista
        End Function

        ''' <summary>The column of that name (any case), or Nothing.</summary>
        Public Function column_get(nombre As String) As column
            Return columnas.Find(Function(c) String.Equals(c.nombre, nombre, StringComparison.OrdinalIgnoreCase))
        End Function

        ''' <summary>The column's value, or Nothing for an unknown name.</summary>
        Public Overridable Function get_column_value(nombre As String) As Object
            Dim c = column_get(nombre)
            Return If(c Is Nothing, Nothing, c.valor)
        End Function

        ''' <summary>Stores the value in the column's type; an unknown name is ignored.</summary>
        Public Overridable Sub set_column_value(nombre As String, value As Object)
            Dim c = column_get(nombre)
            If c IsNot Nothing Then c.valor = column.convierte(c.tipo, value)
        End Sub

        ''' <summary>Takes the value of every column the row has (matched by name, any case).</summary>
        Public Sub loadColumnsFromDatarow(dr As DataRow)
            For Each c In columnas
                If dr.Table.Columns.Contains(c.nombre) Then set_column_value(c.nombre, dr(c.nombre))
            Next
        End Sub

    End Class

End Namespace
