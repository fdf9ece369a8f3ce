''' <summary>
''' Models a study record as named columns on database.databaseReady, each exposed through a typed
''' property that reads and writes through get_column_value and set_column_value. The constructor
''' binds the dbManager and registers the columns, so the properties work once construction returns.
''' The linked paciente, profesional and estudio_data objects are plain fields beside the columns.
''' ToString loads paciente on demand from idPaciente, while the PDF-name and age helpers read
''' paciente directly and need it assigned beforehand.
''' </summary>
<System.Serializable>
<System.Xml.Serialization.XmlRoot("estudio", [Namespace]:="", IsNullable:=False)>
Public Class estudio
    Inherits database.databaseReady

    ''' <summary>
    ''' Stored as a byte in the estadoEstudio column. ToString treats both REALIZADO values alike
    ''' and every other value as not done.
    ''' </summary>
    Public Enum ESTADOS_ESTUDIO As Byte
        NO_REALIZADO = 0
        REALIZADO_SIN_RESULTADOS = 1
        REALIZADO_CON_RESULTADOS = 2
    End Enum

    ''' <summary>
    ''' Cache behind nombrePdfSugerido. An empty or blank value here means the name is computed
    ''' again on the next read.
    ''' </summary>
    Private _nPdfSugerido As String = ""

    ''' <summary>
    ''' These three fields are kept outside the registered columns. Of them, ToString fills in only
    ''' paciente by itself.
    ''' </summary>
    Public data As estudio_data
    Public paciente As paciente
    Public profesional As profesional

    ''' <summary>
    ''' Binds the instance to the given dbManager and then registers its columns. Every typed
    ''' property below depends on the columns added here.
    ''' </summary>
    Public Sub New(ByVal database As database.dbManager)
        MyBase.New()
        Me.db = database
        Me.initColumns()
    End Sub
    ''' <summary>
    ''' Base columns are registered first, then these in this order. Each call gives the column name
    ''' used by the properties, a localized label from mainStrings and a data type. The fourth
    ''' argument is -1 for the id columns, "" for the text columns and NO_REALIZADO for
    ''' estadoEstudio.
    ''' </summary>
    Protected Overrides Sub initColumns()
        MyBase.initColumns()

        MyBase.columns_add("idPaciente", modMain.mainStrings.GetString("idPaciente"), database.enums.datatypes._long, -1, "", Nothing)
        MyBase.columns_add("idProfesional", modMain.mainStrings.GetString("idProfesional"), database.enums.datatypes._long, -1, "", Nothing)
        MyBase.columns_add("idData", modMain.mainStrings.GetString("idData"), database.enums.datatypes._long, -1, "", Nothing)
        MyBase.columns_add("nombreDataDB", modMain.mainStrings.GetString("nombreDataDB"), database.enums.datatypes.texto, "", "", Nothing)
        MyBase.columns_add("hora", modMain.mainStrings.GetString("hora"), database.enums.datatypes.fecha_hora, Nothing, "", Nothing)
        MyBase.columns_add("estadoEstudio", modMain.mainStrings.GetString("estadoEstudio"), database.enums.datatypes._byte, ESTADOS_ESTUDIO.NO_REALIZADO, "", Nothing)
        MyBase.columns_add("motivos", modMain.mainStrings.GetString("motivos"), database.enums.datatypes.texto_largo, "", "", Nothing)
        MyBase.columns_add("antecedentes", modMain.mainStrings.GetString("antecedentes"), database.enums.datatypes.texto_largo, "", "", Nothing)
        MyBase.columns_add("medicacion", modMain.mainStrings.GetString("medicacion"), database.enums.datatypes.texto_largo, "", "", Nothing)
        MyBase.columns_add("datosPaciente", modMain.mainStrings.GetString("datosPaciente"), database.enums.datatypes.texto_largo, "", "", Nothing)
        MyBase.columns_add("resultados", modMain.mainStrings.GetString("resultados"), database.enums.datatypes.texto_largo, "", "", Nothing)
    End Sub

    Public Property idPaciente As Long
        Get
            Return CLng(Me.get_column_value("idPaciente"))
        End Get
        Set(value As Long)
            Me.set_column_value("idPaciente", value)
        End Set
    End Property
    Public Property idProfesional As Long
        Get
            Return CLng(Me.get_column_value("idProfesional"))
        End Get
        Set(value As Long)
            Me.set_column_value("idProfesional", value)
        End Set
    End Property
    Public Property idData As Long
        Get
            Return CLng(Me.get_column_value("idData"))
        End Get
        Set(value As Long)
            Me.set_column_value("idData", value)
        End Set
    End Property
    Public Property nombreDataDB As String
        Get
            Return CStr(Me.get_column_value("nombreDataDB"))
        End Get
        Set(value As String)
            Me.set_column_value("nombreDataDB", value)
        End Set
    End Property
    Public Property hora As Date
        Get
            Return CDate(Me.get_column_value("hora"))
        End Get
        Set(value As Date)
            Me.set_column_value("hora", value)
        End Set
    End Property
    ''' <summary>
    ''' The column holds a byte, so the getter narrows with CByte before casting to the enum. A
    ''' stored value outside 0–2 still casts without error and falls into ToString's "not done"
    ''' branch.
    ''' </summary>
    Public Property estadoEstudio As ESTADOS_ESTUDIO
        Get
            Return CType(CByte(Me.get_column_value("estadoEstudio")), ESTADOS_ESTUDIO)
        End Get
        Set(value As ESTADOS_ESTUDIO)
            Me.set_column_value("estadoEstudio", value)
        End Set
    End Property
    Public Property motivos As String
        Get
            Return CStr(Me.get_column_value("motivos"))
        End Get
        Set(value As String)
            Me.set_column_value("motivos", value)
        End Set
    End Property
    Public Property antecedentes As String
        Get
            Return CStr(Me.get_column_value("antecedentes"))
        End Get
        Set(value As String)
            Me.set_column_value("antecedentes", value)
        End Set
    End Property
    Public Property medicacion As String
        Get
            Return CStr(Me.get_column_value("medicacion"))
        End Get
        Set(value As String)
            Me.set_column_value("medicacion", value)
        End Set
    End Property
    Public Property datosPaciente As String
        Get
            Return CStr(Me.get_column_value("datosPaciente"))
        End Get
        Set(value As String)
            Me.set_column_value("datosPaciente", value)
        End Set
    End Property
    Public Property resultados As String
        Get
            Return CStr(Me.get_column_value("resultados"))
        End Get
        Set(value As String)
            Me.set_column_value("resultados", value)
        End Set
    End Property
    ''' <summary>
    ''' Computes the suggested name once and caches it. Later changes to hora or paciente do not
    ''' refresh it until the property is set to an empty or blank string.
    ''' </summary>
    Public Property nombrePdfSugerido As String
        Get
            If Me._nPdfSugerido.Trim = "" Then
                Me._nPdfSugerido = _nombrePdfSugerido()
            End If
            Return Me._nPdfSugerido
        End Get
        Set(value As String)
            Me._nPdfSugerido = value
        End Set
    End Property
    ''' <summary>
    ''' Joins the owner surname, the patient name and the study date with underscores, skipping
    ''' empty text parts; the date is always added. With surname "A" and an empty name, the result
    ''' is "A_" followed by hora as dd-MM-yyyy. Reads Me.paciente directly, so paciente must be
    ''' assigned first.
    ''' </summary>
    Private Function _nombrePdfSugerido() As String
        Dim toRet, aux As String
        toRet = ""

        'guarda el primer item en el nombre
        aux = Me.paciente.propietarioApellido
        If aux <> "" Then
            toRet = aux
        End If

        aux = Me.paciente.nombre
        If aux <> "" Then
            If toRet = "" Then
                toRet = aux
            Else
                toRet += "_" & aux
            End If
        End If

        aux = Format(Me.hora, "dd-MM-yyyy")
        If toRet = "" Then
            toRet = aux
        Else
            toRet += "_" & aux
        End If

        Return toRet
    End Function

    ''' <summary>
    ''' Builds "&lt;state or time&gt; - &lt;patient full name&gt;". Both done states show hora as
    ''' dd/MM/yyyy HH:mm, and any other state shows the upper-cased "no_realizado" text. When the
    ''' paciente field is empty, this call loads it and keeps it, so later calls reuse it.
    ''' </summary>
    Public Overrides Function ToString() As String
        Dim toRet As String = ""

        Dim aux As Object = Me.hora
        Select Case Me.estadoEstudio
            Case ESTADOS_ESTUDIO.REALIZADO_CON_RESULTADOS, ESTADOS_ESTUDIO.REALIZADO_SIN_RESULTADOS
                If aux Is DBNull.Value Then
                    toRet = ""
                Else
                    toRet = Format(aux, "dd/MM/yyyy HH:mm")
                End If

            Case Else
                toRet = mainStrings.GetString("no_realizado").ToUpper
        End Select

        ' The lookup uses idPaciente. If leePaciente returns Nothing, the name part is left off.
        If Me.paciente Is Nothing Then
            Me.paciente = modDatabase.leePaciente(Me.idPaciente)
        End If
        If Not Me.paciente Is Nothing Then
            toRet &= " - " & Me.paciente.FullName
        End If

        Return toRet
    End Function

    ''' <summary>
    ''' devuelve edad del paciente, habiendolas calculado, empezando en mayusculas
    ''' </summary>
    Public Function edadPaciente() As String
        Return calculaEdadPaciente()
    End Function
    ''' <summary>
    ''' Passes the study's hora as the comparison date, whereas paciente.edad passes Nothing. The
    ''' result is "" when either date holds Date's default value. Needs paciente assigned.
    ''' </summary>
    Private Function calculaEdadPaciente() As String
        Dim toRet As String
        Dim fNac As Date = Me.paciente.fechaNacimiento
        Dim fToCompare As Date = Me.hora

        ' Comparing a Date with Nothing tests for Date's default value. And evaluates both sides,
        ' which only reads two local values here.
        If fNac <> Nothing And fToCompare <> Nothing Then
            toRet = modMain.calculaEdad(fNac, fToCompare).ToUpper
        Else
            toRet = ""
        End If

        Return toRet
    End Function
End Class
