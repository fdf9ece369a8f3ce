' Stand-in for the maker's outside library "database" (Access files), written from its callers in
' 002_ECGPro: the column types, the column of a record with its editing flags, and the query parameter.

Namespace database

    Namespace enums
        ''' <summary>
        ''' Kinds of column. Each maps to an SQLite column type (see dbManager.tipoSql). The date
        ''' names the editing screens compare with are the same values: FormBasePacientes asks for
        ''' H_DATE and DATE_CUS, FormBaseProf for withHour and datatime.
        ''' </summary>
        Public Enum datatypes
            autonumerico
            texto
            texto_largo
            _byte
            _long
            fecha
            fecha_hora
            blob
            DATE_CUS = fecha
            datatime = fecha
            H_DATE = fecha_hora
            withHour = fecha_hora
        End Enum
    End Namespace

    ''' <summary>
    ''' One column of a record: its schema (name, type) and, in a record, its current value. The
    ''' edit flags are letters: U upper case, L lower case, M multi-line, R read-only, C calculated
    ''' (also read-only).
    ''' </summary>
    Public Class column

        ''' <summary>What an editing screen reads of a column, as a copy it may change.</summary>
        Public Structure str_edit
            Public nombre As String
            Public titulo As String
            Public tipo As enums.datatypes
            Public valor As Object
            Public valueList As List(Of String)
            Public multilinea As Boolean
            Public upper As Boolean
            Public lower As Boolean
        End Structure

        Public nombre As String
        Public titulo As String
        Public tipo As enums.datatypes
        Public edicion As String
        Public opciones As New List(Of String)
        Public valor As Object

        Public Sub New(nombre As String, titulo As String, tipo As enums.datatypes, valorDefault As Object, edicion As String, opciones As String())
            Me.nombre = nombre
            Me.titulo = titulo
            Me.tipo = tipo
            Me.edicion = If(edicion, "").ToUpper
            If opciones IsNot Nothing Then Me.opciones.AddRange(opciones)
            Me.valor = convierte(tipo, valorDefault)
        End Sub

        Public ReadOnly Property soloLectura As Boolean
            Get
                Return edicion.Contains("R") OrElse edicion.Contains("C")
            End Get
        End Property
        Public ReadOnly Property calculada As Boolean
            Get
                Return edicion.Contains("C")
            End Get
        End Property

        Public ReadOnly Property Editar As str_edit
            Get
                Dim e As New str_edit
                e.nombre = nombre : e.titulo = titulo : e.tipo = tipo : e.valor = valor
                e.valueList = New List(Of String)(opciones)
                e.multilinea = edicion.Contains("M")
                e.upper = edicion.Contains("U")
                e.lower = edicion.Contains("L")
                Return e
            End Get
        End Property

        ''' <summary>The value as the lists show it: the option's text, a date as dd/MM/yyyy.</summary>
        Public ReadOnly Property valorTexto As String
            Get
                If valor Is Nothing Then Return ""
                If opciones.Count > 0 Then
                    Dim i As Integer = CInt(valor)
                    If i >= 0 AndAlso i < opciones.Count Then Return opciones(i)
                End If
                Select Case tipo
                    Case enums.datatypes.fecha
                        Return If(CDate(valor) = Date.MinValue, "", Format(CDate(valor), "dd/MM/yyyy"))
                    Case enums.datatypes.fecha_hora
                        Return If(CDate(valor) = Date.MinValue, "", Format(CDate(valor), "dd/MM/yyyy HH:mm"))
                    Case enums.datatypes.blob
                        Return CType(valor, Byte()).Length & " bytes"
                End Select
                Return CStr(valor)
            End Get
        End Property

        ''' <summary>
        ''' For the owner-drawn lists: the name as the hidden key line, the title, then the value (which
        ''' may take several lines).
        ''' </summary>
        Public Overrides Function ToString() As String
            Return nombre & vbNewLine & titulo & vbNewLine & valorTexto
        End Function

        ''' <summary>
        ''' Brings a value to the column's type (an option index or enum to Byte, a date, text...).
        ''' Nothing and DBNull give Nothing, except text, which gives "".
        ''' </summary>
        Public Shared Function convierte(tipo As enums.datatypes, value As Object) As Object
            If value Is Nothing OrElse TypeOf value Is DBNull Then
                Return If(tipo = enums.datatypes.texto OrElse tipo = enums.datatypes.texto_largo, "", Nothing)
            End If
            Select Case tipo
                Case enums.datatypes.texto, enums.datatypes.texto_largo : Return CStr(value)
                Case enums.datatypes._byte : Return CByte(value)
                Case enums.datatypes._long, enums.datatypes.autonumerico : Return CLng(value)
                Case enums.datatypes.fecha, enums.datatypes.fecha_hora : Return CDate(value)
                Case Else : Return value
            End Select
        End Function
    End Class

    ''' <summary>A named value for a query, bound as a real command parameter (e.g. "@fechaDesde").</summary>
    Public Class parametro
        Public nombre As String
        Public valor As Object

        Public Sub New(nombre As String, valor As Object)
            Me.nombre = nombre
            Me.valor = valor
        End Sub
    End Class

End Namespace
