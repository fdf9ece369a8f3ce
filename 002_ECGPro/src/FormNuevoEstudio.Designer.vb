<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormNuevoEstudio
    Inherits ownControls.formPlus

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormNuevoEstudio))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TableFondo = New ownControls.tableLayoutPanelPlus()
        Me.TableU1 = New ownControls.tableLayoutPanelPlus()
        Me.TableProfesional = New ownControls.tableLayoutPanelPlus()
        Me.TableLayoutPanelPlus2 = New ownControls.tableLayoutPanelPlus()
        Me.LabelProfesional1 = New ownControls.labelPlus()
        Me.LabelSelProfesional1 = New ownControls.labelPlus()
        Me.BotonProfesional = New ownControls.buttonPlus()
        Me.BotonBorraProfesional = New ownControls.buttonPlus()
        Me.LabelProfesionales = New ownControls.labelPlus()
        Me.TableHistoriaClinica = New ownControls.tableLayoutPanelPlus()
        Me.LabelTitulo4 = New ownControls.labelPlus()
        Me.ListHistoria = New ownControls.listboxPlus()
        Me.TableMotivosEstudio = New ownControls.tableLayoutPanelPlus()
        Me.LabelTitulo3 = New ownControls.labelPlus()
        Me.TextMotivos = New System.Windows.Forms.TextBox()
        Me.TableOpcionesCuestionario = New ownControls.tableLayoutPanelPlus()
        Me.TabOpciones = New Dotnetrix.Controls.TabControlEX()
        Me.TabPageOpciones = New Dotnetrix.Controls.TabPageEX()
        Me.ListOpciones = New ownControls.listboxPlus()
        Me.LabelTitulo2 = New ownControls.labelPlus()
        Me.BotonAgregaItem = New ownControls.buttonPlus()
        Me.TableInformacion = New ownControls.tableLayoutPanelPlus()
        Me.BotonPaciente = New ownControls.buttonPlus()
        Me.LabelInformacion = New ownControls.labelPlus()
        Me.ListPaciente = New ownControls.listboxPlus()
        Me.TableLayoutPanelPlus1 = New ownControls.tableLayoutPanelPlus()
        Me.LabelPaciente = New ownControls.labelPlus()
        Me.LabelSelPaciente = New ownControls.labelPlus()
        Me.TableCuestionario = New ownControls.tableLayoutPanelPlus()
        Me.LabelTitulo1 = New ownControls.labelPlus()
        Me.TabCuestionario = New Dotnetrix.Controls.TabControlEX()
        Me.TabPaciente = New Dotnetrix.Controls.TabPageEX()
        Me.ListDatosPaciente = New ownControls.listboxPlus()
        Me.TabMedicacion = New Dotnetrix.Controls.TabPageEX()
        Me.ListMedicacion = New ownControls.listboxPlus()
        Me.TabAntecedentes = New Dotnetrix.Controls.TabPageEX()
        Me.ListAntecedentes = New ownControls.listboxPlus()
        Me.BotonBorraItem = New ownControls.buttonPlus()
        Me.BotonEditaItem = New ownControls.buttonPlus()
        Me.TableBotonera = New ownControls.tableLayoutPanelPlus()
        Me.BotonComenzar = New ownControls.buttonPlus()
        Me.BotonSalir = New ownControls.buttonPlus()
        Me.BotonGuardar = New ownControls.buttonPlus()
        Me.BotonVolver = New ownControls.buttonPlus()
        Me.TableFondo.SuspendLayout()
        Me.TableU1.SuspendLayout()
        Me.TableProfesional.SuspendLayout()
        Me.TableLayoutPanelPlus2.SuspendLayout()
        Me.TableHistoriaClinica.SuspendLayout()
        Me.TableMotivosEstudio.SuspendLayout()
        Me.TableOpcionesCuestionario.SuspendLayout()
        Me.TabOpciones.SuspendLayout()
        Me.TabPageOpciones.SuspendLayout()
        Me.TableInformacion.SuspendLayout()
        Me.TableLayoutPanelPlus1.SuspendLayout()
        Me.TableCuestionario.SuspendLayout()
        Me.TabCuestionario.SuspendLayout()
        Me.TabPaciente.SuspendLayout()
        Me.TabMedicacion.SuspendLayout()
        Me.TabAntecedentes.SuspendLayout()
        Me.TableBotonera.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 30000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        '
        'TableFondo
        '
        Me.TableFondo.BackColor = System.Drawing.Color.Transparent
        Me.TableFondo.BackgroundImage = My.Resources.Resources.bitmap_fondo
        resources.ApplyResources(Me.TableFondo, "TableFondo")
        Me.TableFondo.borderColor = System.Drawing.SystemColors.ActiveBorder
        Me.TableFondo.Controls.Add(Me.TableU1, 0, 1)
        Me.TableFondo.Controls.Add(Me.TableBotonera, 0, 0)
        Me.TableFondo.fillColor = System.Drawing.SystemColors.Control
        Me.TableFondo.Name = "TableFondo"
        Me.TableFondo.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.Rectangle
        Me.TableFondo.skinElement = ownControls.skin.skinElements.FormBack
        Me.TableFondo.skinIndex = CType(0, Short)
        '
        'TableU1
        '
        Me.TableU1.BackColor = System.Drawing.Color.Transparent
        Me.TableU1.borderColor = System.Drawing.SystemColors.ActiveBorder
        resources.ApplyResources(Me.TableU1, "TableU1")
        Me.TableU1.Controls.Add(Me.TableProfesional, 1, 2)
        Me.TableU1.Controls.Add(Me.TableHistoriaClinica, 2, 1)
        Me.TableU1.Controls.Add(Me.TableMotivosEstudio, 1, 1)
        Me.TableU1.Controls.Add(Me.TableOpcionesCuestionario, 2, 0)
        Me.TableU1.Controls.Add(Me.TableInformacion, 0, 0)
        Me.TableU1.Controls.Add(Me.TableCuestionario, 1, 0)
        Me.TableU1.fillColor = System.Drawing.SystemColors.Control
        Me.TableU1.Name = "TableU1"
        Me.TableU1.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.Rectangle
        Me.TableU1.skinElement = ownControls.skin.skinElements.FormBack
        Me.TableU1.skinIndex = CType(0, Short)
        '
        'TableProfesional
        '
        resources.ApplyResources(Me.TableProfesional, "TableProfesional")
        Me.TableProfesional.borderColor = System.Drawing.Color.Black
        Me.TableProfesional.Controls.Add(Me.TableLayoutPanelPlus2, 0, 1)
        Me.TableProfesional.Controls.Add(Me.BotonProfesional, 1, 1)
        Me.TableProfesional.Controls.Add(Me.BotonBorraProfesional, 2, 1)
        Me.TableProfesional.Controls.Add(Me.LabelProfesionales, 0, 0)
        Me.TableProfesional.fillColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TableProfesional.Name = "TableProfesional"
        Me.TableProfesional.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.seethrough
        Me.TableProfesional.skinElement = ownControls.skin.skinElements.FormPanels
        Me.TableProfesional.skinIndex = CType(0, Short)
        '
        'TableLayoutPanelPlus2
        '
        resources.ApplyResources(Me.TableLayoutPanelPlus2, "TableLayoutPanelPlus2")
        Me.TableLayoutPanelPlus2.borderColor = System.Drawing.Color.Black
        Me.TableLayoutPanelPlus2.Controls.Add(Me.LabelProfesional1, 3, 0)
        Me.TableLayoutPanelPlus2.Controls.Add(Me.LabelSelProfesional1, 0, 0)
        Me.TableLayoutPanelPlus2.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TableLayoutPanelPlus2.Name = "TableLayoutPanelPlus2"
        Me.TableLayoutPanelPlus2.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.seethrough
        Me.TableLayoutPanelPlus2.skinElement = ownControls.skin.skinElements.OptionListBack
        Me.TableLayoutPanelPlus2.skinIndex = CType(1, Short)
        '
        'LabelProfesional1
        '
        resources.ApplyResources(Me.LabelProfesional1, "LabelProfesional1")
        Me.LabelProfesional1.BackColor = System.Drawing.Color.Transparent
        Me.LabelProfesional1.borderColor = System.Drawing.Color.Black
        Me.LabelProfesional1.corrigeFontPorResolucion = True
        Me.LabelProfesional1.custom_borderColor = System.Drawing.Color.Black
        Me.LabelProfesional1.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelProfesional1.custom_drawCustom = True
        Me.LabelProfesional1.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelProfesional1.drawShadow = True
        Me.LabelProfesional1.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelProfesional1.isButton = False
        Me.LabelProfesional1.isLightColor = True
        Me.LabelProfesional1.isPath = False
        Me.LabelProfesional1.Name = "LabelProfesional1"
        Me.LabelProfesional1.Shape = ownControls.labelPlus.shapes.rectangulo
        Me.LabelProfesional1.shapeEndControl = Nothing
        Me.LabelProfesional1.shapeStartControl = Nothing
        Me.LabelProfesional1.skinElement = ownControls.skin.skinElements.OptionListBack
        Me.LabelProfesional1.skinIndex = CType(1, Short)
        Me.LabelProfesional1.toolTip = Nothing
        Me.LabelProfesional1.tooltipAuto = False
        Me.LabelProfesional1.tooltipShow = False
        Me.LabelProfesional1.tooltipText = Nothing
        Me.LabelProfesional1.wordWrap = True
        '
        'LabelSelProfesional1
        '
        resources.ApplyResources(Me.LabelSelProfesional1, "LabelSelProfesional1")
        Me.LabelSelProfesional1.BackColor = System.Drawing.Color.Transparent
        Me.LabelSelProfesional1.borderColor = System.Drawing.Color.Black
        Me.LabelSelProfesional1.corrigeFontPorResolucion = True
        Me.LabelSelProfesional1.custom_borderColor = System.Drawing.Color.Black
        Me.LabelSelProfesional1.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelSelProfesional1.custom_drawCustom = True
        Me.LabelSelProfesional1.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelSelProfesional1.drawShadow = True
        Me.LabelSelProfesional1.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelSelProfesional1.isButton = False
        Me.LabelSelProfesional1.isLightColor = True
        Me.LabelSelProfesional1.isPath = False
        Me.LabelSelProfesional1.Name = "LabelSelProfesional1"
        Me.LabelSelProfesional1.Shape = ownControls.labelPlus.shapes.rectangulo
        Me.LabelSelProfesional1.shapeEndControl = Nothing
        Me.LabelSelProfesional1.shapeStartControl = Nothing
        Me.LabelSelProfesional1.skinElement = ownControls.skin.skinElements.FormBack
        Me.LabelSelProfesional1.skinIndex = CType(0, Short)
        Me.LabelSelProfesional1.toolTip = Nothing
        Me.LabelSelProfesional1.tooltipAuto = False
        Me.LabelSelProfesional1.tooltipShow = False
        Me.LabelSelProfesional1.tooltipText = Nothing
        Me.LabelSelProfesional1.wordWrap = True
        '
        'BotonProfesional
        '
        resources.ApplyResources(Me.BotonProfesional, "BotonProfesional")
        Me.BotonProfesional.BackColor = System.Drawing.Color.Transparent
        Me.BotonProfesional.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonProfesional.corrigeFontPorResolucion = True
        Me.BotonProfesional.custom_borderColor = System.Drawing.Color.Black
        Me.BotonProfesional.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonProfesional.custom_drawCustom = False
        Me.BotonProfesional.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonProfesional.DisabledColor = System.Drawing.Color.Gray
        Me.BotonProfesional.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonProfesional.FlatAppearance.BorderSize = 0
        Me.BotonProfesional.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonProfesional.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonProfesional.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonProfesional.flatAppearence_MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonProfesional.flatAppearence_MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonProfesional.Image = My.Resources.Resources.boton_flecha
        Me.BotonProfesional.isLightColor = True
        Me.BotonProfesional.Name = "BotonProfesional"
        Me.BotonProfesional.skinElement = ownControls.skin.skinElements.FormBack
        Me.BotonProfesional.skinIndex = CType(0, Short)
        Me.BotonProfesional.TabStop = False
        Me.BotonProfesional.toolTip = Nothing
        Me.BotonProfesional.tooltipAuto = False
        Me.BotonProfesional.tooltipShow = False
        Me.BotonProfesional.tooltipText = Nothing
        Me.BotonProfesional.UseVisualStyleBackColor = False
        '
        'BotonBorraProfesional
        '
        resources.ApplyResources(Me.BotonBorraProfesional, "BotonBorraProfesional")
        Me.BotonBorraProfesional.BackColor = System.Drawing.Color.Transparent
        Me.BotonBorraProfesional.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonBorraProfesional.corrigeFontPorResolucion = True
        Me.BotonBorraProfesional.custom_borderColor = System.Drawing.Color.Black
        Me.BotonBorraProfesional.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonBorraProfesional.custom_drawCustom = False
        Me.BotonBorraProfesional.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonBorraProfesional.DisabledColor = System.Drawing.Color.Gray
        Me.BotonBorraProfesional.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonBorraProfesional.FlatAppearance.BorderSize = 0
        Me.BotonBorraProfesional.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonBorraProfesional.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonBorraProfesional.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonBorraProfesional.flatAppearence_MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonBorraProfesional.flatAppearence_MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonBorraProfesional.Image = My.Resources.Resources.boton_cruz_small
        Me.BotonBorraProfesional.isLightColor = True
        Me.BotonBorraProfesional.Name = "BotonBorraProfesional"
        Me.BotonBorraProfesional.skinElement = ownControls.skin.skinElements.FormBack
        Me.BotonBorraProfesional.skinIndex = CType(0, Short)
        Me.BotonBorraProfesional.TabStop = False
        Me.BotonBorraProfesional.toolTip = Nothing
        Me.BotonBorraProfesional.tooltipAuto = False
        Me.BotonBorraProfesional.tooltipShow = False
        Me.BotonBorraProfesional.tooltipText = Nothing
        Me.BotonBorraProfesional.UseVisualStyleBackColor = False
        '
        'LabelProfesionales
        '
        resources.ApplyResources(Me.LabelProfesionales, "LabelProfesionales")
        Me.LabelProfesionales.BackColor = System.Drawing.Color.Transparent
        Me.LabelProfesionales.borderColor = System.Drawing.Color.Black
        Me.TableProfesional.SetColumnSpan(Me.LabelProfesionales, 3)
        Me.LabelProfesionales.corrigeFontPorResolucion = True
        Me.LabelProfesionales.custom_borderColor = System.Drawing.Color.Black
        Me.LabelProfesionales.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelProfesionales.custom_drawCustom = True
        Me.LabelProfesionales.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelProfesionales.drawShadow = True
        Me.LabelProfesionales.fillColor = System.Drawing.Color.RosyBrown
        Me.LabelProfesionales.isButton = False
        Me.LabelProfesionales.isLightColor = True
        Me.LabelProfesionales.isPath = False
        Me.LabelProfesionales.Name = "LabelProfesionales"
        Me.LabelProfesionales.Shape = ownControls.labelPlus.shapes.ramponegativo
        Me.LabelProfesionales.shapeEndControl = Nothing
        Me.LabelProfesionales.shapeStartControl = Nothing
        Me.LabelProfesionales.skinElement = ownControls.skin.skinElements.OptionListBack
        Me.LabelProfesionales.skinIndex = CType(2, Short)
        Me.LabelProfesionales.Tag = ""
        Me.LabelProfesionales.toolTip = Nothing
        Me.LabelProfesionales.tooltipAuto = False
        Me.LabelProfesionales.tooltipShow = False
        Me.LabelProfesionales.tooltipText = Nothing
        Me.LabelProfesionales.wordWrap = False
        '
        'TableHistoriaClinica
        '
        Me.TableHistoriaClinica.borderColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.TableHistoriaClinica, "TableHistoriaClinica")
        Me.TableHistoriaClinica.Controls.Add(Me.LabelTitulo4, 0, 0)
        Me.TableHistoriaClinica.Controls.Add(Me.ListHistoria, 0, 1)
        Me.TableHistoriaClinica.fillColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TableHistoriaClinica.Name = "TableHistoriaClinica"
        Me.TableU1.SetRowSpan(Me.TableHistoriaClinica, 2)
        Me.TableHistoriaClinica.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.seethrough
        Me.TableHistoriaClinica.skinElement = ownControls.skin.skinElements.FormPanels
        Me.TableHistoriaClinica.skinIndex = CType(0, Short)
        '
        'LabelTitulo4
        '
        resources.ApplyResources(Me.LabelTitulo4, "LabelTitulo4")
        Me.LabelTitulo4.BackColor = System.Drawing.Color.Transparent
        Me.LabelTitulo4.borderColor = System.Drawing.Color.Black
        Me.TableHistoriaClinica.SetColumnSpan(Me.LabelTitulo4, 2)
        Me.LabelTitulo4.corrigeFontPorResolucion = True
        Me.LabelTitulo4.custom_borderColor = System.Drawing.Color.Black
        Me.LabelTitulo4.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelTitulo4.custom_drawCustom = True
        Me.LabelTitulo4.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelTitulo4.drawShadow = True
        Me.LabelTitulo4.fillColor = System.Drawing.Color.RosyBrown
        Me.LabelTitulo4.isButton = False
        Me.LabelTitulo4.isLightColor = True
        Me.LabelTitulo4.isPath = False
        Me.LabelTitulo4.Name = "LabelTitulo4"
        Me.LabelTitulo4.Shape = ownControls.labelPlus.shapes.ramponegativo
        Me.LabelTitulo4.shapeEndControl = Nothing
        Me.LabelTitulo4.shapeStartControl = Nothing
        Me.LabelTitulo4.skinElement = ownControls.skin.skinElements.OptionListBack
        Me.LabelTitulo4.skinIndex = CType(2, Short)
        Me.LabelTitulo4.Tag = ""
        Me.LabelTitulo4.toolTip = Nothing
        Me.LabelTitulo4.tooltipAuto = False
        Me.LabelTitulo4.tooltipShow = False
        Me.LabelTitulo4.tooltipText = Nothing
        Me.LabelTitulo4.wordWrap = False
        '
        'ListHistoria
        '
        Me.ListHistoria.BackColor = System.Drawing.Color.White
        Me.ListHistoria.BackColor2 = System.Drawing.Color.Thistle
        Me.ListHistoria.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListHistoria.CausesValidation = False
        Me.TableHistoriaClinica.SetColumnSpan(Me.ListHistoria, 2)
        Me.ListHistoria.corrigeFontPorResolucion = True
        resources.ApplyResources(Me.ListHistoria, "ListHistoria")
        Me.ListHistoria.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.ListHistoria.EditMode = False
        Me.ListHistoria.MuestraColor = False
        Me.ListHistoria.Name = "ListHistoria"
        Me.ListHistoria.ResaltaTitulo = True
        Me.ListHistoria.SelectColor = System.Drawing.Color.CornflowerBlue
        Me.ListHistoria.ShowSelect = False
        Me.ListHistoria.skinElement = ownControls.skin.skinElements.OptionsListBox
        Me.ListHistoria.skinIndex = CType(0, Short)
        '
        'TableMotivosEstudio
        '
        Me.TableMotivosEstudio.borderColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.TableMotivosEstudio, "TableMotivosEstudio")
        Me.TableMotivosEstudio.Controls.Add(Me.LabelTitulo3, 0, 0)
        Me.TableMotivosEstudio.Controls.Add(Me.TextMotivos, 0, 1)
        Me.TableMotivosEstudio.fillColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TableMotivosEstudio.Name = "TableMotivosEstudio"
        Me.TableMotivosEstudio.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.seethrough
        Me.TableMotivosEstudio.skinElement = ownControls.skin.skinElements.FormPanels
        Me.TableMotivosEstudio.skinIndex = CType(0, Short)
        '
        'LabelTitulo3
        '
        resources.ApplyResources(Me.LabelTitulo3, "LabelTitulo3")
        Me.LabelTitulo3.BackColor = System.Drawing.Color.Transparent
        Me.LabelTitulo3.borderColor = System.Drawing.Color.Black
        Me.TableMotivosEstudio.SetColumnSpan(Me.LabelTitulo3, 2)
        Me.LabelTitulo3.corrigeFontPorResolucion = True
        Me.LabelTitulo3.custom_borderColor = System.Drawing.Color.Black
        Me.LabelTitulo3.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelTitulo3.custom_drawCustom = True
        Me.LabelTitulo3.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelTitulo3.drawShadow = True
        Me.LabelTitulo3.fillColor = System.Drawing.Color.RosyBrown
        Me.LabelTitulo3.isButton = False
        Me.LabelTitulo3.isLightColor = True
        Me.LabelTitulo3.isPath = False
        Me.LabelTitulo3.Name = "LabelTitulo3"
        Me.LabelTitulo3.Shape = ownControls.labelPlus.shapes.ramponegativo
        Me.LabelTitulo3.shapeEndControl = Nothing
        Me.LabelTitulo3.shapeStartControl = Nothing
        Me.LabelTitulo3.skinElement = ownControls.skin.skinElements.OptionListBack
        Me.LabelTitulo3.skinIndex = CType(2, Short)
        Me.LabelTitulo3.Tag = ""
        Me.LabelTitulo3.toolTip = Nothing
        Me.LabelTitulo3.tooltipAuto = False
        Me.LabelTitulo3.tooltipShow = False
        Me.LabelTitulo3.tooltipText = Nothing
        Me.LabelTitulo3.wordWrap = False
        '
        'TextMotivos
        '
        Me.TextMotivos.BackColor = System.Drawing.Color.White
        Me.TextMotivos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TableMotivosEstudio.SetColumnSpan(Me.TextMotivos, 2)
        resources.ApplyResources(Me.TextMotivos, "TextMotivos")
        Me.TextMotivos.Name = "TextMotivos"
        '
        'TableOpcionesCuestionario
        '
        Me.TableOpcionesCuestionario.borderColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.TableOpcionesCuestionario, "TableOpcionesCuestionario")
        Me.TableOpcionesCuestionario.Controls.Add(Me.TabOpciones, 0, 1)
        Me.TableOpcionesCuestionario.Controls.Add(Me.LabelTitulo2, 0, 0)
        Me.TableOpcionesCuestionario.Controls.Add(Me.BotonAgregaItem, 0, 2)
        Me.TableOpcionesCuestionario.fillColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TableOpcionesCuestionario.Name = "TableOpcionesCuestionario"
        Me.TableOpcionesCuestionario.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.seethrough
        Me.TableOpcionesCuestionario.skinElement = ownControls.skin.skinElements.FormPanels
        Me.TableOpcionesCuestionario.skinIndex = CType(0, Short)
        '
        'TabOpciones
        '
        Me.TabOpciones.Appearance = Dotnetrix.Controls.TabAppearanceEX.Flat
        Me.TableOpcionesCuestionario.SetColumnSpan(Me.TabOpciones, 2)
        Me.TabOpciones.Controls.Add(Me.TabPageOpciones)
        resources.ApplyResources(Me.TabOpciones, "TabOpciones")
        Me.TabOpciones.HotColor = System.Drawing.Color.SteelBlue
        Me.TabOpciones.HotTrack = True
        Me.TabOpciones.Multiline = True
        Me.TabOpciones.Name = "TabOpciones"
        Me.TabOpciones.SelectedIndex = 0
        Me.TabOpciones.SelectedTabColor = System.Drawing.Color.Transparent
        Me.TabOpciones.SelectedTabFontStyle = System.Drawing.FontStyle.Bold
        Me.TabOpciones.TabColor = System.Drawing.Color.Transparent
        Me.TabOpciones.TabStop = False
        Me.TabOpciones.UseVisualStyles = False
        '
        'TabPageOpciones
        '
        Me.TabPageOpciones.Controls.Add(Me.ListOpciones)
        resources.ApplyResources(Me.TabPageOpciones, "TabPageOpciones")
        Me.TabPageOpciones.Name = "TabPageOpciones"
        '
        'ListOpciones
        '
        Me.ListOpciones.BackColor = System.Drawing.Color.White
        Me.ListOpciones.BackColor2 = System.Drawing.Color.Thistle
        Me.ListOpciones.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListOpciones.CausesValidation = False
        Me.ListOpciones.corrigeFontPorResolucion = True
        resources.ApplyResources(Me.ListOpciones, "ListOpciones")
        Me.ListOpciones.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.ListOpciones.EditMode = False
        Me.ListOpciones.MuestraColor = False
        Me.ListOpciones.Name = "ListOpciones"
        Me.ListOpciones.ResaltaTitulo = False
        Me.ListOpciones.SelectColor = System.Drawing.Color.CornflowerBlue
        Me.ListOpciones.ShowSelect = True
        Me.ListOpciones.skinElement = ownControls.skin.skinElements.OptionsListBox
        Me.ListOpciones.skinIndex = CType(0, Short)
        '
        'LabelTitulo2
        '
        resources.ApplyResources(Me.LabelTitulo2, "LabelTitulo2")
        Me.LabelTitulo2.BackColor = System.Drawing.Color.Transparent
        Me.LabelTitulo2.borderColor = System.Drawing.Color.Black
        Me.TableOpcionesCuestionario.SetColumnSpan(Me.LabelTitulo2, 2)
        Me.LabelTitulo2.corrigeFontPorResolucion = True
        Me.LabelTitulo2.custom_borderColor = System.Drawing.Color.Black
        Me.LabelTitulo2.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelTitulo2.custom_drawCustom = True
        Me.LabelTitulo2.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelTitulo2.drawShadow = True
        Me.LabelTitulo2.fillColor = System.Drawing.Color.RosyBrown
        Me.LabelTitulo2.isButton = False
        Me.LabelTitulo2.isLightColor = True
        Me.LabelTitulo2.isPath = False
        Me.LabelTitulo2.Name = "LabelTitulo2"
        Me.LabelTitulo2.Shape = ownControls.labelPlus.shapes.ramponegativo
        Me.LabelTitulo2.shapeEndControl = Nothing
        Me.LabelTitulo2.shapeStartControl = Nothing
        Me.LabelTitulo2.skinElement = ownControls.skin.skinElements.OptionListBack
        Me.LabelTitulo2.skinIndex = CType(2, Short)
        Me.LabelTitulo2.Tag = ""
        Me.LabelTitulo2.toolTip = Nothing
        Me.LabelTitulo2.tooltipAuto = False
        Me.LabelTitulo2.tooltipShow = False
        Me.LabelTitulo2.tooltipText = Nothing
        Me.LabelTitulo2.wordWrap = False
        '
        'BotonAgregaItem
        '
        Me.BotonAgregaItem.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BotonAgregaItem, "BotonAgregaItem")
        Me.BotonAgregaItem.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonAgregaItem.corrigeFontPorResolucion = True
        Me.BotonAgregaItem.custom_borderColor = System.Drawing.Color.Black
        Me.BotonAgregaItem.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonAgregaItem.custom_drawCustom = False
        Me.BotonAgregaItem.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonAgregaItem.DisabledColor = System.Drawing.Color.Gray
        Me.BotonAgregaItem.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonAgregaItem.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonAgregaItem.flatAppearence_MouseDownBackColor = System.Drawing.Color.Empty
        Me.BotonAgregaItem.flatAppearence_MouseOverBackColor = System.Drawing.Color.Empty
        Me.BotonAgregaItem.isLightColor = True
        Me.BotonAgregaItem.Name = "BotonAgregaItem"
        Me.BotonAgregaItem.skinElement = ownControls.skin.skinElements.FormBack
        Me.BotonAgregaItem.skinIndex = CType(0, Short)
        Me.BotonAgregaItem.TabStop = False
        Me.BotonAgregaItem.toolTip = Nothing
        Me.BotonAgregaItem.tooltipAuto = False
        Me.BotonAgregaItem.tooltipShow = False
        Me.BotonAgregaItem.tooltipText = Nothing
        Me.BotonAgregaItem.UseVisualStyleBackColor = False
        '
        'TableInformacion
        '
        Me.TableInformacion.borderColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.TableInformacion, "TableInformacion")
        Me.TableInformacion.Controls.Add(Me.BotonPaciente, 1, 1)
        Me.TableInformacion.Controls.Add(Me.LabelInformacion, 0, 0)
        Me.TableInformacion.Controls.Add(Me.ListPaciente, 0, 2)
        Me.TableInformacion.Controls.Add(Me.TableLayoutPanelPlus1, 0, 1)
        Me.TableInformacion.fillColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TableInformacion.Name = "TableInformacion"
        Me.TableU1.SetRowSpan(Me.TableInformacion, 3)
        Me.TableInformacion.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.seethrough
        Me.TableInformacion.skinElement = ownControls.skin.skinElements.FormPanels
        Me.TableInformacion.skinIndex = CType(0, Short)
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
        Me.BotonPaciente.Image = My.Resources.Resources.boton_flecha
        Me.BotonPaciente.isLightColor = True
        Me.BotonPaciente.Name = "BotonPaciente"
        Me.BotonPaciente.skinElement = ownControls.skin.skinElements.FormBack
        Me.BotonPaciente.skinIndex = CType(0, Short)
        Me.BotonPaciente.TabStop = False
        Me.BotonPaciente.toolTip = Nothing
        Me.BotonPaciente.tooltipAuto = False
        Me.BotonPaciente.tooltipShow = False
        Me.BotonPaciente.tooltipText = Nothing
        Me.BotonPaciente.UseVisualStyleBackColor = False
        '
        'LabelInformacion
        '
        resources.ApplyResources(Me.LabelInformacion, "LabelInformacion")
        Me.LabelInformacion.BackColor = System.Drawing.Color.Transparent
        Me.LabelInformacion.borderColor = System.Drawing.Color.Black
        Me.TableInformacion.SetColumnSpan(Me.LabelInformacion, 2)
        Me.LabelInformacion.corrigeFontPorResolucion = True
        Me.LabelInformacion.custom_borderColor = System.Drawing.Color.Black
        Me.LabelInformacion.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelInformacion.custom_drawCustom = True
        Me.LabelInformacion.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelInformacion.drawShadow = True
        Me.LabelInformacion.fillColor = System.Drawing.Color.RosyBrown
        Me.LabelInformacion.isButton = False
        Me.LabelInformacion.isLightColor = True
        Me.LabelInformacion.isPath = False
        Me.LabelInformacion.Name = "LabelInformacion"
        Me.LabelInformacion.Shape = ownControls.labelPlus.shapes.ramponegativo
        Me.LabelInformacion.shapeEndControl = Nothing
        Me.LabelInformacion.shapeStartControl = Nothing
        Me.LabelInformacion.skinElement = ownControls.skin.skinElements.OptionListBack
        Me.LabelInformacion.skinIndex = CType(2, Short)
        Me.LabelInformacion.Tag = ""
        Me.LabelInformacion.toolTip = Nothing
        Me.LabelInformacion.tooltipAuto = False
        Me.LabelInformacion.tooltipShow = False
        Me.LabelInformacion.tooltipText = Nothing
        Me.LabelInformacion.wordWrap = False
        '
        'ListPaciente
        '
        Me.ListPaciente.BackColor = System.Drawing.Color.White
        Me.ListPaciente.BackColor2 = System.Drawing.Color.Thistle
        Me.ListPaciente.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListPaciente.CausesValidation = False
        Me.TableInformacion.SetColumnSpan(Me.ListPaciente, 2)
        Me.ListPaciente.corrigeFontPorResolucion = True
        resources.ApplyResources(Me.ListPaciente, "ListPaciente")
        Me.ListPaciente.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.ListPaciente.EditMode = False
        Me.ListPaciente.MuestraColor = False
        Me.ListPaciente.Name = "ListPaciente"
        Me.ListPaciente.ResaltaTitulo = True
        Me.ListPaciente.SelectColor = System.Drawing.Color.CornflowerBlue
        Me.ListPaciente.ShowSelect = True
        Me.ListPaciente.skinElement = ownControls.skin.skinElements.OptionsListBox
        Me.ListPaciente.skinIndex = CType(0, Short)
        '
        'TableLayoutPanelPlus1
        '
        resources.ApplyResources(Me.TableLayoutPanelPlus1, "TableLayoutPanelPlus1")
        Me.TableLayoutPanelPlus1.borderColor = System.Drawing.Color.Black
        Me.TableLayoutPanelPlus1.Controls.Add(Me.LabelPaciente, 3, 0)
        Me.TableLayoutPanelPlus1.Controls.Add(Me.LabelSelPaciente, 0, 0)
        Me.TableLayoutPanelPlus1.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TableLayoutPanelPlus1.Name = "TableLayoutPanelPlus1"
        Me.TableLayoutPanelPlus1.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.seethrough
        Me.TableLayoutPanelPlus1.skinElement = ownControls.skin.skinElements.OptionListBack
        Me.TableLayoutPanelPlus1.skinIndex = CType(1, Short)
        '
        'LabelPaciente
        '
        resources.ApplyResources(Me.LabelPaciente, "LabelPaciente")
        Me.LabelPaciente.BackColor = System.Drawing.Color.Transparent
        Me.LabelPaciente.borderColor = System.Drawing.Color.Black
        Me.LabelPaciente.corrigeFontPorResolucion = True
        Me.LabelPaciente.custom_borderColor = System.Drawing.Color.Black
        Me.LabelPaciente.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelPaciente.custom_drawCustom = True
        Me.LabelPaciente.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelPaciente.drawShadow = True
        Me.LabelPaciente.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelPaciente.isButton = False
        Me.LabelPaciente.isLightColor = True
        Me.LabelPaciente.isPath = False
        Me.LabelPaciente.Name = "LabelPaciente"
        Me.LabelPaciente.Shape = ownControls.labelPlus.shapes.rectangulo
        Me.LabelPaciente.shapeEndControl = Nothing
        Me.LabelPaciente.shapeStartControl = Nothing
        Me.LabelPaciente.skinElement = ownControls.skin.skinElements.OptionListBack
        Me.LabelPaciente.skinIndex = CType(1, Short)
        Me.LabelPaciente.toolTip = Nothing
        Me.LabelPaciente.tooltipAuto = False
        Me.LabelPaciente.tooltipShow = False
        Me.LabelPaciente.tooltipText = Nothing
        Me.LabelPaciente.wordWrap = True
        '
        'LabelSelPaciente
        '
        resources.ApplyResources(Me.LabelSelPaciente, "LabelSelPaciente")
        Me.LabelSelPaciente.BackColor = System.Drawing.Color.Transparent
        Me.LabelSelPaciente.borderColor = System.Drawing.Color.Black
        Me.LabelSelPaciente.corrigeFontPorResolucion = True
        Me.LabelSelPaciente.custom_borderColor = System.Drawing.Color.Black
        Me.LabelSelPaciente.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelSelPaciente.custom_drawCustom = True
        Me.LabelSelPaciente.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelSelPaciente.drawShadow = True
        Me.LabelSelPaciente.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelSelPaciente.isButton = False
        Me.LabelSelPaciente.isLightColor = True
        Me.LabelSelPaciente.isPath = False
        Me.LabelSelPaciente.Name = "LabelSelPaciente"
        Me.LabelSelPaciente.Shape = ownControls.labelPlus.shapes.rectangulo
        Me.LabelSelPaciente.shapeEndControl = Nothing
        Me.LabelSelPaciente.shapeStartControl = Nothing
        Me.LabelSelPaciente.skinElement = ownControls.skin.skinElements.FormBack
        Me.LabelSelPaciente.skinIndex = CType(0, Short)
        Me.LabelSelPaciente.toolTip = Nothing
        Me.LabelSelPaciente.tooltipAuto = False
        Me.LabelSelPaciente.tooltipShow = False
        Me.LabelSelPaciente.tooltipText = Nothing
        Me.LabelSelPaciente.wordWrap = True
        '
        'TableCuestionario
        '
        Me.TableCuestionario.borderColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.TableCuestionario, "TableCuestionario")
        Me.TableCuestionario.Controls.Add(Me.LabelTitulo1, 0, 0)
        Me.TableCuestionario.Controls.Add(Me.TabCuestionario, 0, 1)
        Me.TableCuestionario.Controls.Add(Me.BotonBorraItem, 1, 2)
        Me.TableCuestionario.Controls.Add(Me.BotonEditaItem, 0, 2)
        Me.TableCuestionario.fillColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TableCuestionario.Name = "TableCuestionario"
        Me.TableCuestionario.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.seethrough
        Me.TableCuestionario.skinElement = ownControls.skin.skinElements.FormPanels
        Me.TableCuestionario.skinIndex = CType(0, Short)
        '
        'LabelTitulo1
        '
        resources.ApplyResources(Me.LabelTitulo1, "LabelTitulo1")
        Me.LabelTitulo1.BackColor = System.Drawing.Color.Transparent
        Me.LabelTitulo1.borderColor = System.Drawing.Color.Black
        Me.TableCuestionario.SetColumnSpan(Me.LabelTitulo1, 2)
        Me.LabelTitulo1.corrigeFontPorResolucion = True
        Me.LabelTitulo1.custom_borderColor = System.Drawing.Color.Black
        Me.LabelTitulo1.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelTitulo1.custom_drawCustom = True
        Me.LabelTitulo1.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelTitulo1.drawShadow = True
        Me.LabelTitulo1.fillColor = System.Drawing.Color.RosyBrown
        Me.LabelTitulo1.isButton = False
        Me.LabelTitulo1.isLightColor = True
        Me.LabelTitulo1.isPath = False
        Me.LabelTitulo1.Name = "LabelTitulo1"
        Me.LabelTitulo1.Shape = ownControls.labelPlus.shapes.ramponegativo
        Me.LabelTitulo1.shapeEndControl = Nothing
        Me.LabelTitulo1.shapeStartControl = Nothing
        Me.LabelTitulo1.skinElement = ownControls.skin.skinElements.OptionListBack
        Me.LabelTitulo1.skinIndex = CType(2, Short)
        Me.LabelTitulo1.Tag = ""
        Me.LabelTitulo1.toolTip = Nothing
        Me.LabelTitulo1.tooltipAuto = False
        Me.LabelTitulo1.tooltipShow = False
        Me.LabelTitulo1.tooltipText = Nothing
        Me.LabelTitulo1.wordWrap = False
        '
        'TabCuestionario
        '
        Me.TabCuestionario.Appearance = Dotnetrix.Controls.TabAppearanceEX.Flat
        Me.TableCuestionario.SetColumnSpan(Me.TabCuestionario, 2)
        Me.TabCuestionario.Controls.Add(Me.TabPaciente)
        Me.TabCuestionario.Controls.Add(Me.TabMedicacion)
        Me.TabCuestionario.Controls.Add(Me.TabAntecedentes)
        resources.ApplyResources(Me.TabCuestionario, "TabCuestionario")
        Me.TabCuestionario.HotColor = System.Drawing.Color.SteelBlue
        Me.TabCuestionario.HotTrack = True
        Me.TabCuestionario.Multiline = True
        Me.TabCuestionario.Name = "TabCuestionario"
        Me.TabCuestionario.SelectedIndex = 0
        Me.TabCuestionario.SelectedTabColor = System.Drawing.Color.Transparent
        Me.TabCuestionario.SelectedTabFontStyle = System.Drawing.FontStyle.Bold
        Me.TabCuestionario.TabColor = System.Drawing.Color.Transparent
        Me.TabCuestionario.TabStop = False
        Me.TabCuestionario.UseVisualStyles = False
        '
        'TabPaciente
        '
        Me.TabPaciente.Controls.Add(Me.ListDatosPaciente)
        resources.ApplyResources(Me.TabPaciente, "TabPaciente")
        Me.TabPaciente.Name = "TabPaciente"
        '
        'ListDatosPaciente
        '
        Me.ListDatosPaciente.BackColor = System.Drawing.Color.White
        Me.ListDatosPaciente.BackColor2 = System.Drawing.Color.Thistle
        Me.ListDatosPaciente.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListDatosPaciente.CausesValidation = False
        Me.ListDatosPaciente.corrigeFontPorResolucion = True
        resources.ApplyResources(Me.ListDatosPaciente, "ListDatosPaciente")
        Me.ListDatosPaciente.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.ListDatosPaciente.EditMode = False
        Me.ListDatosPaciente.MuestraColor = False
        Me.ListDatosPaciente.Name = "ListDatosPaciente"
        Me.ListDatosPaciente.ResaltaTitulo = False
        Me.ListDatosPaciente.SelectColor = System.Drawing.Color.CornflowerBlue
        Me.ListDatosPaciente.ShowSelect = True
        Me.ListDatosPaciente.skinElement = ownControls.skin.skinElements.OptionsListBox
        Me.ListDatosPaciente.skinIndex = CType(0, Short)
        '
        'TabMedicacion
        '
        Me.TabMedicacion.Controls.Add(Me.ListMedicacion)
        resources.ApplyResources(Me.TabMedicacion, "TabMedicacion")
        Me.TabMedicacion.Name = "TabMedicacion"
        '
        'ListMedicacion
        '
        Me.ListMedicacion.BackColor = System.Drawing.Color.White
        Me.ListMedicacion.BackColor2 = System.Drawing.Color.Thistle
        Me.ListMedicacion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListMedicacion.CausesValidation = False
        Me.ListMedicacion.corrigeFontPorResolucion = True
        resources.ApplyResources(Me.ListMedicacion, "ListMedicacion")
        Me.ListMedicacion.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.ListMedicacion.EditMode = False
        Me.ListMedicacion.MuestraColor = False
        Me.ListMedicacion.Name = "ListMedicacion"
        Me.ListMedicacion.ResaltaTitulo = False
        Me.ListMedicacion.SelectColor = System.Drawing.Color.CornflowerBlue
        Me.ListMedicacion.ShowSelect = True
        Me.ListMedicacion.skinElement = ownControls.skin.skinElements.OptionsListBox
        Me.ListMedicacion.skinIndex = CType(0, Short)
        '
        'TabAntecedentes
        '
        Me.TabAntecedentes.Controls.Add(Me.ListAntecedentes)
        resources.ApplyResources(Me.TabAntecedentes, "TabAntecedentes")
        Me.TabAntecedentes.Name = "TabAntecedentes"
        '
        'ListAntecedentes
        '
        Me.ListAntecedentes.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.ListAntecedentes.BackColor2 = System.Drawing.Color.Thistle
        Me.ListAntecedentes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListAntecedentes.CausesValidation = False
        Me.ListAntecedentes.corrigeFontPorResolucion = True
        resources.ApplyResources(Me.ListAntecedentes, "ListAntecedentes")
        Me.ListAntecedentes.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.ListAntecedentes.EditMode = False
        Me.ListAntecedentes.MuestraColor = False
        Me.ListAntecedentes.Name = "ListAntecedentes"
        Me.ListAntecedentes.ResaltaTitulo = False
        Me.ListAntecedentes.SelectColor = System.Drawing.Color.CornflowerBlue
        Me.ListAntecedentes.ShowSelect = True
        Me.ListAntecedentes.skinElement = ownControls.skin.skinElements.OptionsListBox
        Me.ListAntecedentes.skinIndex = CType(0, Short)
        '
        'BotonBorraItem
        '
        Me.BotonBorraItem.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BotonBorraItem, "BotonBorraItem")
        Me.BotonBorraItem.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonBorraItem.corrigeFontPorResolucion = True
        Me.BotonBorraItem.custom_borderColor = System.Drawing.Color.Black
        Me.BotonBorraItem.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonBorraItem.custom_drawCustom = False
        Me.BotonBorraItem.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonBorraItem.DisabledColor = System.Drawing.Color.Gray
        Me.BotonBorraItem.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonBorraItem.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonBorraItem.flatAppearence_MouseDownBackColor = System.Drawing.Color.Empty
        Me.BotonBorraItem.flatAppearence_MouseOverBackColor = System.Drawing.Color.Empty
        Me.BotonBorraItem.isLightColor = True
        Me.BotonBorraItem.Name = "BotonBorraItem"
        Me.BotonBorraItem.skinElement = ownControls.skin.skinElements.FormBack
        Me.BotonBorraItem.skinIndex = CType(0, Short)
        Me.BotonBorraItem.TabStop = False
        Me.BotonBorraItem.toolTip = Nothing
        Me.BotonBorraItem.tooltipAuto = False
        Me.BotonBorraItem.tooltipShow = False
        Me.BotonBorraItem.tooltipText = Nothing
        Me.BotonBorraItem.UseVisualStyleBackColor = False
        '
        'BotonEditaItem
        '
        Me.BotonEditaItem.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BotonEditaItem, "BotonEditaItem")
        Me.BotonEditaItem.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonEditaItem.corrigeFontPorResolucion = True
        Me.BotonEditaItem.custom_borderColor = System.Drawing.Color.Black
        Me.BotonEditaItem.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonEditaItem.custom_drawCustom = False
        Me.BotonEditaItem.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonEditaItem.DisabledColor = System.Drawing.Color.Gray
        Me.BotonEditaItem.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonEditaItem.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonEditaItem.flatAppearence_MouseDownBackColor = System.Drawing.Color.Empty
        Me.BotonEditaItem.flatAppearence_MouseOverBackColor = System.Drawing.Color.Empty
        Me.BotonEditaItem.isLightColor = True
        Me.BotonEditaItem.Name = "BotonEditaItem"
        Me.BotonEditaItem.skinElement = ownControls.skin.skinElements.FormBack
        Me.BotonEditaItem.skinIndex = CType(0, Short)
        Me.BotonEditaItem.TabStop = False
        Me.BotonEditaItem.toolTip = Nothing
        Me.BotonEditaItem.tooltipAuto = False
        Me.BotonEditaItem.tooltipShow = False
        Me.BotonEditaItem.tooltipText = Nothing
        Me.BotonEditaItem.UseVisualStyleBackColor = False
        '
        'TableBotonera
        '
        resources.ApplyResources(Me.TableBotonera, "TableBotonera")
        Me.TableBotonera.BackgroundImage = My.Resources.Resources.bitmap_barra_botones
        Me.TableBotonera.borderColor = System.Drawing.SystemColors.ActiveBorder
        Me.TableFondo.SetColumnSpan(Me.TableBotonera, 9)
        Me.TableBotonera.Controls.Add(Me.BotonComenzar, 2, 0)
        Me.TableBotonera.Controls.Add(Me.BotonSalir, 5, 0)
        Me.TableBotonera.Controls.Add(Me.BotonGuardar, 1, 0)
        Me.TableBotonera.Controls.Add(Me.BotonVolver, 0, 0)
        Me.TableBotonera.fillColor = System.Drawing.SystemColors.Control
        Me.TableBotonera.Name = "TableBotonera"
        Me.TableBotonera.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.Rectangle
        Me.TableBotonera.skinElement = ownControls.skin.skinElements.FormBack
        Me.TableBotonera.skinIndex = CType(0, Short)
        '
        'BotonComenzar
        '
        resources.ApplyResources(Me.BotonComenzar, "BotonComenzar")
        Me.BotonComenzar.BackColor = System.Drawing.Color.Transparent
        Me.BotonComenzar.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonComenzar.corrigeFontPorResolucion = True
        Me.BotonComenzar.custom_borderColor = System.Drawing.Color.Black
        Me.BotonComenzar.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonComenzar.custom_drawCustom = False
        Me.BotonComenzar.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonComenzar.DisabledColor = System.Drawing.Color.Gray
        Me.BotonComenzar.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonComenzar.FlatAppearance.BorderSize = 0
        Me.BotonComenzar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonComenzar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonComenzar.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonComenzar.flatAppearence_MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonComenzar.flatAppearence_MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonComenzar.Image = My.Resources.Resources.boton_next
        Me.BotonComenzar.isLightColor = True
        Me.BotonComenzar.Name = "BotonComenzar"
        Me.BotonComenzar.skinElement = ownControls.skin.skinElements.FormBack
        Me.BotonComenzar.skinIndex = CType(0, Short)
        Me.BotonComenzar.TabStop = False
        Me.BotonComenzar.toolTip = Nothing
        Me.BotonComenzar.tooltipAuto = False
        Me.BotonComenzar.tooltipShow = False
        Me.BotonComenzar.tooltipText = Nothing
        Me.BotonComenzar.UseVisualStyleBackColor = False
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
        Me.BotonSalir.skinElement = ownControls.skin.skinElements.FormBack
        Me.BotonSalir.skinIndex = CType(0, Short)
        Me.BotonSalir.TabStop = False
        Me.BotonSalir.toolTip = Nothing
        Me.BotonSalir.tooltipAuto = False
        Me.BotonSalir.tooltipShow = False
        Me.BotonSalir.tooltipText = Nothing
        Me.BotonSalir.UseVisualStyleBackColor = False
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
        Me.BotonGuardar.FlatAppearance.BorderSize = 0
        Me.BotonGuardar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonGuardar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonGuardar.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonGuardar.flatAppearence_MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonGuardar.flatAppearence_MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonGuardar.Image = My.Resources.Resources.boton_save
        Me.BotonGuardar.isLightColor = True
        Me.BotonGuardar.Name = "BotonGuardar"
        Me.BotonGuardar.skinElement = ownControls.skin.skinElements.FormBack
        Me.BotonGuardar.skinIndex = CType(0, Short)
        Me.BotonGuardar.TabStop = False
        Me.BotonGuardar.toolTip = Nothing
        Me.BotonGuardar.tooltipAuto = False
        Me.BotonGuardar.tooltipShow = False
        Me.BotonGuardar.tooltipText = Nothing
        Me.BotonGuardar.UseVisualStyleBackColor = False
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
        Me.BotonVolver.skinElement = ownControls.skin.skinElements.FormBack
        Me.BotonVolver.skinIndex = CType(0, Short)
        Me.BotonVolver.TabStop = False
        Me.BotonVolver.toolTip = Nothing
        Me.BotonVolver.tooltipAuto = False
        Me.BotonVolver.tooltipShow = False
        Me.BotonVolver.tooltipText = Nothing
        Me.BotonVolver.UseVisualStyleBackColor = False
        '
        'FormNuevoEstudio
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableFondo)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Moveable = False
        Me.Name = "FormNuevoEstudio"
        Me.Opacity = 0.0R
        Me.ShowInTaskbar = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TableFondo.ResumeLayout(False)
        Me.TableFondo.PerformLayout()
        Me.TableU1.ResumeLayout(False)
        Me.TableU1.PerformLayout()
        Me.TableProfesional.ResumeLayout(False)
        Me.TableProfesional.PerformLayout()
        Me.TableLayoutPanelPlus2.ResumeLayout(False)
        Me.TableHistoriaClinica.ResumeLayout(False)
        Me.TableMotivosEstudio.ResumeLayout(False)
        Me.TableMotivosEstudio.PerformLayout()
        Me.TableOpcionesCuestionario.ResumeLayout(False)
        Me.TabOpciones.ResumeLayout(False)
        Me.TabPageOpciones.ResumeLayout(False)
        Me.TableInformacion.ResumeLayout(False)
        Me.TableInformacion.PerformLayout()
        Me.TableLayoutPanelPlus1.ResumeLayout(False)
        Me.TableCuestionario.ResumeLayout(False)
        Me.TabCuestionario.ResumeLayout(False)
        Me.TabPaciente.ResumeLayout(False)
        Me.TabMedicacion.ResumeLayout(False)
        Me.TabAntecedentes.ResumeLayout(False)
        Me.TableBotonera.ResumeLayout(False)
        Me.TableBotonera.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableFondo As ownControls.tableLayoutPanelPlus
    Friend WithEvents TableBotonera As ownControls.tableLayoutPanelPlus
    Friend WithEvents TableU1 As ownControls.tableLayoutPanelPlus
    Friend WithEvents TableInformacion As ownControls.tableLayoutPanelPlus
    Friend WithEvents LabelSelPaciente As ownControls.labelPlus
    Friend WithEvents BotonPaciente As ownControls.buttonPlus
    Friend WithEvents LabelInformacion As ownControls.labelPlus
    Friend WithEvents TableOpcionesCuestionario As ownControls.tableLayoutPanelPlus
    Friend WithEvents TableCuestionario As ownControls.tableLayoutPanelPlus
    Friend WithEvents TableHistoriaClinica As ownControls.tableLayoutPanelPlus
    Friend WithEvents TableMotivosEstudio As ownControls.tableLayoutPanelPlus
    Friend WithEvents ListHistoria As ownControls.listboxPlus
    Friend WithEvents LabelTitulo4 As ownControls.labelPlus
    Friend WithEvents LabelTitulo3 As ownControls.labelPlus
    Friend WithEvents LabelTitulo2 As ownControls.labelPlus
    Friend WithEvents LabelTitulo1 As ownControls.labelPlus
    Friend WithEvents TextMotivos As System.Windows.Forms.TextBox
    Friend WithEvents TabCuestionario As Dotnetrix.Controls.TabControlEX
    Friend WithEvents TabMedicacion As Dotnetrix.Controls.TabPageEX
    Friend WithEvents TabAntecedentes As Dotnetrix.Controls.TabPageEX
    Friend WithEvents ListAntecedentes As ownControls.listboxPlus
    Friend WithEvents BotonBorraItem As ownControls.buttonPlus
    Friend WithEvents BotonEditaItem As ownControls.buttonPlus
    Friend WithEvents BotonAgregaItem As ownControls.buttonPlus
    Friend WithEvents TabOpciones As Dotnetrix.Controls.TabControlEX
    Friend WithEvents TabPageOpciones As Dotnetrix.Controls.TabPageEX
    Friend WithEvents ListOpciones As ownControls.listboxPlus
    Friend WithEvents ListPaciente As ownControls.listboxPlus
    Friend WithEvents TabPaciente As Dotnetrix.Controls.TabPageEX
    Friend WithEvents ListDatosPaciente As ownControls.listboxPlus
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TableLayoutPanelPlus1 As ownControls.tableLayoutPanelPlus
    Friend WithEvents LabelPaciente As ownControls.labelPlus
    Friend WithEvents ListMedicacion As ownControls.listboxPlus
    Friend WithEvents BotonVolver As ownControls.buttonPlus
    Friend WithEvents BotonGuardar As ownControls.buttonPlus
    Friend WithEvents BotonSalir As ownControls.buttonPlus
    Friend WithEvents BotonComenzar As ownControls.buttonPlus
    Friend WithEvents TableProfesional As ownControls.tableLayoutPanelPlus
    Friend WithEvents LabelProfesionales As ownControls.labelPlus
    Friend WithEvents TableLayoutPanelPlus2 As ownControls.tableLayoutPanelPlus
    Friend WithEvents LabelProfesional1 As ownControls.labelPlus
    Friend WithEvents LabelSelProfesional1 As ownControls.labelPlus
    Friend WithEvents BotonProfesional As ownControls.buttonPlus
    Friend WithEvents BotonBorraProfesional As ownControls.buttonPlus
End Class
