<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormPrincipal
    Inherits ownControls.formPlus

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (components Is Nothing) Then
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormPrincipal))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.LabelFechaDesde = New ownControls.labelPlus()
        Me.LabelSelFechaDesde = New ownControls.labelPlus()
        Me.LabelFechaHasta = New ownControls.labelPlus()
        Me.LabelSelFechaHasta = New ownControls.labelPlus()
        Me.TableFondo = New ownControls.tableLayoutPanelPlus()
        Me.TableU1 = New ownControls.tableLayoutPanelPlus()
        Me.TableL2 = New ownControls.tableLayoutPanelPlus()
        Me.LabelFast = New ownControls.labelPlus()
        Me.TabFast = New Dotnetrix.Controls.TabControlEX()
        Me.TabDatos = New Dotnetrix.Controls.TabPageEX()
        Me.ListDatos = New ownControls.listboxPlus()
        Me.TabResultados = New Dotnetrix.Controls.TabPageEX()
        Me.TextResultados = New System.Windows.Forms.TextBox()
        Me.TableL1 = New ownControls.tableLayoutPanelPlus()
        Me.ListBase = New ownControls.listboxPlus()
        Me.LabelEstudiosDB = New ownControls.labelPlus()
        Me.TableBotonera = New ownControls.tableLayoutPanelPlus()
        Me.BotonECGRapido = New ownControls.buttonPlus()
        Me.BotonNuevoEstudio = New ownControls.buttonPlus()
        Me.BotonAcercaDe = New ownControls.buttonPlus()
        Me.BotonConfigurar = New ownControls.buttonPlus()
        Me.BotonBaseDeDatos = New ownControls.buttonPlus()
        Me.BotonSalir = New ownControls.buttonPlus()
        Me.TableU2 = New ownControls.tableLayoutPanelPlus()
        Me.TableR1 = New ownControls.tableLayoutPanelPlus()
        Me.BotonResetSearch = New ownControls.buttonPlus()
        Me.BotonSearch = New ownControls.buttonPlus()
        Me.TableLayoutPanel1 = New ownControls.tableLayoutPanelPlus()
        Me.LabelEstado = New ownControls.labelPlus()
        Me.LabelSelEstado = New ownControls.labelPlus()
        Me.BotonEstado = New ownControls.buttonPlus()
        Me.LabelSelPaciente = New ownControls.labelPlus()
        Me.LabelPaciente = New ownControls.labelPlus()
        Me.BotonPaciente = New ownControls.buttonPlus()
        Me.BotonFechaDesde = New ownControls.buttonPlus()
        Me.BotonFechaHasta = New ownControls.buttonPlus()
        Me.LabelFiltro = New ownControls.labelPlus()
        Me.LabelFechaHora = New ownControls.labelPlus()
        Me.TableR2 = New ownControls.tableLayoutPanelPlus()
        Me.TableDB2 = New ownControls.tableLayoutPanelPlus()
        Me.BotonImprimir = New ownControls.buttonPlus()
        Me.BotonPDF = New ownControls.buttonPlus()
        Me.BotonVerEstudio = New ownControls.buttonPlus()
        Me.BotonEliminar = New ownControls.buttonPlus()
        Me.BotonMasEstudios = New ownControls.buttonPlus()
        Me.BotonVerPaciente = New ownControls.buttonPlus()
        Me.LabelOpcionesFast = New ownControls.labelPlus()
        Me.Save1 = New System.Windows.Forms.SaveFileDialog()
        Me.Timer30 = New System.Windows.Forms.Timer(Me.components)
        Me.TableFondo.SuspendLayout()
        Me.TableU1.SuspendLayout()
        Me.TableL2.SuspendLayout()
        Me.TabFast.SuspendLayout()
        Me.TabDatos.SuspendLayout()
        Me.TabResultados.SuspendLayout()
        Me.TableL1.SuspendLayout()
        Me.TableBotonera.SuspendLayout()
        Me.TableU2.SuspendLayout()
        Me.TableR1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableR2.SuspendLayout()
        Me.TableDB2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 30000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        '
        'LabelFechaDesde
        '
        Me.LabelFechaDesde.AutoEllipsis = True
        resources.ApplyResources(Me.LabelFechaDesde, "LabelFechaDesde")
        Me.LabelFechaDesde.BackColor = System.Drawing.Color.Transparent
        Me.LabelFechaDesde.borderColor = System.Drawing.Color.Black
        Me.LabelFechaDesde.corrigeFontPorResolucion = True
        Me.LabelFechaDesde.custom_borderColor = System.Drawing.Color.Black
        Me.LabelFechaDesde.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelFechaDesde.custom_drawCustom = True
        Me.LabelFechaDesde.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelFechaDesde.drawShadow = False
        Me.LabelFechaDesde.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelFechaDesde.ForeColor = System.Drawing.Color.Black
        Me.LabelFechaDesde.isButton = False
        Me.LabelFechaDesde.isLightColor = True
        Me.LabelFechaDesde.isPath = False
        Me.LabelFechaDesde.Name = "LabelFechaDesde"
        Me.LabelFechaDesde.Shape = ownControls.labelPlus.shapes.RELATIVE_END_SHAPE
        Me.LabelFechaDesde.shapeEndControl = Nothing
        Me.LabelFechaDesde.shapeStartControl = Me.LabelSelFechaDesde
        Me.LabelFechaDesde.skinElement = ownControls.skin.skinElements.LABEL
        Me.LabelFechaDesde.skinIndex = CType(1, Short)
        Me.LabelFechaDesde.toolTip = Me.ToolTip1
        Me.ToolTip1.SetToolTip(Me.LabelFechaDesde, resources.GetString("LabelFechaDesde.ToolTip"))
        Me.LabelFechaDesde.tooltipAuto = True
        Me.LabelFechaDesde.tooltipShow = True
        Me.LabelFechaDesde.tooltipText = Nothing
        Me.LabelFechaDesde.wordWrap = False
        '
        'LabelSelFechaDesde
        '
        resources.ApplyResources(Me.LabelSelFechaDesde, "LabelSelFechaDesde")
        Me.LabelSelFechaDesde.borderColor = System.Drawing.Color.Black
        Me.LabelSelFechaDesde.corrigeFontPorResolucion = True
        Me.LabelSelFechaDesde.custom_borderColor = System.Drawing.Color.Black
        Me.LabelSelFechaDesde.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelSelFechaDesde.custom_drawCustom = True
        Me.LabelSelFechaDesde.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelSelFechaDesde.drawShadow = True
        Me.LabelSelFechaDesde.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelSelFechaDesde.ForeColor = System.Drawing.Color.Black
        Me.LabelSelFechaDesde.isButton = False
        Me.LabelSelFechaDesde.isLightColor = True
        Me.LabelSelFechaDesde.isPath = False
        Me.LabelSelFechaDesde.Name = "LabelSelFechaDesde"
        Me.LabelSelFechaDesde.Shape = ownControls.labelPlus.shapes.RELATIVE_END_SHAPE
        Me.LabelSelFechaDesde.shapeEndControl = Me.LabelFechaDesde
        Me.LabelSelFechaDesde.shapeStartControl = Nothing
        Me.LabelSelFechaDesde.skinElement = ownControls.skin.skinElements.LABEL
        Me.LabelSelFechaDesde.skinIndex = CType(1, Short)
        Me.LabelSelFechaDesde.toolTip = Nothing
        Me.LabelSelFechaDesde.tooltipAuto = False
        Me.LabelSelFechaDesde.tooltipShow = False
        Me.LabelSelFechaDesde.tooltipText = Nothing
        Me.LabelSelFechaDesde.wordWrap = True
        '
        'LabelFechaHasta
        '
        Me.LabelFechaHasta.AutoEllipsis = True
        resources.ApplyResources(Me.LabelFechaHasta, "LabelFechaHasta")
        Me.LabelFechaHasta.BackColor = System.Drawing.Color.Transparent
        Me.LabelFechaHasta.borderColor = System.Drawing.Color.Black
        Me.LabelFechaHasta.corrigeFontPorResolucion = True
        Me.LabelFechaHasta.custom_borderColor = System.Drawing.Color.Black
        Me.LabelFechaHasta.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelFechaHasta.custom_drawCustom = True
        Me.LabelFechaHasta.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelFechaHasta.drawShadow = False
        Me.LabelFechaHasta.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelFechaHasta.ForeColor = System.Drawing.Color.Black
        Me.LabelFechaHasta.isButton = False
        Me.LabelFechaHasta.isLightColor = True
        Me.LabelFechaHasta.isPath = False
        Me.LabelFechaHasta.Name = "LabelFechaHasta"
        Me.LabelFechaHasta.Shape = ownControls.labelPlus.shapes.RELATIVE_END_SHAPE
        Me.LabelFechaHasta.shapeEndControl = Nothing
        Me.LabelFechaHasta.shapeStartControl = Me.LabelSelFechaHasta
        Me.LabelFechaHasta.skinElement = ownControls.skin.skinElements.LABEL
        Me.LabelFechaHasta.skinIndex = CType(1, Short)
        Me.LabelFechaHasta.toolTip = Me.ToolTip1
        Me.ToolTip1.SetToolTip(Me.LabelFechaHasta, resources.GetString("LabelFechaHasta.ToolTip"))
        Me.LabelFechaHasta.tooltipAuto = True
        Me.LabelFechaHasta.tooltipShow = True
        Me.LabelFechaHasta.tooltipText = Nothing
        Me.LabelFechaHasta.wordWrap = False
        '
        'LabelSelFechaHasta
        '
        resources.ApplyResources(Me.LabelSelFechaHasta, "LabelSelFechaHasta")
        Me.LabelSelFechaHasta.borderColor = System.Drawing.Color.Black
        Me.LabelSelFechaHasta.corrigeFontPorResolucion = True
        Me.LabelSelFechaHasta.custom_borderColor = System.Drawing.Color.Black
        Me.LabelSelFechaHasta.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelSelFechaHasta.custom_drawCustom = True
        Me.LabelSelFechaHasta.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelSelFechaHasta.drawShadow = True
        Me.LabelSelFechaHasta.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelSelFechaHasta.ForeColor = System.Drawing.Color.Black
        Me.LabelSelFechaHasta.isButton = False
        Me.LabelSelFechaHasta.isLightColor = True
        Me.LabelSelFechaHasta.isPath = False
        Me.LabelSelFechaHasta.Name = "LabelSelFechaHasta"
        Me.LabelSelFechaHasta.Shape = ownControls.labelPlus.shapes.RELATIVE_END_SHAPE
        Me.LabelSelFechaHasta.shapeEndControl = Me.LabelFechaHasta
        Me.LabelSelFechaHasta.shapeStartControl = Nothing
        Me.LabelSelFechaHasta.skinElement = ownControls.skin.skinElements.LABEL
        Me.LabelSelFechaHasta.skinIndex = CType(1, Short)
        Me.LabelSelFechaHasta.toolTip = Nothing
        Me.LabelSelFechaHasta.tooltipAuto = False
        Me.LabelSelFechaHasta.tooltipShow = False
        Me.LabelSelFechaHasta.tooltipText = Nothing
        Me.LabelSelFechaHasta.wordWrap = True
        '
        'TableFondo
        '
        Me.TableFondo.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.TableFondo, "TableFondo")
        Me.TableFondo.borderColor = System.Drawing.SystemColors.ActiveBorder
        Me.TableFondo.Controls.Add(Me.TableU1, 0, 1)
        Me.TableFondo.Controls.Add(Me.TableBotonera, 0, 0)
        Me.TableFondo.Controls.Add(Me.TableU2, 1, 1)
        Me.TableFondo.fillColor = System.Drawing.SystemColors.Control
        Me.TableFondo.Name = "TableFondo"
        Me.TableFondo.Shape = CType(2, ownControls.controlDrawingFunctions.controlBackGroundshapes)
        Me.TableFondo.skinElement = ownControls.skin.skinElements.TABLE_LAYOUT_PANEL
        Me.TableFondo.skinIndex = CType(0, Short)
        '
        'TableU1
        '
        Me.TableU1.borderColor = System.Drawing.SystemColors.ActiveBorder
        resources.ApplyResources(Me.TableU1, "TableU1")
        Me.TableU1.Controls.Add(Me.TableL2, 0, 1)
        Me.TableU1.Controls.Add(Me.TableL1, 0, 0)
        Me.TableU1.fillColor = System.Drawing.SystemColors.Control
        Me.TableU1.Name = "TableU1"
        Me.TableU1.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.normal
        Me.TableU1.skinElement = ownControls.skin.skinElements.FORM
        Me.TableU1.skinIndex = CType(0, Short)
        '
        'TableL2
        '
        Me.TableL2.borderColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.TableL2, "TableL2")
        Me.TableL2.Controls.Add(Me.LabelFast, 0, 0)
        Me.TableL2.Controls.Add(Me.TabFast, 0, 1)
        Me.TableL2.fillColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TableL2.Name = "TableL2"
        Me.TableL2.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.relleno
        Me.TableL2.skinElement = ownControls.skin.skinElements.TABLE_LAYOUT_PANEL
        Me.TableL2.skinIndex = CType(0, Short)
        '
        'LabelFast
        '
        resources.ApplyResources(Me.LabelFast, "LabelFast")
        Me.LabelFast.BackColor = System.Drawing.Color.Transparent
        Me.LabelFast.borderColor = System.Drawing.Color.Black
        Me.LabelFast.corrigeFontPorResolucion = True
        Me.LabelFast.custom_borderColor = System.Drawing.Color.Black
        Me.LabelFast.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelFast.custom_drawCustom = True
        Me.LabelFast.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelFast.drawShadow = True
        Me.LabelFast.fillColor = System.Drawing.Color.RosyBrown
        Me.LabelFast.ForeColor = System.Drawing.Color.Black
        Me.LabelFast.isButton = False
        Me.LabelFast.isLightColor = True
        Me.LabelFast.isPath = False
        Me.LabelFast.Name = "LabelFast"
        Me.LabelFast.Shape = ownControls.labelPlus.shapes.RELATIVE_END_SHAPE
        Me.LabelFast.shapeEndControl = Nothing
        Me.LabelFast.shapeStartControl = Nothing
        Me.LabelFast.skinElement = ownControls.skin.skinElements.LABEL
        Me.LabelFast.skinIndex = CType(2, Short)
        Me.LabelFast.toolTip = Nothing
        Me.LabelFast.tooltipAuto = False
        Me.LabelFast.tooltipShow = False
        Me.LabelFast.tooltipText = Nothing
        Me.LabelFast.wordWrap = True
        '
        'TabFast
        '
        Me.TabFast.Appearance = Dotnetrix.Controls.TabAppearanceEX.OneNote
        Me.TabFast.Controls.Add(Me.TabDatos)
        Me.TabFast.Controls.Add(Me.TabResultados)
        resources.ApplyResources(Me.TabFast, "TabFast")
        Me.TabFast.ForeColor = System.Drawing.Color.Black
        Me.TabFast.HotColor = System.Drawing.Color.SteelBlue
        Me.TabFast.HotTrack = True
        Me.TabFast.Name = "TabFast"
        Me.TabFast.SelectedIndex = 1
        Me.TabFast.SelectedTabColor = System.Drawing.Color.Transparent
        Me.TabFast.SelectedTabFontStyle = System.Drawing.FontStyle.Bold
        Me.TabFast.TabStop = False
        Me.TabFast.UseVisualStyles = False
        '
        'TabDatos
        '
        Me.TabDatos.BackColor = System.Drawing.Color.Transparent
        Me.TabDatos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabDatos.Controls.Add(Me.ListDatos)
        resources.ApplyResources(Me.TabDatos, "TabDatos")
        Me.TabDatos.Name = "TabDatos"
        '
        'ListDatos
        '
        Me.ListDatos.BackColor = System.Drawing.Color.White
        Me.ListDatos.BackColor2 = System.Drawing.Color.Thistle
        Me.ListDatos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListDatos.CausesValidation = False
        Me.ListDatos.corrigeFontPorResolucion = True
        resources.ApplyResources(Me.ListDatos, "ListDatos")
        Me.ListDatos.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.ListDatos.EditMode = False
        Me.ListDatos.ForeColor = System.Drawing.Color.Black
        Me.ListDatos.MuestraColor = False
        Me.ListDatos.Name = "ListDatos"
        Me.ListDatos.ResaltaTitulo = True
        Me.ListDatos.SelectColor = System.Drawing.Color.CornflowerBlue
        Me.ListDatos.ShowSelect = True
        Me.ListDatos.skinElement = ownControls.skin.skinElements.LISTBOX
        Me.ListDatos.skinIndex = CType(0, Short)
        '
        'TabResultados
        '
        Me.TabResultados.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabResultados.Controls.Add(Me.TextResultados)
        resources.ApplyResources(Me.TabResultados, "TabResultados")
        Me.TabResultados.Name = "TabResultados"
        '
        'TextResultados
        '
        Me.TextResultados.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.TextResultados, "TextResultados")
        Me.TextResultados.Name = "TextResultados"
        Me.TextResultados.ReadOnly = True
        '
        'TableL1
        '
        Me.TableL1.borderColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.TableL1, "TableL1")
        Me.TableL1.Controls.Add(Me.ListBase, 0, 1)
        Me.TableL1.Controls.Add(Me.LabelEstudiosDB, 0, 0)
        Me.TableL1.fillColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TableL1.Name = "TableL1"
        Me.TableL1.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.relleno
        Me.TableL1.skinElement = ownControls.skin.skinElements.TABLE_LAYOUT_PANEL
        Me.TableL1.skinIndex = CType(0, Short)
        '
        'ListBase
        '
        Me.ListBase.BackColor = System.Drawing.Color.White
        Me.ListBase.BackColor2 = System.Drawing.Color.Thistle
        Me.ListBase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListBase.CausesValidation = False
        Me.ListBase.corrigeFontPorResolucion = True
        resources.ApplyResources(Me.ListBase, "ListBase")
        Me.ListBase.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.ListBase.EditMode = False
        Me.ListBase.ForeColor = System.Drawing.Color.Black
        Me.ListBase.MuestraColor = False
        Me.ListBase.Name = "ListBase"
        Me.ListBase.ResaltaTitulo = True
        Me.ListBase.SelectColor = System.Drawing.Color.CornflowerBlue
        Me.ListBase.ShowSelect = True
        Me.ListBase.skinElement = ownControls.skin.skinElements.LISTBOX
        Me.ListBase.skinIndex = CType(0, Short)
        AddHandler Me.ListBase.SelectedIndexChanged, AddressOf Me.ListBase_SelectedIndexChanged
        '
        'LabelEstudiosDB
        '
        resources.ApplyResources(Me.LabelEstudiosDB, "LabelEstudiosDB")
        Me.LabelEstudiosDB.BackColor = System.Drawing.Color.Transparent
        Me.LabelEstudiosDB.borderColor = System.Drawing.Color.Black
        Me.LabelEstudiosDB.corrigeFontPorResolucion = True
        Me.LabelEstudiosDB.custom_borderColor = System.Drawing.Color.Black
        Me.LabelEstudiosDB.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelEstudiosDB.custom_drawCustom = True
        Me.LabelEstudiosDB.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelEstudiosDB.drawShadow = True
        Me.LabelEstudiosDB.fillColor = System.Drawing.Color.RosyBrown
        Me.LabelEstudiosDB.ForeColor = System.Drawing.Color.Black
        Me.LabelEstudiosDB.isButton = False
        Me.LabelEstudiosDB.isLightColor = True
        Me.LabelEstudiosDB.isPath = False
        Me.LabelEstudiosDB.Name = "LabelEstudiosDB"
        Me.LabelEstudiosDB.Shape = ownControls.labelPlus.shapes.RELATIVE_END_SHAPE
        Me.LabelEstudiosDB.shapeEndControl = Nothing
        Me.LabelEstudiosDB.shapeStartControl = Nothing
        Me.LabelEstudiosDB.skinElement = ownControls.skin.skinElements.LABEL
        Me.LabelEstudiosDB.skinIndex = CType(2, Short)
        Me.LabelEstudiosDB.toolTip = Nothing
        Me.LabelEstudiosDB.tooltipAuto = False
        Me.LabelEstudiosDB.tooltipShow = False
        Me.LabelEstudiosDB.tooltipText = Nothing
        Me.LabelEstudiosDB.wordWrap = True
        '
        'TableBotonera
        '
        resources.ApplyResources(Me.TableBotonera, "TableBotonera")
        Me.TableBotonera.BackgroundImage = My.Resources.Resources.bitmap_barra_botones
        Me.TableBotonera.borderColor = System.Drawing.SystemColors.ActiveBorder
        Me.TableFondo.SetColumnSpan(Me.TableBotonera, 2)
        Me.TableBotonera.Controls.Add(Me.BotonECGRapido, 1, 0)
        Me.TableBotonera.Controls.Add(Me.BotonNuevoEstudio, 0, 0)
        Me.TableBotonera.Controls.Add(Me.BotonAcercaDe, 4, 0)
        Me.TableBotonera.Controls.Add(Me.BotonConfigurar, 3, 0)
        Me.TableBotonera.Controls.Add(Me.BotonBaseDeDatos, 2, 0)
        Me.TableBotonera.Controls.Add(Me.BotonSalir, 5, 0)
        Me.TableBotonera.fillColor = System.Drawing.SystemColors.Control
        Me.TableBotonera.Name = "TableBotonera"
        Me.TableBotonera.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.normal
        Me.TableBotonera.skinElement = ownControls.skin.skinElements.FORM
        Me.TableBotonera.skinIndex = CType(0, Short)
        '
        'BotonECGRapido
        '
        resources.ApplyResources(Me.BotonECGRapido, "BotonECGRapido")
        Me.BotonECGRapido.BackColor = System.Drawing.Color.Transparent
        Me.BotonECGRapido.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonECGRapido.corrigeFontPorResolucion = True
        Me.BotonECGRapido.custom_borderColor = System.Drawing.Color.Black
        Me.BotonECGRapido.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonECGRapido.custom_drawCustom = False
        Me.BotonECGRapido.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonECGRapido.DisabledColor = System.Drawing.Color.Gray
        Me.BotonECGRapido.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonECGRapido.FlatAppearance.BorderSize = 0
        Me.BotonECGRapido.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonECGRapido.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonECGRapido.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonECGRapido.flatAppearence_MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonECGRapido.flatAppearence_MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonECGRapido.Image = My.Resources.Resources.boton_ecg
        Me.BotonECGRapido.isLightColor = True
        Me.BotonECGRapido.Name = "BotonECGRapido"
        Me.BotonECGRapido.skinElement = ownControls.skin.skinElements.FORM
        Me.BotonECGRapido.skinIndex = CType(0, Short)
        Me.BotonECGRapido.TabStop = False
        Me.BotonECGRapido.toolTip = Nothing
        Me.BotonECGRapido.tooltipAuto = False
        Me.BotonECGRapido.tooltipShow = False
        Me.BotonECGRapido.tooltipText = Nothing
        Me.BotonECGRapido.UseVisualStyleBackColor = False
        '
        'BotonNuevoEstudio
        '
        resources.ApplyResources(Me.BotonNuevoEstudio, "BotonNuevoEstudio")
        Me.BotonNuevoEstudio.BackColor = System.Drawing.Color.Transparent
        Me.BotonNuevoEstudio.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonNuevoEstudio.corrigeFontPorResolucion = True
        Me.BotonNuevoEstudio.custom_borderColor = System.Drawing.Color.Black
        Me.BotonNuevoEstudio.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonNuevoEstudio.custom_drawCustom = False
        Me.BotonNuevoEstudio.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonNuevoEstudio.DisabledColor = System.Drawing.Color.Gray
        Me.BotonNuevoEstudio.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonNuevoEstudio.FlatAppearance.BorderSize = 0
        Me.BotonNuevoEstudio.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonNuevoEstudio.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonNuevoEstudio.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonNuevoEstudio.flatAppearence_MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonNuevoEstudio.flatAppearence_MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonNuevoEstudio.Image = My.Resources.Resources.boton_estudio
        Me.BotonNuevoEstudio.isLightColor = True
        Me.BotonNuevoEstudio.Name = "BotonNuevoEstudio"
        Me.BotonNuevoEstudio.skinElement = ownControls.skin.skinElements.FORM
        Me.BotonNuevoEstudio.skinIndex = CType(0, Short)
        Me.BotonNuevoEstudio.TabStop = False
        Me.BotonNuevoEstudio.toolTip = Nothing
        Me.BotonNuevoEstudio.tooltipAuto = False
        Me.BotonNuevoEstudio.tooltipShow = False
        Me.BotonNuevoEstudio.tooltipText = Nothing
        Me.BotonNuevoEstudio.UseVisualStyleBackColor = False
        '
        'BotonAcercaDe
        '
        resources.ApplyResources(Me.BotonAcercaDe, "BotonAcercaDe")
        Me.BotonAcercaDe.BackColor = System.Drawing.Color.Transparent
        Me.BotonAcercaDe.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonAcercaDe.corrigeFontPorResolucion = True
        Me.BotonAcercaDe.custom_borderColor = System.Drawing.Color.Black
        Me.BotonAcercaDe.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonAcercaDe.custom_drawCustom = False
        Me.BotonAcercaDe.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonAcercaDe.DisabledColor = System.Drawing.Color.Gray
        Me.BotonAcercaDe.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonAcercaDe.FlatAppearance.BorderSize = 0
        Me.BotonAcercaDe.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonAcercaDe.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonAcercaDe.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonAcercaDe.flatAppearence_MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonAcercaDe.flatAppearence_MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonAcercaDe.Image = My.Resources.Resources.boton_about
        Me.BotonAcercaDe.isLightColor = True
        Me.BotonAcercaDe.Name = "BotonAcercaDe"
        Me.BotonAcercaDe.skinElement = ownControls.skin.skinElements.FORM
        Me.BotonAcercaDe.skinIndex = CType(0, Short)
        Me.BotonAcercaDe.TabStop = False
        Me.BotonAcercaDe.toolTip = Nothing
        Me.BotonAcercaDe.tooltipAuto = False
        Me.BotonAcercaDe.tooltipShow = False
        Me.BotonAcercaDe.tooltipText = Nothing
        Me.BotonAcercaDe.UseVisualStyleBackColor = False
        '
        'BotonConfigurar
        '
        resources.ApplyResources(Me.BotonConfigurar, "BotonConfigurar")
        Me.BotonConfigurar.BackColor = System.Drawing.Color.Transparent
        Me.BotonConfigurar.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonConfigurar.corrigeFontPorResolucion = True
        Me.BotonConfigurar.custom_borderColor = System.Drawing.Color.Black
        Me.BotonConfigurar.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonConfigurar.custom_drawCustom = False
        Me.BotonConfigurar.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonConfigurar.DisabledColor = System.Drawing.Color.Gray
        Me.BotonConfigurar.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonConfigurar.FlatAppearance.BorderSize = 0
        Me.BotonConfigurar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonConfigurar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonConfigurar.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonConfigurar.flatAppearence_MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonConfigurar.flatAppearence_MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonConfigurar.Image = My.Resources.Resources.boton_config_general
        Me.BotonConfigurar.isLightColor = True
        Me.BotonConfigurar.Name = "BotonConfigurar"
        Me.BotonConfigurar.skinElement = ownControls.skin.skinElements.FORM
        Me.BotonConfigurar.skinIndex = CType(0, Short)
        Me.BotonConfigurar.TabStop = False
        Me.BotonConfigurar.toolTip = Nothing
        Me.BotonConfigurar.tooltipAuto = False
        Me.BotonConfigurar.tooltipShow = False
        Me.BotonConfigurar.tooltipText = Nothing
        Me.BotonConfigurar.UseVisualStyleBackColor = False
        '
        'BotonBaseDeDatos
        '
        resources.ApplyResources(Me.BotonBaseDeDatos, "BotonBaseDeDatos")
        Me.BotonBaseDeDatos.BackColor = System.Drawing.Color.Transparent
        Me.BotonBaseDeDatos.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonBaseDeDatos.corrigeFontPorResolucion = True
        Me.BotonBaseDeDatos.custom_borderColor = System.Drawing.Color.Black
        Me.BotonBaseDeDatos.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonBaseDeDatos.custom_drawCustom = False
        Me.BotonBaseDeDatos.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonBaseDeDatos.DisabledColor = System.Drawing.Color.Gray
        Me.BotonBaseDeDatos.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonBaseDeDatos.FlatAppearance.BorderSize = 0
        Me.BotonBaseDeDatos.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonBaseDeDatos.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonBaseDeDatos.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonBaseDeDatos.flatAppearence_MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonBaseDeDatos.flatAppearence_MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonBaseDeDatos.Image = My.Resources.Resources.boton_config_db
        Me.BotonBaseDeDatos.isLightColor = True
        Me.BotonBaseDeDatos.Name = "BotonBaseDeDatos"
        Me.BotonBaseDeDatos.skinElement = ownControls.skin.skinElements.FORM
        Me.BotonBaseDeDatos.skinIndex = CType(0, Short)
        Me.BotonBaseDeDatos.TabStop = False
        Me.BotonBaseDeDatos.toolTip = Nothing
        Me.BotonBaseDeDatos.tooltipAuto = False
        Me.BotonBaseDeDatos.tooltipShow = False
        Me.BotonBaseDeDatos.tooltipText = Nothing
        Me.BotonBaseDeDatos.UseVisualStyleBackColor = False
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
        Me.BotonSalir.skinElement = ownControls.skin.skinElements.FORM
        Me.BotonSalir.skinIndex = CType(0, Short)
        Me.BotonSalir.TabStop = False
        Me.BotonSalir.toolTip = Nothing
        Me.BotonSalir.tooltipAuto = False
        Me.BotonSalir.tooltipShow = False
        Me.BotonSalir.tooltipText = Nothing
        Me.BotonSalir.UseVisualStyleBackColor = False
        '
        'TableU2
        '
        resources.ApplyResources(Me.TableU2, "TableU2")
        Me.TableU2.borderColor = System.Drawing.SystemColors.ActiveBorder
        Me.TableU2.Controls.Add(Me.TableR1, 0, 0)
        Me.TableU2.Controls.Add(Me.TableR2, 0, 1)
        Me.TableU2.fillColor = System.Drawing.SystemColors.Control
        Me.TableU2.Name = "TableU2"
        Me.TableU2.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.normal
        Me.TableU2.skinElement = ownControls.skin.skinElements.FORM
        Me.TableU2.skinIndex = CType(1, Short)
        '
        'TableR1
        '
        resources.ApplyResources(Me.TableR1, "TableR1")
        Me.TableR1.borderColor = System.Drawing.Color.Black
        Me.TableR1.Controls.Add(Me.BotonResetSearch, 2, 2)
        Me.TableR1.Controls.Add(Me.BotonSearch, 0, 2)
        Me.TableR1.Controls.Add(Me.TableLayoutPanel1, 0, 1)
        Me.TableR1.Controls.Add(Me.LabelFiltro, 0, 0)
        Me.TableR1.Controls.Add(Me.LabelFechaHora, 0, 3)
        Me.TableR1.fillColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TableR1.Name = "TableR1"
        Me.TableR1.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.relleno
        Me.TableR1.skinElement = ownControls.skin.skinElements.TABLE_LAYOUT_PANEL
        Me.TableR1.skinIndex = CType(0, Short)
        '
        'BotonResetSearch
        '
        resources.ApplyResources(Me.BotonResetSearch, "BotonResetSearch")
        Me.BotonResetSearch.BackColor = System.Drawing.Color.Transparent
        Me.BotonResetSearch.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonResetSearch.corrigeFontPorResolucion = True
        Me.BotonResetSearch.custom_borderColor = System.Drawing.Color.Black
        Me.BotonResetSearch.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonResetSearch.custom_drawCustom = False
        Me.BotonResetSearch.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonResetSearch.DisabledColor = System.Drawing.Color.Gray
        Me.BotonResetSearch.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonResetSearch.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonResetSearch.flatAppearence_MouseDownBackColor = System.Drawing.Color.Empty
        Me.BotonResetSearch.flatAppearence_MouseOverBackColor = System.Drawing.Color.Empty
        Me.BotonResetSearch.isLightColor = True
        Me.BotonResetSearch.Name = "BotonResetSearch"
        Me.BotonResetSearch.skinElement = ownControls.skin.skinElements.BUTTON_ROUND
        Me.BotonResetSearch.skinIndex = CType(1, Short)
        Me.BotonResetSearch.TabStop = False
        Me.BotonResetSearch.toolTip = Nothing
        Me.BotonResetSearch.tooltipAuto = False
        Me.BotonResetSearch.tooltipShow = False
        Me.BotonResetSearch.tooltipText = Nothing
        Me.BotonResetSearch.UseVisualStyleBackColor = False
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
        Me.BotonSearch.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonSearch.flatAppearence_MouseDownBackColor = System.Drawing.Color.Empty
        Me.BotonSearch.flatAppearence_MouseOverBackColor = System.Drawing.Color.Empty
        Me.BotonSearch.isLightColor = True
        Me.BotonSearch.Name = "BotonSearch"
        Me.BotonSearch.skinElement = ownControls.skin.skinElements.BUTTON_ROUND
        Me.BotonSearch.skinIndex = CType(1, Short)
        Me.BotonSearch.TabStop = False
        Me.BotonSearch.toolTip = Nothing
        Me.BotonSearch.tooltipAuto = False
        Me.BotonSearch.tooltipShow = False
        Me.BotonSearch.tooltipText = Nothing
        Me.BotonSearch.UseVisualStyleBackColor = False
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.borderColor = System.Drawing.SystemColors.ActiveBorder
        Me.TableR1.SetColumnSpan(Me.TableLayoutPanel1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelEstado, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelSelEstado, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.BotonEstado, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelSelPaciente, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelSelFechaDesde, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelSelFechaHasta, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelPaciente, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelFechaDesde, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelFechaHasta, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.BotonPaciente, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.BotonFechaDesde, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.BotonFechaHasta, 2, 3)
        Me.TableLayoutPanel1.fillColor = System.Drawing.SystemColors.Control
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.normal
        Me.TableLayoutPanel1.skinElement = ownControls.skin.skinElements.FORM
        Me.TableLayoutPanel1.skinIndex = CType(0, Short)
        '
        'LabelEstado
        '
        Me.LabelEstado.AutoEllipsis = True
        resources.ApplyResources(Me.LabelEstado, "LabelEstado")
        Me.LabelEstado.borderColor = System.Drawing.Color.Black
        Me.LabelEstado.corrigeFontPorResolucion = True
        Me.LabelEstado.custom_borderColor = System.Drawing.Color.Black
        Me.LabelEstado.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelEstado.custom_drawCustom = True
        Me.LabelEstado.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelEstado.drawShadow = False
        Me.LabelEstado.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelEstado.ForeColor = System.Drawing.Color.Black
        Me.LabelEstado.isButton = False
        Me.LabelEstado.isLightColor = True
        Me.LabelEstado.isPath = False
        Me.LabelEstado.Name = "LabelEstado"
        Me.LabelEstado.Shape = ownControls.labelPlus.shapes.RELATIVE_END_SHAPE
        Me.LabelEstado.shapeEndControl = Nothing
        Me.LabelEstado.shapeStartControl = Me.LabelSelEstado
        Me.LabelEstado.skinElement = ownControls.skin.skinElements.LABEL
        Me.LabelEstado.skinIndex = CType(1, Short)
        Me.LabelEstado.toolTip = Me.ToolTip1
        Me.LabelEstado.tooltipAuto = True
        Me.LabelEstado.tooltipShow = True
        Me.LabelEstado.tooltipText = Nothing
        Me.LabelEstado.wordWrap = False
        '
        'LabelSelEstado
        '
        resources.ApplyResources(Me.LabelSelEstado, "LabelSelEstado")
        Me.LabelSelEstado.borderColor = System.Drawing.Color.Black
        Me.LabelSelEstado.corrigeFontPorResolucion = True
        Me.LabelSelEstado.custom_borderColor = System.Drawing.Color.Black
        Me.LabelSelEstado.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelSelEstado.custom_drawCustom = True
        Me.LabelSelEstado.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelSelEstado.drawShadow = True
        Me.LabelSelEstado.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelSelEstado.ForeColor = System.Drawing.Color.Black
        Me.LabelSelEstado.isButton = False
        Me.LabelSelEstado.isLightColor = True
        Me.LabelSelEstado.isPath = False
        Me.LabelSelEstado.Name = "LabelSelEstado"
        Me.LabelSelEstado.Shape = ownControls.labelPlus.shapes.RELATIVE_END_SHAPE
        Me.LabelSelEstado.shapeEndControl = Me.LabelEstado
        Me.LabelSelEstado.shapeStartControl = Nothing
        Me.LabelSelEstado.skinElement = ownControls.skin.skinElements.LABEL
        Me.LabelSelEstado.skinIndex = CType(1, Short)
        Me.LabelSelEstado.toolTip = Nothing
        Me.LabelSelEstado.tooltipAuto = False
        Me.LabelSelEstado.tooltipShow = False
        Me.LabelSelEstado.tooltipText = Nothing
        Me.LabelSelEstado.wordWrap = True
        '
        'BotonEstado
        '
        resources.ApplyResources(Me.BotonEstado, "BotonEstado")
        Me.BotonEstado.BackColor = System.Drawing.Color.Transparent
        Me.BotonEstado.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonEstado.corrigeFontPorResolucion = True
        Me.BotonEstado.custom_borderColor = System.Drawing.Color.Black
        Me.BotonEstado.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonEstado.custom_drawCustom = False
        Me.BotonEstado.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonEstado.DisabledColor = System.Drawing.Color.Gray
        Me.BotonEstado.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonEstado.FlatAppearance.BorderSize = 0
        Me.BotonEstado.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonEstado.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonEstado.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonEstado.flatAppearence_MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonEstado.flatAppearence_MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonEstado.isLightColor = True
        Me.BotonEstado.Name = "BotonEstado"
        Me.BotonEstado.skinElement = ownControls.skin.skinElements.FORM
        Me.BotonEstado.skinIndex = CType(0, Short)
        Me.BotonEstado.TabStop = False
        Me.BotonEstado.toolTip = Nothing
        Me.BotonEstado.tooltipAuto = False
        Me.BotonEstado.tooltipShow = False
        Me.BotonEstado.tooltipText = Nothing
        Me.BotonEstado.UseVisualStyleBackColor = False
        '
        'LabelSelPaciente
        '
        resources.ApplyResources(Me.LabelSelPaciente, "LabelSelPaciente")
        Me.LabelSelPaciente.borderColor = System.Drawing.Color.Black
        Me.LabelSelPaciente.corrigeFontPorResolucion = True
        Me.LabelSelPaciente.custom_borderColor = System.Drawing.Color.Black
        Me.LabelSelPaciente.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelSelPaciente.custom_drawCustom = True
        Me.LabelSelPaciente.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelSelPaciente.drawShadow = True
        Me.LabelSelPaciente.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelSelPaciente.ForeColor = System.Drawing.Color.Black
        Me.LabelSelPaciente.isButton = False
        Me.LabelSelPaciente.isLightColor = True
        Me.LabelSelPaciente.isPath = False
        Me.LabelSelPaciente.Name = "LabelSelPaciente"
        Me.LabelSelPaciente.Shape = ownControls.labelPlus.shapes.RELATIVE_END_SHAPE
        Me.LabelSelPaciente.shapeEndControl = Me.LabelPaciente
        Me.LabelSelPaciente.shapeStartControl = Nothing
        Me.LabelSelPaciente.skinElement = ownControls.skin.skinElements.LABEL
        Me.LabelSelPaciente.skinIndex = CType(1, Short)
        Me.LabelSelPaciente.toolTip = Nothing
        Me.LabelSelPaciente.tooltipAuto = False
        Me.LabelSelPaciente.tooltipShow = False
        Me.LabelSelPaciente.tooltipText = Nothing
        Me.LabelSelPaciente.wordWrap = True
        '
        'LabelPaciente
        '
        Me.LabelPaciente.AutoEllipsis = True
        resources.ApplyResources(Me.LabelPaciente, "LabelPaciente")
        Me.LabelPaciente.BackColor = System.Drawing.Color.Transparent
        Me.LabelPaciente.borderColor = System.Drawing.Color.Black
        Me.LabelPaciente.corrigeFontPorResolucion = True
        Me.LabelPaciente.custom_borderColor = System.Drawing.Color.Black
        Me.LabelPaciente.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelPaciente.custom_drawCustom = True
        Me.LabelPaciente.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelPaciente.drawShadow = False
        Me.LabelPaciente.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelPaciente.ForeColor = System.Drawing.Color.Black
        Me.LabelPaciente.isButton = False
        Me.LabelPaciente.isLightColor = True
        Me.LabelPaciente.isPath = False
        Me.LabelPaciente.Name = "LabelPaciente"
        Me.LabelPaciente.Shape = ownControls.labelPlus.shapes.RELATIVE_END_SHAPE
        Me.LabelPaciente.shapeEndControl = Nothing
        Me.LabelPaciente.shapeStartControl = Me.LabelSelPaciente
        Me.LabelPaciente.skinElement = ownControls.skin.skinElements.LABEL
        Me.LabelPaciente.skinIndex = CType(1, Short)
        Me.LabelPaciente.toolTip = Me.ToolTip1
        Me.LabelPaciente.tooltipAuto = True
        Me.LabelPaciente.tooltipShow = True
        Me.LabelPaciente.tooltipText = Nothing
        Me.LabelPaciente.wordWrap = False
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
        Me.BotonPaciente.isLightColor = True
        Me.BotonPaciente.Name = "BotonPaciente"
        Me.BotonPaciente.skinElement = ownControls.skin.skinElements.FORM
        Me.BotonPaciente.skinIndex = CType(0, Short)
        Me.BotonPaciente.TabStop = False
        Me.BotonPaciente.toolTip = Nothing
        Me.BotonPaciente.tooltipAuto = False
        Me.BotonPaciente.tooltipShow = False
        Me.BotonPaciente.tooltipText = Nothing
        Me.BotonPaciente.UseVisualStyleBackColor = False
        '
        'BotonFechaDesde
        '
        resources.ApplyResources(Me.BotonFechaDesde, "BotonFechaDesde")
        Me.BotonFechaDesde.BackColor = System.Drawing.Color.Transparent
        Me.BotonFechaDesde.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonFechaDesde.corrigeFontPorResolucion = True
        Me.BotonFechaDesde.custom_borderColor = System.Drawing.Color.Black
        Me.BotonFechaDesde.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonFechaDesde.custom_drawCustom = False
        Me.BotonFechaDesde.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonFechaDesde.DisabledColor = System.Drawing.Color.Gray
        Me.BotonFechaDesde.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonFechaDesde.FlatAppearance.BorderSize = 0
        Me.BotonFechaDesde.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonFechaDesde.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonFechaDesde.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonFechaDesde.flatAppearence_MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonFechaDesde.flatAppearence_MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonFechaDesde.isLightColor = True
        Me.BotonFechaDesde.Name = "BotonFechaDesde"
        Me.BotonFechaDesde.skinElement = ownControls.skin.skinElements.FORM
        Me.BotonFechaDesde.skinIndex = CType(0, Short)
        Me.BotonFechaDesde.TabStop = False
        Me.BotonFechaDesde.toolTip = Nothing
        Me.BotonFechaDesde.tooltipAuto = False
        Me.BotonFechaDesde.tooltipShow = False
        Me.BotonFechaDesde.tooltipText = Nothing
        Me.BotonFechaDesde.UseVisualStyleBackColor = False
        '
        'BotonFechaHasta
        '
        resources.ApplyResources(Me.BotonFechaHasta, "BotonFechaHasta")
        Me.BotonFechaHasta.BackColor = System.Drawing.Color.Transparent
        Me.BotonFechaHasta.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonFechaHasta.corrigeFontPorResolucion = True
        Me.BotonFechaHasta.custom_borderColor = System.Drawing.Color.Black
        Me.BotonFechaHasta.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonFechaHasta.custom_drawCustom = False
        Me.BotonFechaHasta.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonFechaHasta.DisabledColor = System.Drawing.Color.Gray
        Me.BotonFechaHasta.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonFechaHasta.FlatAppearance.BorderSize = 0
        Me.BotonFechaHasta.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonFechaHasta.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonFechaHasta.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonFechaHasta.flatAppearence_MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonFechaHasta.flatAppearence_MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonFechaHasta.isLightColor = True
        Me.BotonFechaHasta.Name = "BotonFechaHasta"
        Me.BotonFechaHasta.skinElement = ownControls.skin.skinElements.FORM
        Me.BotonFechaHasta.skinIndex = CType(0, Short)
        Me.BotonFechaHasta.TabStop = False
        Me.BotonFechaHasta.toolTip = Nothing
        Me.BotonFechaHasta.tooltipAuto = False
        Me.BotonFechaHasta.tooltipShow = False
        Me.BotonFechaHasta.tooltipText = Nothing
        Me.BotonFechaHasta.UseVisualStyleBackColor = False
        '
        'LabelFiltro
        '
        resources.ApplyResources(Me.LabelFiltro, "LabelFiltro")
        Me.LabelFiltro.BackColor = System.Drawing.Color.Transparent
        Me.LabelFiltro.borderColor = System.Drawing.Color.Black
        Me.TableR1.SetColumnSpan(Me.LabelFiltro, 3)
        Me.LabelFiltro.corrigeFontPorResolucion = True
        Me.LabelFiltro.custom_borderColor = System.Drawing.Color.Black
        Me.LabelFiltro.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelFiltro.custom_drawCustom = True
        Me.LabelFiltro.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelFiltro.drawShadow = True
        Me.LabelFiltro.fillColor = System.Drawing.Color.RosyBrown
        Me.LabelFiltro.ForeColor = System.Drawing.Color.Black
        Me.LabelFiltro.isButton = False
        Me.LabelFiltro.isLightColor = True
        Me.LabelFiltro.isPath = False
        Me.LabelFiltro.Name = "LabelFiltro"
        Me.LabelFiltro.Shape = ownControls.labelPlus.shapes.RELATIVE_END_SHAPE
        Me.LabelFiltro.shapeEndControl = Nothing
        Me.LabelFiltro.shapeStartControl = Nothing
        Me.LabelFiltro.skinElement = ownControls.skin.skinElements.LABEL
        Me.LabelFiltro.skinIndex = CType(2, Short)
        Me.LabelFiltro.toolTip = Nothing
        Me.LabelFiltro.tooltipAuto = False
        Me.LabelFiltro.tooltipShow = False
        Me.LabelFiltro.tooltipText = Nothing
        Me.LabelFiltro.wordWrap = True
        '
        'LabelFechaHora
        '
        resources.ApplyResources(Me.LabelFechaHora, "LabelFechaHora")
        Me.LabelFechaHora.borderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.TableR1.SetColumnSpan(Me.LabelFechaHora, 3)
        Me.LabelFechaHora.corrigeFontPorResolucion = True
        Me.LabelFechaHora.custom_borderColor = System.Drawing.Color.Black
        Me.LabelFechaHora.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelFechaHora.custom_drawCustom = True
        Me.LabelFechaHora.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelFechaHora.drawShadow = False
        Me.LabelFechaHora.fillColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelFechaHora.ForeColor = System.Drawing.Color.Black
        Me.LabelFechaHora.isButton = False
        Me.LabelFechaHora.isLightColor = True
        Me.LabelFechaHora.isPath = False
        Me.LabelFechaHora.Name = "LabelFechaHora"
        Me.LabelFechaHora.Shape = ownControls.labelPlus.shapes.RELATIVE_END_SHAPE
        Me.LabelFechaHora.shapeEndControl = Nothing
        Me.LabelFechaHora.shapeStartControl = Nothing
        Me.LabelFechaHora.skinElement = ownControls.skin.skinElements.LABEL
        Me.LabelFechaHora.skinIndex = CType(2, Short)
        Me.LabelFechaHora.toolTip = Nothing
        Me.LabelFechaHora.tooltipAuto = False
        Me.LabelFechaHora.tooltipShow = False
        Me.LabelFechaHora.tooltipText = Nothing
        Me.LabelFechaHora.wordWrap = False
        '
        'TableR2
        '
        resources.ApplyResources(Me.TableR2, "TableR2")
        Me.TableR2.borderColor = System.Drawing.Color.Black
        Me.TableR2.Controls.Add(Me.TableDB2, 0, 1)
        Me.TableR2.Controls.Add(Me.LabelOpcionesFast, 0, 0)
        Me.TableR2.fillColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TableR2.Name = "TableR2"
        Me.TableR2.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.relleno
        Me.TableR2.skinElement = ownControls.skin.skinElements.TABLE_LAYOUT_PANEL
        Me.TableR2.skinIndex = CType(0, Short)
        '
        'TableDB2
        '
        resources.ApplyResources(Me.TableDB2, "TableDB2")
        Me.TableDB2.borderColor = System.Drawing.SystemColors.ActiveBorder
        Me.TableDB2.Controls.Add(Me.BotonImprimir, 0, 2)
        Me.TableDB2.Controls.Add(Me.BotonPDF, 0, 1)
        Me.TableDB2.Controls.Add(Me.BotonVerEstudio, 0, 0)
        Me.TableDB2.Controls.Add(Me.BotonEliminar, 1, 2)
        Me.TableDB2.Controls.Add(Me.BotonMasEstudios, 1, 1)
        Me.TableDB2.Controls.Add(Me.BotonVerPaciente, 1, 0)
        Me.TableDB2.fillColor = System.Drawing.SystemColors.Control
        Me.TableDB2.Name = "TableDB2"
        Me.TableDB2.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.normal
        Me.TableDB2.skinElement = ownControls.skin.skinElements.FORM
        Me.TableDB2.skinIndex = CType(0, Short)
        '
        'BotonImprimir
        '
        resources.ApplyResources(Me.BotonImprimir, "BotonImprimir")
        Me.BotonImprimir.BackColor = System.Drawing.Color.Transparent
        Me.BotonImprimir.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonImprimir.corrigeFontPorResolucion = True
        Me.BotonImprimir.custom_borderColor = System.Drawing.Color.Black
        Me.BotonImprimir.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonImprimir.custom_drawCustom = False
        Me.BotonImprimir.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonImprimir.DisabledColor = System.Drawing.Color.Gray
        Me.BotonImprimir.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonImprimir.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonImprimir.flatAppearence_MouseDownBackColor = System.Drawing.Color.Empty
        Me.BotonImprimir.flatAppearence_MouseOverBackColor = System.Drawing.Color.Empty
        Me.BotonImprimir.ForeColor = System.Drawing.Color.Black
        Me.BotonImprimir.isLightColor = True
        Me.BotonImprimir.Name = "BotonImprimir"
        Me.BotonImprimir.skinElement = ownControls.skin.skinElements.BUTTON_ROUND
        Me.BotonImprimir.skinIndex = CType(1, Short)
        Me.BotonImprimir.TabStop = False
        Me.BotonImprimir.toolTip = Nothing
        Me.BotonImprimir.tooltipAuto = False
        Me.BotonImprimir.tooltipShow = False
        Me.BotonImprimir.tooltipText = Nothing
        Me.BotonImprimir.UseVisualStyleBackColor = False
        '
        'BotonPDF
        '
        resources.ApplyResources(Me.BotonPDF, "BotonPDF")
        Me.BotonPDF.BackColor = System.Drawing.Color.Transparent
        Me.BotonPDF.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonPDF.corrigeFontPorResolucion = True
        Me.BotonPDF.custom_borderColor = System.Drawing.Color.Black
        Me.BotonPDF.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonPDF.custom_drawCustom = False
        Me.BotonPDF.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonPDF.DisabledColor = System.Drawing.Color.Gray
        Me.BotonPDF.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonPDF.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonPDF.flatAppearence_MouseDownBackColor = System.Drawing.Color.Empty
        Me.BotonPDF.flatAppearence_MouseOverBackColor = System.Drawing.Color.Empty
        Me.BotonPDF.ForeColor = System.Drawing.Color.Black
        Me.BotonPDF.isLightColor = True
        Me.BotonPDF.Name = "BotonPDF"
        Me.BotonPDF.skinElement = ownControls.skin.skinElements.BUTTON_ROUND
        Me.BotonPDF.skinIndex = CType(1, Short)
        Me.BotonPDF.TabStop = False
        Me.BotonPDF.toolTip = Nothing
        Me.BotonPDF.tooltipAuto = False
        Me.BotonPDF.tooltipShow = False
        Me.BotonPDF.tooltipText = Nothing
        Me.BotonPDF.UseVisualStyleBackColor = False
        '
        'BotonVerEstudio
        '
        resources.ApplyResources(Me.BotonVerEstudio, "BotonVerEstudio")
        Me.BotonVerEstudio.BackColor = System.Drawing.Color.Transparent
        Me.BotonVerEstudio.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonVerEstudio.corrigeFontPorResolucion = True
        Me.BotonVerEstudio.custom_borderColor = System.Drawing.Color.Black
        Me.BotonVerEstudio.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonVerEstudio.custom_drawCustom = False
        Me.BotonVerEstudio.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonVerEstudio.DisabledColor = System.Drawing.Color.Gray
        Me.BotonVerEstudio.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonVerEstudio.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonVerEstudio.flatAppearence_MouseDownBackColor = System.Drawing.Color.Empty
        Me.BotonVerEstudio.flatAppearence_MouseOverBackColor = System.Drawing.Color.Empty
        Me.BotonVerEstudio.ForeColor = System.Drawing.Color.Black
        Me.BotonVerEstudio.isLightColor = True
        Me.BotonVerEstudio.Name = "BotonVerEstudio"
        Me.BotonVerEstudio.skinElement = ownControls.skin.skinElements.BUTTON_ROUND
        Me.BotonVerEstudio.skinIndex = CType(1, Short)
        Me.BotonVerEstudio.TabStop = False
        Me.BotonVerEstudio.toolTip = Nothing
        Me.BotonVerEstudio.tooltipAuto = False
        Me.BotonVerEstudio.tooltipShow = False
        Me.BotonVerEstudio.tooltipText = Nothing
        Me.BotonVerEstudio.UseVisualStyleBackColor = False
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
        Me.BotonEliminar.ForeColor = System.Drawing.Color.Black
        Me.BotonEliminar.isLightColor = True
        Me.BotonEliminar.Name = "BotonEliminar"
        Me.BotonEliminar.skinElement = ownControls.skin.skinElements.BUTTON_ROUND
        Me.BotonEliminar.skinIndex = CType(1, Short)
        Me.BotonEliminar.TabStop = False
        Me.BotonEliminar.toolTip = Nothing
        Me.BotonEliminar.tooltipAuto = False
        Me.BotonEliminar.tooltipShow = False
        Me.BotonEliminar.tooltipText = Nothing
        Me.BotonEliminar.UseVisualStyleBackColor = False
        '
        'BotonMasEstudios
        '
        resources.ApplyResources(Me.BotonMasEstudios, "BotonMasEstudios")
        Me.BotonMasEstudios.BackColor = System.Drawing.Color.Transparent
        Me.BotonMasEstudios.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonMasEstudios.corrigeFontPorResolucion = True
        Me.BotonMasEstudios.custom_borderColor = System.Drawing.Color.Black
        Me.BotonMasEstudios.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonMasEstudios.custom_drawCustom = False
        Me.BotonMasEstudios.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonMasEstudios.DisabledColor = System.Drawing.Color.Gray
        Me.BotonMasEstudios.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonMasEstudios.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonMasEstudios.flatAppearence_MouseDownBackColor = System.Drawing.Color.Empty
        Me.BotonMasEstudios.flatAppearence_MouseOverBackColor = System.Drawing.Color.Empty
        Me.BotonMasEstudios.ForeColor = System.Drawing.Color.Black
        Me.BotonMasEstudios.isLightColor = True
        Me.BotonMasEstudios.Name = "BotonMasEstudios"
        Me.BotonMasEstudios.skinElement = ownControls.skin.skinElements.BUTTON_ROUND
        Me.BotonMasEstudios.skinIndex = CType(1, Short)
        Me.BotonMasEstudios.TabStop = False
        Me.BotonMasEstudios.toolTip = Nothing
        Me.BotonMasEstudios.tooltipAuto = False
        Me.BotonMasEstudios.tooltipShow = False
        Me.BotonMasEstudios.tooltipText = Nothing
        Me.BotonMasEstudios.UseVisualStyleBackColor = False
        '
        'BotonVerPaciente
        '
        resources.ApplyResources(Me.BotonVerPaciente, "BotonVerPaciente")
        Me.BotonVerPaciente.BackColor = System.Drawing.Color.Transparent
        Me.BotonVerPaciente.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonVerPaciente.corrigeFontPorResolucion = True
        Me.BotonVerPaciente.custom_borderColor = System.Drawing.Color.Black
        Me.BotonVerPaciente.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonVerPaciente.custom_drawCustom = False
        Me.BotonVerPaciente.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonVerPaciente.DisabledColor = System.Drawing.Color.Gray
        Me.BotonVerPaciente.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonVerPaciente.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonVerPaciente.flatAppearence_MouseDownBackColor = System.Drawing.Color.Empty
        Me.BotonVerPaciente.flatAppearence_MouseOverBackColor = System.Drawing.Color.Empty
        Me.BotonVerPaciente.ForeColor = System.Drawing.Color.Black
        Me.BotonVerPaciente.isLightColor = True
        Me.BotonVerPaciente.Name = "BotonVerPaciente"
        Me.BotonVerPaciente.skinElement = ownControls.skin.skinElements.BUTTON_ROUND
        Me.BotonVerPaciente.skinIndex = CType(1, Short)
        Me.BotonVerPaciente.TabStop = False
        Me.BotonVerPaciente.toolTip = Nothing
        Me.BotonVerPaciente.tooltipAuto = False
        Me.BotonVerPaciente.tooltipShow = False
        Me.BotonVerPaciente.tooltipText = Nothing
        Me.BotonVerPaciente.UseVisualStyleBackColor = False
        '
        'LabelOpcionesFast
        '
        resources.ApplyResources(Me.LabelOpcionesFast, "LabelOpcionesFast")
        Me.LabelOpcionesFast.BackColor = System.Drawing.Color.Transparent
        Me.LabelOpcionesFast.borderColor = System.Drawing.Color.Black
        Me.LabelOpcionesFast.corrigeFontPorResolucion = True
        Me.LabelOpcionesFast.custom_borderColor = System.Drawing.Color.Black
        Me.LabelOpcionesFast.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelOpcionesFast.custom_drawCustom = True
        Me.LabelOpcionesFast.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelOpcionesFast.drawShadow = True
        Me.LabelOpcionesFast.fillColor = System.Drawing.Color.RosyBrown
        Me.LabelOpcionesFast.ForeColor = System.Drawing.Color.Black
        Me.LabelOpcionesFast.isButton = False
        Me.LabelOpcionesFast.isLightColor = True
        Me.LabelOpcionesFast.isPath = False
        Me.LabelOpcionesFast.Name = "LabelOpcionesFast"
        Me.LabelOpcionesFast.Shape = ownControls.labelPlus.shapes.RELATIVE_END_SHAPE
        Me.LabelOpcionesFast.shapeEndControl = Nothing
        Me.LabelOpcionesFast.shapeStartControl = Nothing
        Me.LabelOpcionesFast.skinElement = ownControls.skin.skinElements.LABEL
        Me.LabelOpcionesFast.skinIndex = CType(2, Short)
        Me.LabelOpcionesFast.toolTip = Nothing
        Me.LabelOpcionesFast.tooltipAuto = False
        Me.LabelOpcionesFast.tooltipShow = False
        Me.LabelOpcionesFast.tooltipText = Nothing
        Me.LabelOpcionesFast.wordWrap = True
        '
        'Timer30
        '
        Me.Timer30.Interval = 30000
        '
        'FormPrincipal
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableFondo)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Moveable = False
        Me.Name = "FormPrincipal"
        Me.Opacity = 0R
        Me.ShowInTaskbar = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TableFondo.ResumeLayout(False)
        Me.TableFondo.PerformLayout()
        Me.TableU1.ResumeLayout(False)
        Me.TableL2.ResumeLayout(False)
        Me.TabFast.ResumeLayout(False)
        Me.TabDatos.ResumeLayout(False)
        Me.TabResultados.ResumeLayout(False)
        Me.TabResultados.PerformLayout()
        Me.TableL1.ResumeLayout(False)
        Me.TableBotonera.ResumeLayout(False)
        Me.TableBotonera.PerformLayout()
        Me.TableU2.ResumeLayout(False)
        Me.TableU2.PerformLayout()
        Me.TableR1.ResumeLayout(False)
        Me.TableR1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableR2.ResumeLayout(False)
        Me.TableR2.PerformLayout()
        Me.TableDB2.ResumeLayout(False)
        Me.TableDB2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableFondo As ownControls.tableLayoutPanelPlus
    Friend WithEvents TableBotonera As ownControls.tableLayoutPanelPlus
    Friend WithEvents TableU1 As ownControls.tableLayoutPanelPlus
    Friend WithEvents TableL1 As ownControls.tableLayoutPanelPlus
    Friend WithEvents TableL2 As ownControls.tableLayoutPanelPlus
    Friend WithEvents LabelFast As ownControls.labelPlus
    Friend WithEvents LabelEstudiosDB As ownControls.labelPlus
    Friend WithEvents TableR1 As ownControls.tableLayoutPanelPlus
    Friend WithEvents TableR2 As ownControls.tableLayoutPanelPlus
    Friend WithEvents LabelFiltro As ownControls.labelPlus
    Friend WithEvents LabelOpcionesFast As ownControls.labelPlus
    Friend WithEvents TableDB2 As ownControls.tableLayoutPanelPlus
    Friend WithEvents ListBase As ownControls.listboxPlus
    Friend WithEvents TabFast As Dotnetrix.Controls.TabControlEX
    Friend WithEvents TabDatos As Dotnetrix.Controls.TabPageEX
    Friend WithEvents ListDatos As ownControls.listboxPlus
    Friend WithEvents TableLayoutPanel1 As ownControls.tableLayoutPanelPlus
    Friend WithEvents LabelSelPaciente As ownControls.labelPlus
    Friend WithEvents BotonPaciente As ownControls.buttonPlus
    Friend WithEvents BotonResetSearch As ownControls.buttonPlus
    Friend WithEvents BotonSearch As ownControls.buttonPlus
    Friend WithEvents BotonVerPaciente As ownControls.buttonPlus
    Friend WithEvents BotonMasEstudios As ownControls.buttonPlus
    Friend WithEvents BotonEliminar As ownControls.buttonPlus
    Friend WithEvents BotonFechaHasta As ownControls.buttonPlus
    Friend WithEvents LabelFechaHasta As ownControls.labelPlus
    Friend WithEvents LabelSelFechaHasta As ownControls.labelPlus
    Friend WithEvents TabResultados As Dotnetrix.Controls.TabPageEX
    Friend WithEvents BotonPDF As ownControls.buttonPlus
    Friend WithEvents BotonVerEstudio As ownControls.buttonPlus
    Friend WithEvents BotonEstado As ownControls.buttonPlus
    Friend WithEvents LabelSelEstado As ownControls.labelPlus
    Friend WithEvents LabelEstado As ownControls.labelPlus
    Friend WithEvents TextResultados As System.Windows.Forms.TextBox
    Friend WithEvents BotonImprimir As ownControls.buttonPlus
    Friend WithEvents LabelPaciente As ownControls.labelPlus
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents LabelSelFechaDesde As ownControls.labelPlus
    Friend WithEvents LabelFechaDesde As ownControls.labelPlus
    Friend WithEvents BotonFechaDesde As ownControls.buttonPlus
    Friend WithEvents Save1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents LabelFechaHora As ownControls.labelPlus
    Friend WithEvents Timer30 As System.Windows.Forms.Timer
    Friend WithEvents TableU2 As ownControls.tableLayoutPanelPlus
    Friend WithEvents BotonSalir As ownControls.buttonPlus
    Friend WithEvents BotonBaseDeDatos As ownControls.buttonPlus
    Friend WithEvents BotonConfigurar As ownControls.buttonPlus
    Friend WithEvents BotonAcercaDe As ownControls.buttonPlus
    Friend WithEvents BotonNuevoEstudio As ownControls.buttonPlus
    Friend WithEvents BotonECGRapido As ownControls.buttonPlus

End Class
