''' <summary>
''' An attending professional. Unlike paciente, the surname rather than the first name defaults to
''' the localized "no_ingresado" text.
''' </summary>
<System.Serializable>
<System.Xml.Serialization.XmlRoot("profesional", [Namespace]:="", IsNullable:=False)>
Public Class profesional
    Inherits database.databaseReady

    ''' <summary>
    ''' Excluded from binary and XML serialization; only the column data travels with the object.
    ''' </summary>
    <System.NonSerialized, System.Xml.Serialization.XmlIgnore>
    Private propCopier As New ownControls.propertiesCopier(Of ECGPro.profesional)

    ''' <summary>
    ''' The dbManager given here is kept in db, so clone can build its copy on the same dbManager;
    ''' the columns are then registered once for this instance through initColumns.
    ''' </summary>
    Public Sub New(ByVal database As database.dbManager)
        MyBase.New()
        Me.db = database
        Me.initColumns()
    End Sub
    ''' <summary>
    ''' The base columns are added first, so the eight professional columns follow them in order.
    ''' Each entry gives the column name, a label from mainStrings under the same key, a datatype, a
    ''' default value, a flag string and Nothing.
    ''' </summary>
    Protected Overrides Sub initColumns()
        MyBase.initColumns()

        MyBase.columns_add("nombre", modMain.mainStrings.GetString("nombre"), database.enums.datatypes.texto, "", "U", Nothing)
        ' apellido is the only column here whose default is a localized text rather than an empty
        ' string.
        MyBase.columns_add("apellido", modMain.mainStrings.GetString("apellido"), database.enums.datatypes.texto, modMain.mainStrings.GetString("no_ingresado"), "U", Nothing)

        MyBase.columns_add("tipoDocumento", modMain.mainStrings.GetString("tipoDocumento"), database.enums.datatypes.texto, "", "U", Nothing)
        MyBase.columns_add("documento", modMain.mainStrings.GetString("documento"), database.enums.datatypes.texto, "", "U", Nothing)

        ' direccion is the only column stored as texto_largo, and it carries the flag string "MU"
        ' where most of the others carry "U".
        MyBase.columns_add("direccion", modMain.mainStrings.GetString("direccion"), database.enums.datatypes.texto_largo, "", "MU", Nothing)
        MyBase.columns_add("telefono", modMain.mainStrings.GetString("telefono"), database.enums.datatypes.texto, "", "U", Nothing)
        MyBase.columns_add("celular", modMain.mainStrings.GetString("celular"), database.enums.datatypes.texto, "", "U", Nothing)
        ' email is the only column registered with the flag "L".
        MyBase.columns_add("email", modMain.mainStrings.GetString("email"), database.enums.datatypes.texto, "", "L", Nothing)
    End Sub

    ''' <summary>
    ''' This property and the seven after it store nothing themselves: each reads and writes the
    ''' column of the same name through get_column_value and set_column_value, converting the value
    ''' with CStr on read.
    ''' </summary>
    Public Property nombre As String
        Get
            Return CStr(Me.get_column_value("nombre"))
        End Get
        Set(value As String)
            Me.set_column_value("nombre", value)
        End Set
    End Property
    Public Property apellido As String
        Get
            Return CStr(Me.get_column_value("apellido"))
        End Get
        Set(value As String)
            Me.set_column_value("apellido", value)
        End Set
    End Property
    Public Property tipoDocumento As String
        Get
            Return CStr(Me.get_column_value("tipoDocumento"))
        End Get
        Set(value As String)
            Me.set_column_value("tipoDocumento", value)
        End Set
    End Property
    Public Property documento As String
        Get
            Return CStr(Me.get_column_value("documento"))
        End Get
        Set(value As String)
            Me.set_column_value("documento", value)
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

    ''' <summary>
    ''' Surname first, then first name, each trimmed and joined with ", " through the helper.
    ''' </summary>
    Public Overrides Function ToString() As String
        ' The result starts empty and the helper appends each part in turn, so the call order sets
        ' the surname before the first name.
        Dim toRet As String = ""
        ' The value is trimmed before it reaches the helper, so a surname made only of spaces
        ' arrives as an empty string.
        ownControls._functions.addStringIfNotEmpty(toRet, Me.apellido.Trim, ", ")
        ownControls._functions.addStringIfNotEmpty(toRet, Me.nombre.Trim, ", ")

        Return toRet
    End Function

    ''' <summary>
    ''' The copy is a new profesional on the same dbManager, filled by propCopier.
    ''' </summary>
    Public Function clone() As profesional
        ' The copy shares this object's db rather than getting its own, and its constructor gives
        ' it the same column set before any values are copied.
        Dim toRet As New ECGPro.profesional(Me.db)
        ' The property values come from this instance's propCopier, which copies from Me onto the
        ' new object.
        Me.propCopier.copy(Me, toRet)

        Return toRet
    End Function
End Class
