<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBaseProf
    Inherits ownControls.formPlus

    'Form invalida a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If components IsNot Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormBaseProf))
        Me.TableFondo = New ownControls.tableLayoutPanelPlus()
        Me.TableBotonera = New ownControls.tableLayoutPanelPlus()
        Me.BotonVolver = New ownControls.buttonPlus()
        Me.BotonPaciente = New ownControls.buttonPlus()
        Me.BotonProfesionales = New ownControls.buttonPlus()
        Me.BotonSeleccionar = New ownControls.buttonPlus()
        Me.BotonSalir = New ownControls.buttonPlus()
        Me.TableU1 = New ownControls.tableLayoutPanelPlus()
        Me.TablePacientesL = New ownControls.tableLayoutPanelPlus()
        Me.TablePacientesL2 = New ownControls.tableLayoutPanelPlus()
        Me.BotonSearch = New ownControls.buttonPlus()
        Me.TextParametro1 = New System.Windows.Forms.TextBox()
        Me.TextParametro2 = New System.Windows.Forms.TextBox()
        Me.TextParametro3 = New System.Windows.Forms.TextBox()
        Me.LabelParametro1 = New ownControls.labelPlus()
        Me.LabelParametro2 = New ownControls.labelPlus()
        Me.LabelParametro3 = New ownControls.labelPlus()
        Me.LabelFilter = New ownControls.labelPlus()
        Me.TablePacientesL1 = New ownControls.tableLayoutPanelPlus()
        Me.LabelTitBase = New ownControls.labelPlus()
        Me.TableListBase = New ownControls.tableLayoutPanelPlus()
        Me.ListBase = New ownControls.listboxPlus()
        Me.TablePacientesR = New ownControls.tableLayoutPanelPlus()
        Me.TablePacientesR1 = New ownControls.tableLayoutPanelPlus()
        Me.BotonCancelar = New ownControls.buttonPlus()
        Me.BotonGuardar = New ownControls.buttonPlus()
        Me.BotonNuevo = New ownControls.buttonPlus()
        Me.BotonEditar = New ownControls.buttonPlus()
        Me.BotonEliminar = New ownControls.buttonPlus()
        Me.LabelOpciones = New ownControls.labelPlus()
        Me.TablePacientesR2 = New ownControls.tableLayoutPanelPlus()
        Me.LabelInfo = New ownControls.labelPlus()
        Me.TableListElemento = New ownControls.tableLayoutPanelPlus()
        Me.ListElemento = New ownControls.listboxPlus()
        Me.TableFondo.SuspendLayout()
        Me.TableBotonera.SuspendLayout()
        Me.TableU1.SuspendLayout()
        Me.TablePacientesL.SuspendLayout()
        Me.TablePacientesL2.SuspendLayout()
        Me.TablePacientesL1.SuspendLayout()
        Me.TableListBase.SuspendLayout()
        Me.TablePacientesR.SuspendLayout()
        Me.TablePacientesR1.SuspendLayout()
        Me.TablePacientesR2.SuspendLayout()
        Me.TableListElemento.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableFondo
        '
        Me.TableFondo.BackColor = System.Drawing.Color.Transparent
        Me.TableFondo.BackgroundImage = My.Resources.Resources.bitmap_fondo
        resources.ApplyResources(Me.TableFondo, "TableFondo")
        Me.TableFondo.borderColor = System.Drawing.SystemColors.ActiveBorder
        Me.TableFondo.Controls.Add(Me.TableBotonera, 0, 0)
        Me.TableFondo.Controls.Add(Me.TableU1, 0, 1)
        Me.TableFondo.fillColor = System.Drawing.SystemColors.Control
        Me.TableFondo.Name = "TableFondo"
        Me.TableFondo.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.rectangle
        Me.TableFondo.skinElement = ownControls.skin.skinElements.plain
        Me.TableFondo.skinIndex = CType(0, Short)
        '
        'TableBotonera
        '
        resources.ApplyResources(Me.TableBotonera, "TableBotonera")
        Me.TableBotonera.BackgroundImage = My.Resources.Resources.bitmap_barra_botones
        Me.TableBotonera.borderColor = System.Drawing.SystemColors.ActiveBorder
        Me.TableFondo.SetColumnSpan(Me.TableBotonera, 9)
        Me.TableBotonera.Controls.Add(Me.BotonVolver, 0, 0)
        Me.TableBotonera.Controls.Add(Me.BotonPaciente, 1, 0)
        Me.TableBotonera.Controls.Add(Me.BotonProfesionales, 2, 0)
        Me.TableBotonera.Controls.Add(Me.BotonSeleccionar, 4, 0)
        Me.TableBotonera.Controls.Add(Me.BotonSalir, 5, 0)
        Me.TableBotonera.fillColor = System.Drawing.SystemColors.Control
        Me.TableBotonera.Name = "TableBotonera"
        Me.TableBotonera.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.rectangle
        Me.TableBotonera.skinElement = ownControls.skin.skinElements.plain
        Me.TableBotonera.skinIndex = CType(0, Short)
        '
        'BotonVolver
        '
        resources.ApplyResources(Me.BotonVolver, "BotonVolver")
        Me.BotonVolver.BackColor = System.Drawing.Color.Transparent
        Me.BotonVolver.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonVolver.corrigeFontPorResolucion = True
        Me.BotonVolver.custom_borderColor = System.Drawing.Color.Black
        Me.BotonVolver.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonVolver.custom_drawCustom = False
        Me.BotonVolver.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonVolver.DisabledColor = System.Drawing.Color.Gray
        Me.BotonVolver.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonVolver.FlatAppearance.BorderSize = 0
        Me.BotonVolver.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonVolver.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonVolver.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonVolver.flatAppearence_MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonVolver.flatAppearence_MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonVolver.Image = My.Resources.Resources.boton_back
        Me.BotonVolver.isLightColor = True
        Me.BotonVolver.Name = "BotonVolver"
        Me.BotonVolver.skinElement = ownControls.skin.skinElements.plain
        Me.BotonVolver.skinIndex = CType(0, Short)
        Me.BotonVolver.TabStop = False
        Me.BotonVolver.toolTip = Nothing
        Me.BotonVolver.tooltipAuto = False
        Me.BotonVolver.tooltipShow = False
        Me.BotonVolver.tooltipText = Nothing
        Me.BotonVolver.UseVisualStyleBackColor = False
        '
        'BotonPaciente
        '
        resources.ApplyResources(Me.BotonPaciente, "BotonPaciente")
        Me.BotonPaciente.BackColor = System.Drawing.Color.Transparent
        Me.BotonPaciente.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonPaciente.corrigeFontPorResolucion = True
        Me.BotonPaciente.custom_borderColor = System.Drawing.Color.Black
        Me.BotonPaciente.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonPaciente.custom_drawCustom = False
        Me.BotonPaciente.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonPaciente.DisabledColor = System.Drawing.Color.Gray
        Me.BotonPaciente.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonPaciente.FlatAppearance.BorderSize = 0
        Me.BotonPaciente.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonPaciente.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonPaciente.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonPaciente.flatAppearence_MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonPaciente.flatAppearence_MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonPaciente.Image = My.Resources.Resources.boton_paciente
        Me.BotonPaciente.isLightColor = True
        Me.BotonPaciente.Name = "BotonPaciente"
        Me.BotonPaciente.skinElement = ownControls.skin.skinElements.plain
        Me.BotonPaciente.skinIndex = CType(0, Short)
        Me.BotonPaciente.TabStop = False
        Me.BotonPaciente.toolTip = Nothing
        Me.BotonPaciente.tooltipAuto = False
        Me.BotonPaciente.tooltipShow = False
        Me.BotonPaciente.tooltipText = Nothing
        Me.BotonPaciente.UseVisualStyleBackColor = False
        '
        'BotonProfesionales
        '
        resources.ApplyResources(Me.BotonProfesionales, "BotonProfesionales")
        Me.BotonProfesionales.BackColor = System.Drawing.Color.Transparent
        Me.BotonProfesionales.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonProfesionales.corrigeFontPorResolucion = True
        Me.BotonProfesionales.custom_borderColor = System.Drawing.Color.Black
        Me.BotonProfesionales.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonProfesionales.custom_drawCustom = False
        Me.BotonProfesionales.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonProfesionales.DisabledColor = System.Drawing.Color.Gray
        Me.BotonProfesionales.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonProfesionales.FlatAppearance.BorderSize = 0
        Me.BotonProfesionales.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonProfesionales.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonProfesionales.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonProfesionales.flatAppearence_MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonProfesionales.flatAppearence_MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonProfesionales.Image = My.Resources.Resources.boton_doctor
        Me.BotonProfesionales.isLightColor = True
        Me.BotonProfesionales.Name = "BotonProfesionales"
        Me.BotonProfesionales.skinElement = ownControls.skin.skinElements.plain
        Me.BotonProfesionales.skinIndex = CType(0, Short)
        Me.BotonProfesionales.TabStop = False
        Me.BotonProfesionales.toolTip = Nothing
        Me.BotonProfesionales.tooltipAuto = False
        Me.BotonProfesionales.tooltipShow = False
        Me.BotonProfesionales.tooltipText = Nothing
        Me.BotonProfesionales.UseVisualStyleBackColor = False
        '
        'BotonSeleccionar
        '
        resources.ApplyResources(Me.BotonSeleccionar, "BotonSeleccionar")
        Me.BotonSeleccionar.BackColor = System.Drawing.Color.Transparent
        Me.BotonSeleccionar.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonSeleccionar.corrigeFontPorResolucion = True
        Me.BotonSeleccionar.custom_borderColor = System.Drawing.Color.Black
        Me.BotonSeleccionar.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonSeleccionar.custom_drawCustom = False
        Me.BotonSeleccionar.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonSeleccionar.DisabledColor = System.Drawing.Color.Gray
        Me.BotonSeleccionar.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonSeleccionar.FlatAppearance.BorderSize = 0
        Me.BotonSeleccionar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonSeleccionar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonSeleccionar.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonSeleccionar.flatAppearence_MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonSeleccionar.flatAppearence_MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonSeleccionar.Image = My.Resources.Resources.boton_select
        Me.BotonSeleccionar.isLightColor = True
        Me.BotonSeleccionar.Name = "BotonSeleccionar"
        Me.BotonSeleccionar.skinElement = ownControls.skin.skinElements.plain
        Me.BotonSeleccionar.skinIndex = CType(0, Short)
        Me.BotonSeleccionar.TabStop = False
        Me.BotonSeleccionar.toolTip = Nothing
        Me.BotonSeleccionar.tooltipAuto = False
        Me.BotonSeleccionar.tooltipShow = False
        Me.BotonSeleccionar.tooltipText = Nothing
        Me.BotonSeleccionar.UseVisualStyleBackColor = False
        '
        'BotonSalir
        '
        resources.ApplyResources(Me.BotonSalir, "BotonSalir")
        Me.BotonSalir.BackColor = System.Drawing.Color.Transparent
        Me.BotonSalir.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonSalir.corrigeFontPorResolucion = True
        Me.BotonSalir.custom_borderColor = System.Drawing.Color.Black
        Me.BotonSalir.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonSalir.custom_drawCustom = False
        Me.BotonSalir.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonSalir.DisabledColor = System.Drawing.Color.Gray
        Me.BotonSalir.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonSalir.FlatAppearance.BorderSize = 0
        Me.BotonSalir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonSalir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonSalir.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonSalir.flatAppearence_MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonSalir.flatAppearence_MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonSalir.Image = My.Resources.Resources.boton_shutdown
        Me.BotonSalir.isLightColor = True
        Me.BotonSalir.Name = "BotonSalir"
        Me.BotonSalir.skinElement = ownControls.skin.skinElements.plain
        Me.BotonSalir.skinIndex = CType(0, Short)
        Me.BotonSalir.TabStop = False
        Me.BotonSalir.toolTip = Nothing
        Me.BotonSalir.tooltipAuto = False
        Me.BotonSalir.tooltipShow = False
        Me.BotonSalir.tooltipText = Nothing
        Me.BotonSalir.UseVisualStyleBackColor = False
        '
        'TableU1
        '
        Me.TableU1.borderColor = System.Drawing.SystemColors.ActiveBorder
        resources.ApplyResources(Me.TableU1, "TableU1")
        Me.TableU1.Controls.Add(Me.TablePacientesL, 0, 0)
        Me.TableU1.Controls.Add(Me.TablePacientesR, 1, 0)
        Me.TableU1.fillColor = System.Drawing.SystemColors.Control
        Me.TableU1.Name = "TableU1"
        Me.TableU1.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.rectangle
        Me.TableU1.skinElement = ownControls.skin.skinElements.plain
        Me.TableU1.skinIndex = CType(0, Short)
        '
        'TablePacientesL
        '
        Me.TablePacientesL.borderColor = System.Drawing.SystemColors.ActiveBorder
        resources.ApplyResources(Me.TablePacientesL, "TablePacientesL")
        Me.TablePacientesL.Controls.Add(Me.TablePacientesL2, 0, 1)
        Me.TablePacientesL.Controls.Add(Me.TablePacientesL1, 0, 0)
        Me.TablePacientesL.fillColor = System.Drawing.SystemColors.Control
        Me.TablePacientesL.Name = "TablePacientesL"
        Me.TablePacientesL.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.rectangle
        Me.TablePacientesL.skinElement = ownControls.skin.skinElements.plain
        Me.TablePacientesL.skinIndex = CType(0, Short)
        '
        'TablePacientesL2
        '
        resources.ApplyResources(Me.TablePacientesL2, "TablePacientesL2")
        Me.TablePacientesL2.borderColor = System.Drawing.Color.Black
        Me.TablePacientesL2.Controls.Add(Me.BotonSearch, 3, 1)
        Me.TablePacientesL2.Controls.Add(Me.TextParametro1, 0, 2)
        Me.TablePacientesL2.Controls.Add(Me.TextParametro2, 1, 2)
        Me.TablePacientesL2.Controls.Add(Me.TextParametro3, 2, 2)
        Me.TablePacientesL2.Controls.Add(Me.LabelParametro1, 0, 1)
        Me.TablePacientesL2.Controls.Add(Me.LabelParametro2, 1, 1)
        Me.TablePacientesL2.Controls.Add(Me.LabelParametro3, 2, 1)
        Me.TablePacientesL2.Controls.Add(Me.LabelFilter, 0, 0)
        Me.TablePacientesL2.fillColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TablePacientesL2.Name = "TablePacientesL2"
        Me.TablePacientesL2.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.roundCornerRectangle
        Me.TablePacientesL2.skinElement = ownControls.skin.skinElements.buttonPlus
        Me.TablePacientesL2.skinIndex = CType(0, Short)
        '
        'BotonSearch
        '
        resources.ApplyResources(Me.BotonSearch, "BotonSearch")
        Me.BotonSearch.BackColor = System.Drawing.Color.Transparent
        Me.BotonSearch.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonSearch.corrigeFontPorResolucion = True
        Me.BotonSearch.custom_borderColor = System.Drawing.Color.Black
        Me.BotonSearch.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonSearch.custom_drawCustom = False
        Me.BotonSearch.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonSearch.DisabledColor = System.Drawing.Color.Gray
        Me.BotonSearch.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonSearch.FlatAppearance.BorderSize = 0
        Me.BotonSearch.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonSearch.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonSearch.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonSearch.flatAppearence_MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonSearch.flatAppearence_MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonSearch.Image = My.Resources.Resources.boton_buscar
        Me.BotonSearch.isLightColor = True
        Me.BotonSearch.Name = "BotonSearch"
        Me.TablePacientesL2.SetRowSpan(Me.BotonSearch, 2)
        Me.BotonSearch.skinElement = ownControls.skin.skinElements.plain
        Me.BotonSearch.skinIndex = CType(0, Short)
        Me.BotonSearch.TabStop = False
        Me.BotonSearch.toolTip = Nothing
        Me.BotonSearch.tooltipAuto = False
        Me.BotonSearch.tooltipShow = False
        Me.BotonSearch.tooltipText = Nothing
        Me.BotonSearch.UseVisualStyleBackColor = False
        '
        'TextParametro1
        '
        Me.TextParametro1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextParametro1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.TextParametro1, "TextParametro1")
        Me.TextParametro1.Name = "TextParametro1"
        '
        'TextParametro2
        '
        Me.TextParametro2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextParametro2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.TextParametro2, "TextParametro2")
        Me.TextParametro2.Name = "TextParametro2"
        '
        'TextParametro3
        '
        Me.TextParametro3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextParametro3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.TextParametro3, "TextParametro3")
        Me.TextParametro3.Name = "TextParametro3"
        '
        'LabelParametro1
        '
        resources.ApplyResources(Me.LabelParametro1, "LabelParametro1")
        Me.LabelParametro1.borderColor = System.Drawing.SystemColors.ActiveBorder
        Me.LabelParametro1.corrigeFontPorResolucion = True
        Me.LabelParametro1.custom_borderColor = System.Drawing.Color.Black
        Me.LabelParametro1.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelParametro1.custom_drawCustom = True
        Me.LabelParametro1.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelParametro1.drawShadow = True
        Me.LabelParametro1.fillColor = System.Drawing.SystemColors.Control
        Me.LabelParametro1.isButton = False
        Me.LabelParametro1.isLightColor = True
        Me.LabelParametro1.isPath = False
        Me.LabelParametro1.Name = "LabelParametro1"
        Me.LabelParametro1.Shape = ownControls.labelPlus.shapes.rectangle
        Me.LabelParametro1.shapeEndControl = Nothing
        Me.LabelParametro1.shapeStartControl = Nothing
        Me.LabelParametro1.skinElement = ownControls.skin.skinElements.plain
        Me.LabelParametro1.skinIndex = CType(0, Short)
        Me.LabelParametro1.toolTip = Nothing
        Me.LabelParametro1.tooltipAuto = False
        Me.LabelParametro1.tooltipShow = False
        Me.LabelParametro1.tooltipText = Nothing
        Me.LabelParametro1.wordWrap = True
        '
        'LabelParametro2
        '
        resources.ApplyResources(Me.LabelParametro2, "LabelParametro2")
        Me.LabelParametro2.borderColor = System.Drawing.SystemColors.ActiveBorder
        Me.LabelParametro2.corrigeFontPorResolucion = True
        Me.LabelParametro2.custom_borderColor = System.Drawing.Color.Black
        Me.LabelParametro2.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelParametro2.custom_drawCustom = True
        Me.LabelParametro2.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelParametro2.drawShadow = True
        Me.LabelParametro2.fillColor = System.Drawing.SystemColors.Control
        Me.LabelParametro2.isButton = False
        Me.LabelParametro2.isLightColor = True
        Me.LabelParametro2.isPath = False
        Me.LabelParametro2.Name = "LabelParametro2"
        Me.LabelParametro2.Shape = ownControls.labelPlus.shapes.rectangle
        Me.LabelParametro2.shapeEndControl = Nothing
        Me.LabelParametro2.shapeStartControl = Nothing
        Me.LabelParametro2.skinElement = ownControls.skin.skinElements.plain
        Me.LabelParametro2.skinIndex = CType(0, Short)
        Me.LabelParametro2.toolTip = Nothing
        Me.LabelParametro2.tooltipAuto = False
        Me.LabelParametro2.tooltipShow = False
        Me.LabelParametro2.tooltipText = Nothing
        Me.LabelParametro2.wordWrap = True
        '
        'LabelParametro3
        '
        resources.ApplyResources(Me.LabelParametro3, "LabelParametro3")
        Me.LabelParametro3.borderColor = System.Drawing.SystemColors.ActiveBorder
        Me.LabelParametro3.corrigeFontPorResolucion = True
        Me.LabelParametro3.custom_borderColor = System.Drawing.Color.Black
        Me.LabelParametro3.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelParametro3.custom_drawCustom = True
        Me.LabelParametro3.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelParametro3.drawShadow = True
        Me.LabelParametro3.fillColor = System.Drawing.SystemColors.Control
        Me.LabelParametro3.isButton = False
        Me.LabelParametro3.isLightColor = True
        Me.LabelParametro3.isPath = False
        Me.LabelParametro3.Name = "LabelParametro3"
        Me.LabelParametro3.Shape = ownControls.labelPlus.shapes.rectangle
        Me.LabelParametro3.shapeEndControl = Nothing
        Me.LabelParametro3.shapeStartControl = Nothing
        Me.LabelParametro3.skinElement = ownControls.skin.skinElements.plain
        Me.LabelParametro3.skinIndex = CType(0, Short)
        Me.LabelParametro3.toolTip = Nothing
        Me.LabelParametro3.tooltipAuto = False
        Me.LabelParametro3.tooltipShow = False
        Me.LabelParametro3.tooltipText = Nothing
        Me.LabelParametro3.wordWrap = True
        '
        'LabelFilter
        '
        resources.ApplyResources(Me.LabelFilter, "LabelFilter")
        Me.LabelFilter.borderColor = System.Drawing.Color.Black
        Me.TablePacientesL2.SetColumnSpan(Me.LabelFilter, 4)
        Me.LabelFilter.corrigeFontPorResolucion = True
        Me.LabelFilter.custom_borderColor = System.Drawing.Color.Black
        Me.LabelFilter.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelFilter.custom_drawCustom = True
        Me.LabelFilter.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelFilter.drawShadow = True
        Me.LabelFilter.fillColor = System.Drawing.Color.RosyBrown
        Me.LabelFilter.isButton = False
        Me.LabelFilter.isLightColor = True
        Me.LabelFilter.isPath = False
        Me.LabelFilter.Name = "LabelFilter"
        Me.LabelFilter.Shape = ownControls.labelPlus.shapes.roundRectangle
        Me.LabelFilter.shapeEndControl = Nothing
        Me.LabelFilter.shapeStartControl = Nothing
        Me.LabelFilter.skinElement = ownControls.skin.skinElements.labelinformationstyle1
        Me.LabelFilter.skinIndex = CType(2, Short)
        Me.LabelFilter.toolTip = Nothing
        Me.LabelFilter.tooltipAuto = False
        Me.LabelFilter.tooltipShow = False
        Me.LabelFilter.tooltipText = Nothing
        Me.LabelFilter.wordWrap = True
        '
        'TablePacientesL1
        '
        Me.TablePacientesL1.borderColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.TablePacientesL1, "TablePacientesL1")
        Me.TablePacientesL1.Controls.Add(Me.LabelTitBase, 0, 0)
        Me.TablePacientesL1.Controls.Add(Me.TableListBase, 0, 1)
        Me.TablePacientesL1.fillColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TablePacientesL1.Name = "TablePacientesL1"
        Me.TablePacientesL1.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.roundCornerRectangle
        Me.TablePacientesL1.skinElement = ownControls.skin.skinElements.buttonPlus
        Me.TablePacientesL1.skinIndex = CType(0, Short)
        '
        'LabelTitBase
        '
        resources.ApplyResources(Me.LabelTitBase, "LabelTitBase")
        Me.LabelTitBase.borderColor = System.Drawing.Color.Black
        Me.LabelTitBase.corrigeFontPorResolucion = True
        Me.LabelTitBase.custom_borderColor = System.Drawing.Color.Black
        Me.LabelTitBase.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelTitBase.custom_drawCustom = True
        Me.LabelTitBase.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelTitBase.drawShadow = True
        Me.LabelTitBase.fillColor = System.Drawing.Color.RosyBrown
        Me.LabelTitBase.isButton = False
        Me.LabelTitBase.isLightColor = True
        Me.LabelTitBase.isPath = False
        Me.LabelTitBase.Name = "LabelTitBase"
        Me.LabelTitBase.Shape = ownControls.labelPlus.shapes.roundRectangle
        Me.LabelTitBase.shapeEndControl = Nothing
        Me.LabelTitBase.shapeStartControl = Nothing
        Me.LabelTitBase.skinElement = ownControls.skin.skinElements.labelinformationstyle1
        Me.LabelTitBase.skinIndex = CType(2, Short)
        Me.LabelTitBase.toolTip = Nothing
        Me.LabelTitBase.tooltipAuto = False
        Me.LabelTitBase.tooltipShow = False
        Me.LabelTitBase.tooltipText = Nothing
        Me.LabelTitBase.wordWrap = True
        '
        'TableListBase
        '
        Me.TableListBase.borderColor = System.Drawing.SystemColors.ActiveBorder
        resources.ApplyResources(Me.TableListBase, "TableListBase")
        Me.TableListBase.Controls.Add(Me.ListBase, 0, 0)
        Me.TableListBase.fillColor = System.Drawing.SystemColors.Control
        Me.TableListBase.Name = "TableListBase"
        Me.TableListBase.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.roundCornerRectangle
        Me.TableListBase.skinElement = ownControls.skin.skinElements.listboxPlus
        Me.TableListBase.skinIndex = CType(0, Short)
        '
        'ListBase
        '
        Me.ListBase.BackColor = System.Drawing.Color.White
        Me.ListBase.BackColor2 = System.Drawing.Color.Thistle
        Me.ListBase.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListBase.CausesValidation = False
        Me.ListBase.corrigeFontPorResolucion = True
        resources.ApplyResources(Me.ListBase, "ListBase")
        Me.ListBase.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.ListBase.EditMode = False
        Me.ListBase.MuestraColor = False
        Me.ListBase.Name = "ListBase"
        Me.ListBase.ResaltaTitulo = True
        Me.ListBase.SelectColor = System.Drawing.Color.CornflowerBlue
        Me.ListBase.ShowSelect = True
        Me.ListBase.skinElement = ownControls.skin.skinElements.labelinput
        Me.ListBase.skinIndex = CType(0, Short)
        '
        'TablePacientesR
        '
        Me.TablePacientesR.borderColor = System.Drawing.SystemColors.ActiveBorder
        resources.ApplyResources(Me.TablePacientesR, "TablePacientesR")
        Me.TablePacientesR.Controls.Add(Me.TablePacientesR1, 0, 0)
        Me.TablePacientesR.Controls.Add(Me.TablePacientesR2, 0, 1)
        Me.TablePacientesR.fillColor = System.Drawing.SystemColors.Control
        Me.TablePacientesR.Name = "TablePacientesR"
        Me.TablePacientesR.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.rectangle
        Me.TablePacientesR.skinElement = ownControls.skin.skinElements.plain
        Me.TablePacientesR.skinIndex = CType(0, Short)
        '
        'TablePacientesR1
        '
        resources.ApplyResources(Me.TablePacientesR1, "TablePacientesR1")
        Me.TablePacientesR1.borderColor = System.Drawing.Color.Black
        Me.TablePacientesR1.Controls.Add(Me.BotonCancelar, 2, 2)
        Me.TablePacientesR1.Controls.Add(Me.BotonGuardar, 0, 2)
        Me.TablePacientesR1.Controls.Add(Me.BotonNuevo, 0, 1)
        Me.TablePacientesR1.Controls.Add(Me.BotonEditar, 1, 1)
        Me.TablePacientesR1.Controls.Add(Me.BotonEliminar, 2, 1)
        Me.TablePacientesR1.Controls.Add(Me.LabelOpciones, 0, 0)
        Me.TablePacientesR1.fillColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TablePacientesR1.Name = "TablePacientesR1"
        Me.TablePacientesR1.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.roundCornerRectangle
        Me.TablePacientesR1.skinElement = ownControls.skin.skinElements.buttonPlus
        Me.TablePacientesR1.skinIndex = CType(0, Short)
        '
        'BotonCancelar
        '
        resources.ApplyResources(Me.BotonCancelar, "BotonCancelar")
        Me.BotonCancelar.BackColor = System.Drawing.Color.Transparent
        Me.BotonCancelar.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonCancelar.corrigeFontPorResolucion = True
        Me.BotonCancelar.custom_borderColor = System.Drawing.Color.Black
        Me.BotonCancelar.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonCancelar.custom_drawCustom = False
        Me.BotonCancelar.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonCancelar.DisabledColor = System.Drawing.Color.Gray
        Me.BotonCancelar.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonCancelar.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonCancelar.flatAppearence_MouseDownBackColor = System.Drawing.Color.Empty
        Me.BotonCancelar.flatAppearence_MouseOverBackColor = System.Drawing.Color.Empty
        Me.BotonCancelar.Image = My.Resources.Resources.boton_cruz_small
        Me.BotonCancelar.isLightColor = True
        Me.BotonCancelar.Name = "BotonCancelar"
        Me.BotonCancelar.skinElement = ownControls.skin.skinElements.plain
        Me.BotonCancelar.skinIndex = CType(0, Short)
        Me.BotonCancelar.TabStop = False
        Me.BotonCancelar.toolTip = Nothing
        Me.BotonCancelar.tooltipAuto = False
        Me.BotonCancelar.tooltipShow = False
        Me.BotonCancelar.tooltipText = Nothing
        Me.BotonCancelar.UseVisualStyleBackColor = False
        '
        'BotonGuardar
        '
        resources.ApplyResources(Me.BotonGuardar, "BotonGuardar")
        Me.BotonGuardar.BackColor = System.Drawing.Color.Transparent
        Me.BotonGuardar.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonGuardar.corrigeFontPorResolucion = True
        Me.BotonGuardar.custom_borderColor = System.Drawing.Color.Black
        Me.BotonGuardar.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonGuardar.custom_drawCustom = False
        Me.BotonGuardar.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonGuardar.DisabledColor = System.Drawing.Color.Gray
        Me.BotonGuardar.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonGuardar.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonGuardar.flatAppearence_MouseDownBackColor = System.Drawing.Color.Empty
        Me.BotonGuardar.flatAppearence_MouseOverBackColor = System.Drawing.Color.Empty
        Me.BotonGuardar.isLightColor = True
        Me.BotonGuardar.Name = "BotonGuardar"
        Me.BotonGuardar.skinElement = ownControls.skin.skinElements.plain
        Me.BotonGuardar.skinIndex = CType(0, Short)
        Me.BotonGuardar.TabStop = False
        Me.BotonGuardar.toolTip = Nothing
        Me.BotonGuardar.tooltipAuto = False
        Me.BotonGuardar.tooltipShow = False
        Me.BotonGuardar.tooltipText = Nothing
        Me.BotonGuardar.UseVisualStyleBackColor = False
        '
        'BotonNuevo
        '
        resources.ApplyResources(Me.BotonNuevo, "BotonNuevo")
        Me.BotonNuevo.BackColor = System.Drawing.Color.Transparent
        Me.BotonNuevo.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonNuevo.corrigeFontPorResolucion = True
        Me.BotonNuevo.custom_borderColor = System.Drawing.Color.Black
        Me.BotonNuevo.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonNuevo.custom_drawCustom = False
        Me.BotonNuevo.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonNuevo.DisabledColor = System.Drawing.Color.Gray
        Me.BotonNuevo.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonNuevo.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonNuevo.flatAppearence_MouseDownBackColor = System.Drawing.Color.Empty
        Me.BotonNuevo.flatAppearence_MouseOverBackColor = System.Drawing.Color.Empty
        Me.BotonNuevo.isLightColor = True
        Me.BotonNuevo.Name = "BotonNuevo"
        Me.BotonNuevo.skinElement = ownControls.skin.skinElements.plain
        Me.BotonNuevo.skinIndex = CType(0, Short)
        Me.BotonNuevo.TabStop = False
        Me.BotonNuevo.toolTip = Nothing
        Me.BotonNuevo.tooltipAuto = False
        Me.BotonNuevo.tooltipShow = False
        Me.BotonNuevo.tooltipText = Nothing
        Me.BotonNuevo.UseVisualStyleBackColor = False
        '
        'BotonEditar
        '
        resources.ApplyResources(Me.BotonEditar, "BotonEditar")
        Me.BotonEditar.BackColor = System.Drawing.Color.Transparent
        Me.BotonEditar.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonEditar.corrigeFontPorResolucion = True
        Me.BotonEditar.custom_borderColor = System.Drawing.Color.Black
        Me.BotonEditar.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonEditar.custom_drawCustom = False
        Me.BotonEditar.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonEditar.DisabledColor = System.Drawing.Color.Gray
        Me.BotonEditar.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonEditar.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonEditar.flatAppearence_MouseDownBackColor = System.Drawing.Color.Empty
        Me.BotonEditar.flatAppearence_MouseOverBackColor = System.Drawing.Color.Empty
        Me.BotonEditar.isLightColor = True
        Me.BotonEditar.Name = "BotonEditar"
        Me.BotonEditar.skinElement = ownControls.skin.skinElements.plain
        Me.BotonEditar.skinIndex = CType(0, Short)
        Me.BotonEditar.TabStop = False
        Me.BotonEditar.toolTip = Nothing
        Me.BotonEditar.tooltipAuto = False
        Me.BotonEditar.tooltipShow = False
        Me.BotonEditar.tooltipText = Nothing
        Me.BotonEditar.UseVisualStyleBackColor = False
        '
        'BotonEliminar
        '
        resources.ApplyResources(Me.BotonEliminar, "BotonEliminar")
        Me.BotonEliminar.BackColor = System.Drawing.Color.Transparent
        Me.BotonEliminar.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonEliminar.corrigeFontPorResolucion = True
        Me.BotonEliminar.custom_borderColor = System.Drawing.Color.Black
        Me.BotonEliminar.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonEliminar.custom_drawCustom = False
        Me.BotonEliminar.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonEliminar.DisabledColor = System.Drawing.Color.Gray
        Me.BotonEliminar.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonEliminar.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonEliminar.flatAppearence_MouseDownBackColor = System.Drawing.Color.Empty
        Me.BotonEliminar.flatAppearence_MouseOverBackColor = System.Drawing.Color.Empty
        Me.BotonEliminar.isLightColor = True
        Me.BotonEliminar.Name = "BotonEliminar"
        Me.BotonEliminar.skinElement = ownControls.skin.skinElements.plain
        Me.BotonEliminar.skinIndex = CType(0, Short)
        Me.BotonEliminar.TabStop = False
        Me.BotonEliminar.toolTip = Nothing
        Me.BotonEliminar.tooltipAuto = False
        Me.BotonEliminar.tooltipShow = False
        Me.BotonEliminar.tooltipText = Nothing
        Me.BotonEliminar.UseVisualStyleBackColor = False
        '
        'LabelOpciones
        '
        resources.ApplyResources(Me.LabelOpciones, "LabelOpciones")
        Me.LabelOpciones.borderColor = System.Drawing.Color.Black
        Me.TablePacientesR1.SetColumnSpan(Me.LabelOpciones, 3)
        Me.LabelOpciones.corrigeFontPorResolucion = True
        Me.LabelOpciones.custom_borderColor = System.Drawing.Color.Black
        Me.LabelOpciones.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelOpciones.custom_drawCustom = True
        Me.LabelOpciones.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelOpciones.drawShadow = True
        Me.LabelOpciones.fillColor = System.Drawing.Color.RosyBrown
        Me.LabelOpciones.isButton = False
        Me.LabelOpciones.isLightColor = True
        Me.LabelOpciones.isPath = False
        Me.LabelOpciones.Name = "LabelOpciones"
        Me.LabelOpciones.Shape = ownControls.labelPlus.shapes.roundRectangle
        Me.LabelOpciones.shapeEndControl = Nothing
        Me.LabelOpciones.shapeStartControl = Nothing
        Me.LabelOpciones.skinElement = ownControls.skin.skinElements.labelinformationstyle1
        Me.LabelOpciones.skinIndex = CType(2, Short)
        Me.LabelOpciones.toolTip = Nothing
        Me.LabelOpciones.tooltipAuto = False
        Me.LabelOpciones.tooltipShow = False
        Me.LabelOpciones.tooltipText = Nothing
        Me.LabelOpciones.wordWrap = True
        '
        'TablePacientesR2
        '
        Me.TablePacientesR2.borderColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.TablePacientesR2, "TablePacientesR2")
        Me.TablePacientesR2.Controls.Add(Me.LabelInfo, 0, 0)
        Me.TablePacientesR2.Controls.Add(Me.TableListElemento, 0, 1)
        Me.TablePacientesR2.fillColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TablePacientesR2.Name = "TablePacientesR2"
        Me.TablePacientesR2.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.roundCornerRectangle
        Me.TablePacientesR2.skinElement = ownControls.skin.skinElements.buttonPlus
        Me.TablePacientesR2.skinIndex = CType(0, Short)
        '
        'LabelInfo
        '
        resources.ApplyResources(Me.LabelInfo, "LabelInfo")
        Me.LabelInfo.borderColor = System.Drawing.Color.Black
        Me.LabelInfo.corrigeFontPorResolucion = True
        Me.LabelInfo.custom_borderColor = System.Drawing.Color.Black
        Me.LabelInfo.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelInfo.custom_drawCustom = True
        Me.LabelInfo.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelInfo.drawShadow = True
        Me.LabelInfo.fillColor = System.Drawing.Color.RosyBrown
        Me.LabelInfo.isButton = False
        Me.LabelInfo.isLightColor = True
        Me.LabelInfo.isPath = False
        Me.LabelInfo.Name = "LabelInfo"
        Me.LabelInfo.Shape = ownControls.labelPlus.shapes.roundRectangle
        Me.LabelInfo.shapeEndControl = Nothing
        Me.LabelInfo.shapeStartControl = Nothing
        Me.LabelInfo.skinElement = ownControls.skin.skinElements.labelinformationstyle1
        Me.LabelInfo.skinIndex = CType(2, Short)
        Me.LabelInfo.toolTip = Nothing
        Me.LabelInfo.tooltipAuto = False
        Me.LabelInfo.tooltipShow = False
        Me.LabelInfo.tooltipText = Nothing
        Me.LabelInfo.wordWrap = True
        '
        'TableListElemento
        '
        Me.TableListElemento.borderColor = System.Drawing.SystemColors.ActiveBorder
        resources.ApplyResources(Me.TableListElemento, "TableListElemento")
        Me.TableListElemento.Controls.Add(Me.ListElemento, 0, 0)
        Me.TableListElemento.fillColor = System.Drawing.SystemColors.Control
        Me.TableListElemento.Name = "TableListElemento"
        Me.TableListElemento.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.roundCornerRectangle
        Me.TableListElemento.skinElement = ownControls.skin.skinElements.listboxPlus
        Me.TableListElemento.skinIndex = CType(0, Short)
        '
        'ListElemento
        '
        Me.ListElemento.BackColor = System.Drawing.Color.White
        Me.ListElemento.BackColor2 = System.Drawing.Color.Thistle
        Me.ListElemento.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListElemento.CausesValidation = False
        Me.ListElemento.corrigeFontPorResolucion = True
        resources.ApplyResources(Me.ListElemento, "ListElemento")
        Me.ListElemento.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.ListElemento.EditMode = False
        Me.ListElemento.MuestraColor = False
        Me.ListElemento.Name = "ListElemento"
        Me.ListElemento.ResaltaTitulo = True
        Me.ListElemento.SelectColor = System.Drawing.Color.CornflowerBlue
        Me.ListElemento.ShowSelect = False
        Me.ListElemento.skinElement = ownControls.skin.skinElements.labelinput
        Me.ListElemento.skinIndex = CType(0, Short)
        Me.ListElemento.TabStop = False
        '
        'FormBaseProf
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableFondo)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Moveable = False
        Me.Name = "FormBaseProf"
        Me.Opacity = 0R
        Me.ShowInTaskbar = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TableFondo.ResumeLayout(False)
        Me.TableFondo.PerformLayout()
        Me.TableBotonera.ResumeLayout(False)
        Me.TableBotonera.PerformLayout()
        Me.TableU1.ResumeLayout(False)
        Me.TablePacientesL.ResumeLayout(False)
        Me.TablePacientesL.PerformLayout()
        Me.TablePacientesL2.ResumeLayout(False)
        Me.TablePacientesL2.PerformLayout()
        Me.TablePacientesL1.ResumeLayout(False)
        Me.TableListBase.ResumeLayout(False)
        Me.TablePacientesR.ResumeLayout(False)
        Me.TablePacientesR.PerformLayout()
        Me.TablePacientesR1.ResumeLayout(False)
        Me.TablePacientesR1.PerformLayout()
        Me.TablePacientesR2.ResumeLayout(False)
        Me.TableListElemento.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableFondo As ownControls.tableLayoutPanelPlus
    Friend WithEvents TableBotonera As ownControls.tableLayoutPanelPlus
    Friend WithEvents TableU1 As ownControls.tableLayoutPanelPlus
    Friend WithEvents TablePacientesL As ownControls.tableLayoutPanelPlus
    Friend WithEvents TablePacientesR As ownControls.tableLayoutPanelPlus
    Friend WithEvents TablePacientesR1 As ownControls.tableLayoutPanelPlus
    Friend WithEvents TablePacientesR2 As ownControls.tableLayoutPanelPlus
    Friend WithEvents TablePacientesL1 As ownControls.tableLayoutPanelPlus
    Friend WithEvents LabelTitBase As ownControls.labelPlus
    Friend WithEvents ListBase As ownControls.listboxPlus
    Friend WithEvents LabelInfo As ownControls.labelPlus
    Friend WithEvents ListElemento As ownControls.listboxPlus
    Friend WithEvents TablePacientesL2 As ownControls.tableLayoutPanelPlus
    Friend WithEvents LabelFilter As ownControls.labelPlus
    Friend WithEvents TextParametro1 As System.Windows.Forms.TextBox
    Friend WithEvents TextParametro2 As System.Windows.Forms.TextBox
    Friend WithEvents TextParametro3 As System.Windows.Forms.TextBox
    Friend WithEvents LabelParametro1 As ownControls.labelPlus
    Friend WithEvents LabelParametro2 As ownControls.labelPlus
    Friend WithEvents LabelParametro3 As ownControls.labelPlus
    Friend WithEvents BotonNuevo As ownControls.buttonPlus
    Friend WithEvents BotonEditar As ownControls.buttonPlus
    Friend WithEvents BotonEliminar As ownControls.buttonPlus
    Friend WithEvents LabelOpciones As ownControls.labelPlus
    Friend WithEvents TableListBase As ownControls.tableLayoutPanelPlus
    Friend WithEvents TableListElemento As ownControls.tableLayoutPanelPlus
    Friend WithEvents BotonGuardar As ownControls.buttonPlus
    Friend WithEvents BotonCancelar As ownControls.buttonPlus
    Friend WithEvents BotonSearch As ownControls.buttonPlus
    Friend WithEvents BotonSalir As ownControls.buttonPlus
    Friend WithEvents BotonSeleccionar As ownControls.buttonPlus
    Friend WithEvents BotonProfesionales As ownControls.buttonPlus
    Friend WithEvents BotonPaciente As ownControls.buttonPlus
    Friend WithEvents BotonVolver As ownControls.buttonPlus
End Class
