''' <summary>
''' Represents a patient as database columns (name, sex, birth date, species, breed, owner and
''' contact fields) behind typed properties. Reads go through an overridden get_column_value that
''' refreshes the computed edad column from fechaNacimiento before returning it. ToString, FullName,
''' FullDescription and Propietario compose those columns into display text, using localized words
''' from mainStrings. clone copies an instance through a property copier into a new patient bound to
''' the same dbManager.
''' </summary>
<System.Serializable>
<System.Xml.Serialization.XmlRoot("paciente", [Namespace]:="", IsNullable:=False)>
Public Class paciente
    Inherits database.databaseReady

    ''' <summary>
    ''' Marked NonSerialized and XmlIgnore, so the copier is left out of both binary and XML
    ''' serialization of the patient.
    ''' </summary>
    <System.NonSerialized, System.Xml.Serialization.XmlIgnore>
    Private propCopier As New ownControls.propertiesCopier(Of ECGPro.paciente)

    ''' <summary>
    ''' Stored as a byte in the sexo column. The member names, lowercased, double as resource keys
    ''' for generoString.
    ''' </summary>
    Public Enum _GENEROS As Byte
        NO_INGRESADO = 0
        MACHO = 1
        HEMBRA = 2
    End Enum

    Public Sub New(ByVal database As database.dbManager)
        MyBase.New()
        Me.db = database
        Me.initColumns()
    End Sub
    Protected Overrides Sub initColumns()
        MyBase.initColumns()

        ' Unlike the other text columns, nombre starts with the localized "no_ingresado" text
        ' rather than "".
        MyBase.columns_add("nombre", modMain.mainStrings.GetString("nombre"), database.enums.datatypes.texto, modMain.mainStrings.GetString("no_ingresado"), "U", Nothing)
        ' The option labels are built in enum order, so the label at position n matches stored
        ' value n; keep that order if a value is added. generoString(g) reads only mainStrings, so
        ' it can run here before any column exists.
        MyBase.columns_add("sexo", modMain.mainStrings.GetString("sexo"), database.enums.datatypes._byte, _GENEROS.NO_INGRESADO, "U", {Me.generoString(_GENEROS.NO_INGRESADO), Me.generoString(_GENEROS.MACHO), Me.generoString(_GENEROS.HEMBRA)})
        MyBase.columns_add("fechaNacimiento", modMain.mainStrings.GetString("fechaNacimiento"), database.enums.datatypes.fecha, Nothing, "", Nothing)
        ' edad gets no starting value here. Its value is written by get_column_value when the
        ' column reports calculada.
        MyBase.columns_add("edad", modMain.mainStrings.GetString("edad"), database.enums.datatypes.texto, Nothing, "C", Nothing)

        MyBase.columns_add("especie", modMain.mainStrings.GetString("especie"), database.enums.datatypes.texto, "", "U", Nothing)
        MyBase.columns_add("raza", modMain.mainStrings.GetString("raza"), database.enums.datatypes.texto, "", "U", Nothing)

        MyBase.columns_add("propietarioNombre", modMain.mainStrings.GetString("propietarioNombre"), database.enums.datatypes.texto, "", "U", Nothing)
        MyBase.columns_add("propietarioApellido", modMain.mainStrings.GetString("propietarioApellido"), database.enums.datatypes.texto, "", "U", Nothing)

        MyBase.columns_add("historiaClinica", modMain.mainStrings.GetString("historiaClinica"), database.enums.datatypes.texto, "", "U", Nothing)
        MyBase.columns_add("direccion", modMain.mainStrings.GetString("direccion"), database.enums.datatypes.texto_largo, "", "MU", Nothing)
        MyBase.columns_add("telefono", modMain.mainStrings.GetString("telefono"), database.enums.datatypes.texto, "", "U", Nothing)
        MyBase.columns_add("celular", modMain.mainStrings.GetString("celular"), database.enums.datatypes.texto, "", "U", Nothing)
        MyBase.columns_add("email", modMain.mainStrings.GetString("email"), database.enums.datatypes.texto, "", "L", Nothing)
        MyBase.columns_add("fechaAlta", modMain.mainStrings.GetString("fechaAlta"), database.enums.datatypes.fecha_hora, Nothing, "R", Nothing)
    End Sub

    Public Property fechaAlta As Date
        Get
            Return CDate(Me.get_column_value("fechaAlta"))
        End Get
        Set(value As Date)
            Me.set_column_value("fechaAlta", value)
        End Set
    End Property
    Public Property fechaNacimiento As Date
        Get
            Return CDate(Me.get_column_value("fechaNacimiento"))
        End Get
        Set(value As Date)
            Me.set_column_value("fechaNacimiento", value)
        End Set
    End Property
    Public Property nombre As String
        Get
            Return CStr(Me.get_column_value("nombre"))
        End Get
        Set(value As String)
            Me.set_column_value("nombre", value)
        End Set
    End Property
    ''' <summary>
    ''' Backed by the column named "sexo", not "genero".
    ''' </summary>
    Public Property genero As _GENEROS
        Get
            Return CType(CByte(Me.get_column_value("sexo")), _GENEROS)
        End Get
        Set(value As _GENEROS)
            Me.set_column_value("sexo", value)
        End Set
    End Property
    ''' <summary>
    ''' Turns the current genero into text by looking up its lowercased enum name; for example,
    ''' MACHO reads the "macho" resource.
    ''' </summary>
    Public ReadOnly Property generoString As String
        Get
            Return mainStrings.GetString(Me.genero.ToString.ToLower)
        End Get
    End Property
    Public ReadOnly Property generoString(g As _GENEROS) As String
        Get
            Return mainStrings.GetString(g.ToString.ToLower)
        End Get
    End Property
    Public Property historiaClinica As String
        Get
            Return CStr(Me.get_column_value("historiaClinica"))
        End Get
        Set(value As String)
            Me.set_column_value("historiaClinica", value)
        End Set
    End Property
    Public Property direccion As String
        Get
            Return CStr(Me.get_column_value("direccion"))
        End Get
        Set(value As String)
            Me.set_column_value("direccion", value)
        End Set
    End Property
    Public Property telefono As String
        Get
            Return CStr(Me.get_column_value("telefono"))
        End Get
        Set(value As String)
            Me.set_column_value("telefono", value)
        End Set
    End Property
    Public Property celular As String
        Get
            Return CStr(Me.get_column_value("celular"))
        End Get
        Set(value As String)
            Me.set_column_value("celular", value)
        End Set
    End Property
    Public Property email As String
        Get
            Return CStr(Me.get_column_value("email"))
        End Get
        Set(value As String)
            Me.set_column_value("email", value)
        End Set
    End Property
    Public Property especie As String
        Get
            Return CStr(Me.get_column_value("especie"))
        End Get
        Set(value As String)
            Me.set_column_value("especie", value)
        End Set
    End Property
    Public Property raza As String
        Get
            Return CStr(Me.get_column_value("raza"))
        End Get
        Set(value As String)
            Me.set_column_value("raza", value)
        End Set
    End Property
    Public Property propietarioNombre As String
        Get
            Return CStr(Me.get_column_value("propietarioNombre"))
        End Get
        Set(value As String)
            Me.set_column_value("propietarioNombre", value)
        End Set
    End Property
    Public Property propietarioApellido As String
        Get
            Return CStr(Me.get_column_value("propietarioApellido"))
        End Get
        Set(value As String)
            Me.set_column_value("propietarioApellido", value)
        End Set
    End Property
    ''' <summary>
    ''' Intercepts reads so the calculated column is filled in first. For a column flagged calculada
    ''' whose name matches EDAD, ignoring case, the age is recomputed from fechaNacimiento and
    ''' stored through the base setter, and then the base getter returns it. Other names and unknown
    ''' columns go straight to the base.
    ''' </summary>
    Public Overrides Function get_column_value(nombre As String) As Object
        Dim c As database.column = MyBase.column_get(nombre)
        If Not c Is Nothing Then
            If c.calculada Then
                Select Case nombre.ToUpper
                    Case "EDAD"
                        MyBase.set_column_value(nombre, calculaEdadPaciente())
                End Select
            End If
        End If

        Return MyBase.get_column_value(nombre)
    End Function
    ''' <summary>
    ''' Adds no behavior; calls go straight to the base setter.
    ''' </summary>
    Public Overrides Sub set_column_value(nombre As String, value As Object)
        MyBase.set_column_value(nombre, value)
    End Sub
    ''' <summary>
    ''' devuelve edad del paciente, habiendolas calculado, empezando en mayusculas
    ''' </summary>
    Public Function edad() As String
        Return calculaEdadPaciente()
    End Function
    ''' <summary>
    ''' Returns "" when fechaNacimiento holds Date's default value. Otherwise it passes Nothing as
    ''' the comparison date to modMain.calculaEdad and upper-cases the result.
    ''' </summary>
    Private Function calculaEdadPaciente() As String
        Dim toRet As String
        Dim fNac As Date = Me.fechaNacimiento

        If fNac <> Nothing Then
            toRet = modMain.calculaEdad(fNac, Nothing).ToUpper
        Else
            toRet = ""
        End If

        Return toRet
    End Function
    ''' <summary>
    ''' Returns three lines. The first is the id. The second is the name, followed by ", " plus the
    ''' lowercased "familia" text and the surname when a surname exists. The third is especie and
    ''' raza. With especie "canino" and an empty raza, the last line is "canino, ", because the
    ''' separator is added before raza is checked.
    ''' </summary>
    Public Overrides Function ToString() As String
        Dim nombre, datos As String
        nombre = "" : datos = ""

        nombre = Me.nombre.Trim
        Dim apellido As String = Me.propietarioApellido.Trim
        If apellido.Trim.Length > 0 Then
            nombre = nombre & ", " & mainStrings.GetString("familia").ToLower & " " & apellido
        End If

        datos = Me.especie.Trim
        If datos.Trim.Length > 0 Then
            datos = datos & ", "
        End If
        datos = datos & Me.raza.Trim

        Return CStr(Me.id) & vbNewLine & nombre & vbNewLine & datos
    End Function
    ''' <summary>
    ''' Name first, then the lowercased "familia" text with the surname, joined with ", " through
    ''' addStringIfNotEmpty. The familia part is offered only when the surname is non-blank, so the
    ''' word never appears on its own.
    ''' </summary>
    Public Function FullName() As String
        Dim toRet As String = ""
        ownControls._functions.addStringIfNotEmpty(toRet, Me.nombre.Trim, ", ")
        If Me.propietarioApellido.Trim.Length > 0 Then
            ownControls._functions.addStringIfNotEmpty(toRet, mainStrings.GetString("familia").ToLower & " " & Me.propietarioApellido.Trim, ", ")
        End If

        Return toRet
    End Function
    ''' <summary>
    ''' Species, breed and the localized gender text, joined with ", " through addStringIfNotEmpty.
    ''' A patient left at NO_INGRESADO still passes that value's resource text.
    ''' </summary>
    Public Function FullDescription() As String
        Dim toRet As String = ""
        ownControls._functions.addStringIfNotEmpty(toRet, Me.especie.Trim, ", ")
        ownControls._functions.addStringIfNotEmpty(toRet, Me.raza.Trim, ", ")
        ownControls._functions.addStringIfNotEmpty(toRet, Me.generoString.Trim, ", ")

        Return toRet
    End Function
    ''' <summary>
    ''' Owner surname and then first name, upper-cased and joined with ", ". When both are blank,
    ''' the caller's retornoIfNull is returned instead.
    ''' </summary>
    Public Function Propietario(ByVal retornoIfNull As String) As String
        Dim toRet As String = ""
        ownControls._functions.addStringIfNotEmpty(toRet, Me.propietarioApellido.ToUpper.Trim, ", ")
        ownControls._functions.addStringIfNotEmpty(toRet, Me.propietarioNombre.ToUpper.Trim, ", ")

        If toRet.Trim.Length = 0 Then
            toRet = retornoIfNull
        End If

        Return toRet
    End Function

    ''' <summary>
    ''' The copy is bound to the same dbManager, and propCopier copies values from this instance
    ''' into it. The copy keeps its own copier from its own field initializer.
    ''' </summary>
    Public Function clone() As paciente
        Dim toRet As New ECGPro.paciente(Me.db)

        Me.propCopier.copy(Me, toRet)

        Return toRet
    End Function
End Class
