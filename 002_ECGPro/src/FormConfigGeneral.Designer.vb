<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormConfigGeneral
    Inherits ownControls.formPlus

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormConfigGeneral))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.LabelImagenEncabezado = New ownControls.labelPlus()
        Me.LabelSelEncabezado = New ownControls.labelPlus()
        Me.LabelImprimirSiemprePdf = New ownControls.labelPlus()
        Me.LabelSelImprimirSiemprePdf = New ownControls.labelPlus()
        Me.TableFondo = New ownControls.tableLayoutPanelPlus()
        Me.TableBotonera = New ownControls.tableLayoutPanelPlus()
        Me.BotonSalir = New ownControls.buttonPlus()
        Me.BotonConfigDB = New ownControls.buttonPlus()
        Me.BotonConfigGeneral = New ownControls.buttonPlus()
        Me.BotonGuardar = New ownControls.buttonPlus()
        Me.BotonVolver = New ownControls.buttonPlus()
        Me.TableU1 = New ownControls.tableLayoutPanelPlus()
        Me.TableImpresion = New ownControls.tableLayoutPanelPlus()
        Me.BotonImprimirSiemprePdf = New ownControls.buttonPlus()
        Me.LabelImpresion = New ownControls.labelPlus()
        Me.BotonEncabezadoPagina = New ownControls.buttonPlus()
        Me.TableBotonesImpresion = New System.Windows.Forms.TableLayoutPanel()
        Me.BotonPaginaPrueba = New ownControls.buttonPlus()
        Me.BotonImpresora = New ownControls.buttonPlus()
        Me.BotonClrEncabezadoPagina = New ownControls.buttonPlus()
        Me.TableVistaPrevia = New ownControls.tableLayoutPanelPlus()
        Me.TableVistaPrevia2 = New ownControls.tableLayoutPanelPlus()
        Me.PictureVistaPrevia = New System.Windows.Forms.PictureBox()
        Me.TableVisualizacion = New ownControls.tableLayoutPanelPlus()
        Me.BotonIdioma = New ownControls.buttonPlus()
        Me.LabelSelIdioma = New ownControls.labelPlus()
        Me.LabelIdioma = New ownControls.labelPlus()
        Me.LabelVisualizacion = New ownControls.labelPlus()
        Me.Open1 = New System.Windows.Forms.OpenFileDialog()
        Me.TableFondo.SuspendLayout()
        Me.TableBotonera.SuspendLayout()
        Me.TableU1.SuspendLayout()
        Me.TableImpresion.SuspendLayout()
        Me.TableBotonesImpresion.SuspendLayout()
        Me.TableVistaPrevia.SuspendLayout()
        Me.TableVistaPrevia2.SuspendLayout()
        CType(Me.PictureVistaPrevia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableVisualizacion.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 30000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        '
        'LabelImagenEncabezado
        '
        resources.ApplyResources(Me.LabelImagenEncabezado, "LabelImagenEncabezado")
        Me.LabelImagenEncabezado.BackColor = System.Drawing.Color.Transparent
        Me.LabelImagenEncabezado.borderColor = System.Drawing.Color.Black
        Me.LabelImagenEncabezado.corrigeFontPorResolucion = True
        Me.LabelImagenEncabezado.custom_borderColor = System.Drawing.Color.Black
        Me.LabelImagenEncabezado.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelImagenEncabezado.custom_drawCustom = True
        Me.LabelImagenEncabezado.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelImagenEncabezado.drawShadow = False
        Me.LabelImagenEncabezado.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelImagenEncabezado.isButton = False
        Me.LabelImagenEncabezado.isLightColor = True
        Me.LabelImagenEncabezado.isPath = False
        Me.LabelImagenEncabezado.Name = "LabelImagenEncabezado"
        Me.LabelImagenEncabezado.Shape = ownControls.labelPlus.shapes.Trapecio
        Me.LabelImagenEncabezado.shapeEndControl = Nothing
        Me.LabelImagenEncabezado.shapeStartControl = Me.LabelSelEncabezado
        Me.LabelImagenEncabezado.skinElement = ownControls.skin.skinElements.labelPlus
        Me.LabelImagenEncabezado.skinIndex = CType(1, Short)
        Me.LabelImagenEncabezado.toolTip = Me.ToolTip1
        Me.ToolTip1.SetToolTip(Me.LabelImagenEncabezado, resources.GetString("LabelImagenEncabezado.ToolTip"))
        Me.LabelImagenEncabezado.tooltipAuto = True
        Me.LabelImagenEncabezado.tooltipShow = True
        Me.LabelImagenEncabezado.tooltipText = "LabelImagenEncabezado"
        Me.LabelImagenEncabezado.wordWrap = True
        '
        'LabelSelEncabezado
        '
        resources.ApplyResources(Me.LabelSelEncabezado, "LabelSelEncabezado")
        Me.LabelSelEncabezado.BackColor = System.Drawing.Color.Transparent
        Me.LabelSelEncabezado.borderColor = System.Drawing.Color.Black
        Me.LabelSelEncabezado.corrigeFontPorResolucion = True
        Me.LabelSelEncabezado.custom_borderColor = System.Drawing.Color.Black
        Me.LabelSelEncabezado.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelSelEncabezado.custom_drawCustom = True
        Me.LabelSelEncabezado.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelSelEncabezado.drawShadow = True
        Me.LabelSelEncabezado.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelSelEncabezado.isButton = False
        Me.LabelSelEncabezado.isLightColor = True
        Me.LabelSelEncabezado.isPath = False
        Me.LabelSelEncabezado.Name = "LabelSelEncabezado"
        Me.LabelSelEncabezado.Shape = ownControls.labelPlus.shapes.Trapecio
        Me.LabelSelEncabezado.shapeEndControl = Me.LabelImagenEncabezado
        Me.LabelSelEncabezado.shapeStartControl = Nothing
        Me.LabelSelEncabezado.skinElement = ownControls.skin.skinElements.labelPlus
        Me.LabelSelEncabezado.skinIndex = CType(1, Short)
        Me.LabelSelEncabezado.toolTip = Nothing
        Me.LabelSelEncabezado.tooltipAuto = False
        Me.LabelSelEncabezado.tooltipShow = False
        Me.LabelSelEncabezado.tooltipText = Nothing
        Me.LabelSelEncabezado.wordWrap = True
        '
        'LabelImprimirSiemprePdf
        '
        resources.ApplyResources(Me.LabelImprimirSiemprePdf, "LabelImprimirSiemprePdf")
        Me.LabelImprimirSiemprePdf.BackColor = System.Drawing.Color.Transparent
        Me.LabelImprimirSiemprePdf.borderColor = System.Drawing.Color.Black
        Me.LabelImprimirSiemprePdf.corrigeFontPorResolucion = True
        Me.LabelImprimirSiemprePdf.custom_borderColor = System.Drawing.Color.Black
        Me.LabelImprimirSiemprePdf.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelImprimirSiemprePdf.custom_drawCustom = True
        Me.LabelImprimirSiemprePdf.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelImprimirSiemprePdf.drawShadow = False
        Me.LabelImprimirSiemprePdf.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelImprimirSiemprePdf.isButton = False
        Me.LabelImprimirSiemprePdf.isLightColor = True
        Me.LabelImprimirSiemprePdf.isPath = False
        Me.LabelImprimirSiemprePdf.Name = "LabelImprimirSiemprePdf"
        Me.LabelImprimirSiemprePdf.Shape = ownControls.labelPlus.shapes.Trapecio
        Me.LabelImprimirSiemprePdf.shapeEndControl = Nothing
        Me.LabelImprimirSiemprePdf.shapeStartControl = Me.LabelSelImprimirSiemprePdf
        Me.LabelImprimirSiemprePdf.skinElement = ownControls.skin.skinElements.labelPlus
        Me.LabelImprimirSiemprePdf.skinIndex = CType(1, Short)
        Me.LabelImprimirSiemprePdf.toolTip = Me.ToolTip1
        Me.ToolTip1.SetToolTip(Me.LabelImprimirSiemprePdf, resources.GetString("LabelImprimirSiemprePdf.ToolTip"))
        Me.LabelImprimirSiemprePdf.tooltipAuto = True
        Me.LabelImprimirSiemprePdf.tooltipShow = True
        Me.LabelImprimirSiemprePdf.tooltipText = "LabelImprimirSiemprePdf"
        Me.LabelImprimirSiemprePdf.wordWrap = True
        '
        'LabelSelImprimirSiemprePdf
        '
        resources.ApplyResources(Me.LabelSelImprimirSiemprePdf, "LabelSelImprimirSiemprePdf")
        Me.LabelSelImprimirSiemprePdf.BackColor = System.Drawing.Color.Transparent
        Me.LabelSelImprimirSiemprePdf.borderColor = System.Drawing.Color.Black
        Me.LabelSelImprimirSiemprePdf.corrigeFontPorResolucion = True
        Me.LabelSelImprimirSiemprePdf.custom_borderColor = System.Drawing.Color.Black
        Me.LabelSelImprimirSiemprePdf.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelSelImprimirSiemprePdf.custom_drawCustom = True
        Me.LabelSelImprimirSiemprePdf.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelSelImprimirSiemprePdf.drawShadow = True
        Me.LabelSelImprimirSiemprePdf.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelSelImprimirSiemprePdf.isButton = False
        Me.LabelSelImprimirSiemprePdf.isLightColor = True
        Me.LabelSelImprimirSiemprePdf.isPath = False
        Me.LabelSelImprimirSiemprePdf.Name = "LabelSelImprimirSiemprePdf"
        Me.LabelSelImprimirSiemprePdf.Shape = ownControls.labelPlus.shapes.Trapecio
        Me.LabelSelImprimirSiemprePdf.shapeEndControl = Me.LabelImprimirSiemprePdf
        Me.LabelSelImprimirSiemprePdf.shapeStartControl = Nothing
        Me.LabelSelImprimirSiemprePdf.skinElement = ownControls.skin.skinElements.labelPlus
        Me.LabelSelImprimirSiemprePdf.skinIndex = CType(1, Short)
        Me.LabelSelImprimirSiemprePdf.toolTip = Nothing
        Me.LabelSelImprimirSiemprePdf.tooltipAuto = False
        Me.LabelSelImprimirSiemprePdf.tooltipShow = False
        Me.LabelSelImprimirSiemprePdf.tooltipText = Nothing
        Me.LabelSelImprimirSiemprePdf.wordWrap = True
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
        Me.TableFondo.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.Rectangular
        Me.TableFondo.skinElement = ownControls.skin.skinElements.formPlus
        Me.TableFondo.skinIndex = CType(0, Short)
        '
        'TableBotonera
        '
        resources.ApplyResources(Me.TableBotonera, "TableBotonera")
        Me.TableBotonera.BackgroundImage = My.Resources.Resources.bitmap_barra_botones
        Me.TableBotonera.borderColor = System.Drawing.SystemColors.ActiveBorder
        Me.TableFondo.SetColumnSpan(Me.TableBotonera, 9)
        Me.TableBotonera.Controls.Add(Me.BotonSalir, 5, 0)
        Me.TableBotonera.Controls.Add(Me.BotonConfigDB, 3, 0)
        Me.TableBotonera.Controls.Add(Me.BotonConfigGeneral, 2, 0)
        Me.TableBotonera.Controls.Add(Me.BotonGuardar, 1, 0)
        Me.TableBotonera.Controls.Add(Me.BotonVolver, 0, 0)
        Me.TableBotonera.fillColor = System.Drawing.SystemColors.Control
        Me.TableBotonera.Name = "TableBotonera"
        Me.TableBotonera.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.Rectangular
        Me.TableBotonera.skinElement = ownControls.skin.skinElements.formPlus
        Me.TableBotonera.skinIndex = CType(0, Short)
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
        Me.BotonSalir.skinElement = ownControls.skin.skinElements.formPlus
        Me.BotonSalir.skinIndex = CType(0, Short)
        Me.BotonSalir.TabStop = False
        Me.BotonSalir.toolTip = Nothing
        Me.BotonSalir.tooltipAuto = False
        Me.BotonSalir.tooltipShow = False
        Me.BotonSalir.tooltipText = Nothing
        Me.BotonSalir.UseVisualStyleBackColor = False
        '
        'BotonConfigDB
        '
        resources.ApplyResources(Me.BotonConfigDB, "BotonConfigDB")
        Me.BotonConfigDB.BackColor = System.Drawing.Color.Transparent
        Me.BotonConfigDB.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonConfigDB.corrigeFontPorResolucion = True
        Me.BotonConfigDB.custom_borderColor = System.Drawing.Color.Black
        Me.BotonConfigDB.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonConfigDB.custom_drawCustom = False
        Me.BotonConfigDB.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonConfigDB.DisabledColor = System.Drawing.Color.Gray
        Me.BotonConfigDB.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonConfigDB.FlatAppearance.BorderSize = 0
        Me.BotonConfigDB.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonConfigDB.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonConfigDB.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonConfigDB.flatAppearence_MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonConfigDB.flatAppearence_MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonConfigDB.Image = My.Resources.Resources.boton_config_db
        Me.BotonConfigDB.isLightColor = True
        Me.BotonConfigDB.Name = "BotonConfigDB"
        Me.BotonConfigDB.skinElement = ownControls.skin.skinElements.formPlus
        Me.BotonConfigDB.skinIndex = CType(0, Short)
        Me.BotonConfigDB.TabStop = False
        Me.BotonConfigDB.toolTip = Nothing
        Me.BotonConfigDB.tooltipAuto = False
        Me.BotonConfigDB.tooltipShow = False
        Me.BotonConfigDB.tooltipText = Nothing
        Me.BotonConfigDB.UseVisualStyleBackColor = False
        '
        'BotonConfigGeneral
        '
        resources.ApplyResources(Me.BotonConfigGeneral, "BotonConfigGeneral")
        Me.BotonConfigGeneral.BackColor = System.Drawing.Color.Transparent
        Me.BotonConfigGeneral.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonConfigGeneral.corrigeFontPorResolucion = True
        Me.BotonConfigGeneral.custom_borderColor = System.Drawing.Color.Black
        Me.BotonConfigGeneral.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonConfigGeneral.custom_drawCustom = False
        Me.BotonConfigGeneral.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonConfigGeneral.DisabledColor = System.Drawing.Color.Gray
        Me.BotonConfigGeneral.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonConfigGeneral.FlatAppearance.BorderSize = 0
        Me.BotonConfigGeneral.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonConfigGeneral.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonConfigGeneral.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonConfigGeneral.flatAppearence_MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonConfigGeneral.flatAppearence_MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonConfigGeneral.Image = My.Resources.Resources.boton_config_general
        Me.BotonConfigGeneral.isLightColor = True
        Me.BotonConfigGeneral.Name = "BotonConfigGeneral"
        Me.BotonConfigGeneral.skinElement = ownControls.skin.skinElements.formPlus
        Me.BotonConfigGeneral.skinIndex = CType(0, Short)
        Me.BotonConfigGeneral.TabStop = False
        Me.BotonConfigGeneral.toolTip = Nothing
        Me.BotonConfigGeneral.tooltipAuto = False
        Me.BotonConfigGeneral.tooltipShow = False
        Me.BotonConfigGeneral.tooltipText = Nothing
        Me.BotonConfigGeneral.UseVisualStyleBackColor = False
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
        Me.BotonGuardar.skinElement = ownControls.skin.skinElements.formPlus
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
        Me.BotonVolver.skinElement = ownControls.skin.skinElements.formPlus
        Me.BotonVolver.skinIndex = CType(0, Short)
        Me.BotonVolver.TabStop = False
        Me.BotonVolver.toolTip = Nothing
        Me.BotonVolver.tooltipAuto = False
        Me.BotonVolver.tooltipShow = False
        Me.BotonVolver.tooltipText = Nothing
        Me.BotonVolver.UseVisualStyleBackColor = False
        '
        'TableU1
        '
        resources.ApplyResources(Me.TableU1, "TableU1")
        Me.TableU1.borderColor = System.Drawing.SystemColors.ActiveBorder
        Me.TableU1.Controls.Add(Me.TableImpresion, 0, 1)
        Me.TableU1.Controls.Add(Me.TableVisualizacion, 0, 0)
        Me.TableU1.fillColor = System.Drawing.SystemColors.Control
        Me.TableU1.Name = "TableU1"
        Me.TableU1.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.Rectangular
        Me.TableU1.skinElement = ownControls.skin.skinElements.formPlus
        Me.TableU1.skinIndex = CType(0, Short)
        '
        'TableImpresion
        '
        Me.TableImpresion.borderColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.TableImpresion, "TableImpresion")
        Me.TableU1.SetColumnSpan(Me.TableImpresion, 3)
        Me.TableImpresion.Controls.Add(Me.BotonImprimirSiemprePdf, 2, 1)
        Me.TableImpresion.Controls.Add(Me.LabelImprimirSiemprePdf, 1, 1)
        Me.TableImpresion.Controls.Add(Me.LabelSelImprimirSiemprePdf, 0, 1)
        Me.TableImpresion.Controls.Add(Me.LabelImpresion, 0, 0)
        Me.TableImpresion.Controls.Add(Me.BotonEncabezadoPagina, 2, 2)
        Me.TableImpresion.Controls.Add(Me.LabelSelEncabezado, 0, 2)
        Me.TableImpresion.Controls.Add(Me.TableBotonesImpresion, 0, 3)
        Me.TableImpresion.Controls.Add(Me.BotonClrEncabezadoPagina, 3, 2)
        Me.TableImpresion.Controls.Add(Me.LabelImagenEncabezado, 1, 2)
        Me.TableImpresion.Controls.Add(Me.TableVistaPrevia, 4, 1)
        Me.TableImpresion.fillColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TableImpresion.Name = "TableImpresion"
        Me.TableImpresion.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.Trapecio
        Me.TableImpresion.skinElement = ownControls.skin.skinElements.tableLayoutPanelPlus
        Me.TableImpresion.skinIndex = CType(0, Short)
        '
        'BotonImprimirSiemprePdf
        '
        resources.ApplyResources(Me.BotonImprimirSiemprePdf, "BotonImprimirSiemprePdf")
        Me.BotonImprimirSiemprePdf.BackColor = System.Drawing.Color.Transparent
        Me.BotonImprimirSiemprePdf.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonImprimirSiemprePdf.corrigeFontPorResolucion = True
        Me.BotonImprimirSiemprePdf.custom_borderColor = System.Drawing.Color.Black
        Me.BotonImprimirSiemprePdf.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonImprimirSiemprePdf.custom_drawCustom = False
        Me.BotonImprimirSiemprePdf.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonImprimirSiemprePdf.DisabledColor = System.Drawing.Color.Gray
        Me.BotonImprimirSiemprePdf.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonImprimirSiemprePdf.FlatAppearance.BorderSize = 0
        Me.BotonImprimirSiemprePdf.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonImprimirSiemprePdf.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonImprimirSiemprePdf.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonImprimirSiemprePdf.flatAppearence_MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonImprimirSiemprePdf.flatAppearence_MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonImprimirSiemprePdf.isLightColor = True
        Me.BotonImprimirSiemprePdf.Name = "BotonImprimirSiemprePdf"
        Me.BotonImprimirSiemprePdf.skinElement = ownControls.skin.skinElements.formPlus
        Me.BotonImprimirSiemprePdf.skinIndex = CType(0, Short)
        Me.BotonImprimirSiemprePdf.TabStop = False
        Me.BotonImprimirSiemprePdf.toolTip = Nothing
        Me.BotonImprimirSiemprePdf.tooltipAuto = False
        Me.BotonImprimirSiemprePdf.tooltipShow = False
        Me.BotonImprimirSiemprePdf.tooltipText = Nothing
        Me.BotonImprimirSiemprePdf.UseVisualStyleBackColor = False
        '
        'LabelImpresion
        '
        Me.LabelImpresion.BackColor = System.Drawing.Color.Transparent
        Me.LabelImpresion.borderColor = System.Drawing.Color.Black
        Me.TableImpresion.SetColumnSpan(Me.LabelImpresion, 5)
        Me.LabelImpresion.corrigeFontPorResolucion = True
        Me.LabelImpresion.custom_borderColor = System.Drawing.Color.Black
        Me.LabelImpresion.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelImpresion.custom_drawCustom = True
        Me.LabelImpresion.custom_fillColor = System.Drawing.Color.Beige
        resources.ApplyResources(Me.LabelImpresion, "LabelImpresion")
        Me.LabelImpresion.drawShadow = True
        Me.LabelImpresion.fillColor = System.Drawing.Color.RosyBrown
        Me.LabelImpresion.isButton = False
        Me.LabelImpresion.isLightColor = True
        Me.LabelImpresion.isPath = False
        Me.LabelImpresion.Name = "LabelImpresion"
        Me.LabelImpresion.Shape = ownControls.labelPlus.shapes.Trapecio
        Me.LabelImpresion.shapeEndControl = Nothing
        Me.LabelImpresion.shapeStartControl = Nothing
        Me.LabelImpresion.skinElement = ownControls.skin.skinElements.labelPlus
        Me.LabelImpresion.skinIndex = CType(2, Short)
        Me.LabelImpresion.Tag = ""
        Me.LabelImpresion.toolTip = Nothing
        Me.LabelImpresion.tooltipAuto = False
        Me.LabelImpresion.tooltipShow = False
        Me.LabelImpresion.tooltipText = Nothing
        Me.LabelImpresion.wordWrap = True
        '
        'BotonEncabezadoPagina
        '
        resources.ApplyResources(Me.BotonEncabezadoPagina, "BotonEncabezadoPagina")
        Me.BotonEncabezadoPagina.BackColor = System.Drawing.Color.Transparent
        Me.BotonEncabezadoPagina.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonEncabezadoPagina.corrigeFontPorResolucion = True
        Me.BotonEncabezadoPagina.custom_borderColor = System.Drawing.Color.Black
        Me.BotonEncabezadoPagina.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonEncabezadoPagina.custom_drawCustom = False
        Me.BotonEncabezadoPagina.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonEncabezadoPagina.DisabledColor = System.Drawing.Color.Gray
        Me.BotonEncabezadoPagina.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonEncabezadoPagina.FlatAppearance.BorderSize = 0
        Me.BotonEncabezadoPagina.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonEncabezadoPagina.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonEncabezadoPagina.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonEncabezadoPagina.flatAppearence_MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonEncabezadoPagina.flatAppearence_MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonEncabezadoPagina.isLightColor = True
        Me.BotonEncabezadoPagina.Name = "BotonEncabezadoPagina"
        Me.BotonEncabezadoPagina.skinElement = ownControls.skin.skinElements.formPlus
        Me.BotonEncabezadoPagina.skinIndex = CType(0, Short)
        Me.BotonEncabezadoPagina.TabStop = False
        Me.BotonEncabezadoPagina.toolTip = Nothing
        Me.BotonEncabezadoPagina.tooltipAuto = False
        Me.BotonEncabezadoPagina.tooltipShow = False
        Me.BotonEncabezadoPagina.tooltipText = Nothing
        Me.BotonEncabezadoPagina.UseVisualStyleBackColor = False
        '
        'TableBotonesImpresion
        '
        resources.ApplyResources(Me.TableBotonesImpresion, "TableBotonesImpresion")
        Me.TableImpresion.SetColumnSpan(Me.TableBotonesImpresion, 4)
        Me.TableBotonesImpresion.Controls.Add(Me.BotonPaginaPrueba, 1, 0)
        Me.TableBotonesImpresion.Controls.Add(Me.BotonImpresora, 0, 0)
        Me.TableBotonesImpresion.Name = "TableBotonesImpresion"
        '
        'BotonPaginaPrueba
        '
        resources.ApplyResources(Me.BotonPaginaPrueba, "BotonPaginaPrueba")
        Me.BotonPaginaPrueba.BackColor = System.Drawing.Color.Transparent
        Me.BotonPaginaPrueba.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonPaginaPrueba.corrigeFontPorResolucion = True
        Me.BotonPaginaPrueba.custom_borderColor = System.Drawing.Color.Black
        Me.BotonPaginaPrueba.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonPaginaPrueba.custom_drawCustom = False
        Me.BotonPaginaPrueba.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonPaginaPrueba.DisabledColor = System.Drawing.Color.Gray
        Me.BotonPaginaPrueba.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonPaginaPrueba.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BotonPaginaPrueba.flatAppearence_BorderColor = System.Drawing.Color.Black
        Me.BotonPaginaPrueba.flatAppearence_MouseDownBackColor = System.Drawing.Color.Empty
        Me.BotonPaginaPrueba.flatAppearence_MouseOverBackColor = System.Drawing.Color.Empty
        Me.BotonPaginaPrueba.isLightColor = True
        Me.BotonPaginaPrueba.Name = "BotonPaginaPrueba"
        Me.BotonPaginaPrueba.skinElement = ownControls.skin.skinElements.buttonPlus
        Me.BotonPaginaPrueba.skinIndex = CType(1, Short)
        Me.BotonPaginaPrueba.TabStop = False
        Me.BotonPaginaPrueba.toolTip = Nothing
        Me.BotonPaginaPrueba.tooltipAuto = False
        Me.BotonPaginaPrueba.tooltipShow = False
        Me.BotonPaginaPrueba.tooltipText = Nothing
        Me.BotonPaginaPrueba.UseVisualStyleBackColor = False
        '
        'BotonImpresora
        '
        resources.ApplyResources(Me.BotonImpresora, "BotonImpresora")
        Me.BotonImpresora.BackColor = System.Drawing.Color.Transparent
        Me.BotonImpresora.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonImpresora.corrigeFontPorResolucion = True
        Me.BotonImpresora.custom_borderColor = System.Drawing.Color.Black
        Me.BotonImpresora.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonImpresora.custom_drawCustom = False
        Me.BotonImpresora.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonImpresora.DisabledColor = System.Drawing.Color.Gray
        Me.BotonImpresora.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonImpresora.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BotonImpresora.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BotonImpresora.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.BotonImpresora.flatAppearence_BorderColor = System.Drawing.Color.Black
        Me.BotonImpresora.flatAppearence_MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BotonImpresora.flatAppearence_MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.BotonImpresora.isLightColor = True
        Me.BotonImpresora.Name = "BotonImpresora"
        Me.BotonImpresora.skinElement = ownControls.skin.skinElements.buttonPlus
        Me.BotonImpresora.skinIndex = CType(1, Short)
        Me.BotonImpresora.TabStop = False
        Me.BotonImpresora.toolTip = Nothing
        Me.BotonImpresora.tooltipAuto = False
        Me.BotonImpresora.tooltipShow = False
        Me.BotonImpresora.tooltipText = Nothing
        Me.BotonImpresora.UseVisualStyleBackColor = False
        '
        'BotonClrEncabezadoPagina
        '
        resources.ApplyResources(Me.BotonClrEncabezadoPagina, "BotonClrEncabezadoPagina")
        Me.BotonClrEncabezadoPagina.BackColor = System.Drawing.Color.Transparent
        Me.BotonClrEncabezadoPagina.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonClrEncabezadoPagina.corrigeFontPorResolucion = True
        Me.BotonClrEncabezadoPagina.custom_borderColor = System.Drawing.Color.Black
        Me.BotonClrEncabezadoPagina.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonClrEncabezadoPagina.custom_drawCustom = False
        Me.BotonClrEncabezadoPagina.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonClrEncabezadoPagina.DisabledColor = System.Drawing.Color.Gray
        Me.BotonClrEncabezadoPagina.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonClrEncabezadoPagina.FlatAppearance.BorderSize = 0
        Me.BotonClrEncabezadoPagina.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonClrEncabezadoPagina.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonClrEncabezadoPagina.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonClrEncabezadoPagina.flatAppearence_MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonClrEncabezadoPagina.flatAppearence_MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonClrEncabezadoPagina.isLightColor = True
        Me.BotonClrEncabezadoPagina.Name = "BotonClrEncabezadoPagina"
        Me.BotonClrEncabezadoPagina.skinElement = ownControls.skin.skinElements.formPlus
        Me.BotonClrEncabezadoPagina.skinIndex = CType(0, Short)
        Me.BotonClrEncabezadoPagina.TabStop = False
        Me.BotonClrEncabezadoPagina.toolTip = Nothing
        Me.BotonClrEncabezadoPagina.tooltipAuto = False
        Me.BotonClrEncabezadoPagina.tooltipShow = False
        Me.BotonClrEncabezadoPagina.tooltipText = Nothing
        Me.BotonClrEncabezadoPagina.UseVisualStyleBackColor = False
        '
        'TableVistaPrevia
        '
        Me.TableVistaPrevia.borderColor = System.Drawing.SystemColors.ActiveBorder
        resources.ApplyResources(Me.TableVistaPrevia, "TableVistaPrevia")
        Me.TableVistaPrevia.Controls.Add(Me.TableVistaPrevia2, 0, 0)
        Me.TableVistaPrevia.fillColor = System.Drawing.Color.White
        Me.TableVistaPrevia.Name = "TableVistaPrevia"
        Me.TableImpresion.SetRowSpan(Me.TableVistaPrevia, 4)
        Me.TableVistaPrevia.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.Trapecio
        Me.TableVistaPrevia.skinElement = ownControls.skin.skinElements.formPlus
        Me.TableVistaPrevia.skinIndex = CType(0, Short)
        '
        'TableVistaPrevia2
        '
        resources.ApplyResources(Me.TableVistaPrevia2, "TableVistaPrevia2")
        Me.TableVistaPrevia2.BackColor = System.Drawing.Color.White
        Me.TableVistaPrevia2.borderColor = System.Drawing.SystemColors.ActiveBorder
        Me.TableVistaPrevia2.Controls.Add(Me.PictureVistaPrevia, 0, 0)
        Me.TableVistaPrevia2.fillColor = System.Drawing.Color.Empty
        Me.TableVistaPrevia2.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.AddColumns
        Me.TableVistaPrevia2.Name = "TableVistaPrevia2"
        Me.TableVistaPrevia2.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.Rectangular
        Me.TableVistaPrevia2.skinElement = ownControls.skin.skinElements.formPlus
        Me.TableVistaPrevia2.skinIndex = CType(0, Short)
        '
        'PictureVistaPrevia
        '
        Me.PictureVistaPrevia.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.PictureVistaPrevia, "PictureVistaPrevia")
        Me.PictureVistaPrevia.Name = "PictureVistaPrevia"
        Me.PictureVistaPrevia.TabStop = False
        '
        'TableVisualizacion
        '
        resources.ApplyResources(Me.TableVisualizacion, "TableVisualizacion")
        Me.TableVisualizacion.borderColor = System.Drawing.Color.Black
        Me.TableVisualizacion.Controls.Add(Me.BotonIdioma, 2, 1)
        Me.TableVisualizacion.Controls.Add(Me.LabelSelIdioma, 0, 1)
        Me.TableVisualizacion.Controls.Add(Me.LabelIdioma, 1, 1)
        Me.TableVisualizacion.Controls.Add(Me.LabelVisualizacion, 0, 0)
        Me.TableVisualizacion.fillColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TableVisualizacion.Name = "TableVisualizacion"
        Me.TableVisualizacion.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.Trapecio
        Me.TableVisualizacion.skinElement = ownControls.skin.skinElements.tableLayoutPanelPlus
        Me.TableVisualizacion.skinIndex = CType(0, Short)
        '
        'BotonIdioma
        '
        resources.ApplyResources(Me.BotonIdioma, "BotonIdioma")
        Me.BotonIdioma.BackColor = System.Drawing.Color.Transparent
        Me.BotonIdioma.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonIdioma.corrigeFontPorResolucion = True
        Me.BotonIdioma.custom_borderColor = System.Drawing.Color.Black
        Me.BotonIdioma.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonIdioma.custom_drawCustom = False
        Me.BotonIdioma.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonIdioma.DisabledColor = System.Drawing.Color.Gray
        Me.BotonIdioma.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonIdioma.FlatAppearance.BorderSize = 0
        Me.BotonIdioma.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonIdioma.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonIdioma.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonIdioma.flatAppearence_MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonIdioma.flatAppearence_MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonIdioma.isLightColor = True
        Me.BotonIdioma.Name = "BotonIdioma"
        Me.BotonIdioma.skinElement = ownControls.skin.skinElements.formPlus
        Me.BotonIdioma.skinIndex = CType(0, Short)
        Me.BotonIdioma.TabStop = False
        Me.BotonIdioma.toolTip = Nothing
        Me.BotonIdioma.tooltipAuto = False
        Me.BotonIdioma.tooltipShow = False
        Me.BotonIdioma.tooltipText = Nothing
        Me.BotonIdioma.UseVisualStyleBackColor = False
        '
        'LabelSelIdioma
        '
        resources.ApplyResources(Me.LabelSelIdioma, "LabelSelIdioma")
        Me.LabelSelIdioma.BackColor = System.Drawing.Color.Transparent
        Me.LabelSelIdioma.borderColor = System.Drawing.Color.Black
        Me.LabelSelIdioma.corrigeFontPorResolucion = True
        Me.LabelSelIdioma.custom_borderColor = System.Drawing.Color.Black
        Me.LabelSelIdioma.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelSelIdioma.custom_drawCustom = True
        Me.LabelSelIdioma.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelSelIdioma.drawShadow = True
        Me.LabelSelIdioma.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelSelIdioma.isButton = False
        Me.LabelSelIdioma.isLightColor = True
        Me.LabelSelIdioma.isPath = False
        Me.LabelSelIdioma.Name = "LabelSelIdioma"
        Me.LabelSelIdioma.Shape = ownControls.labelPlus.shapes.Trapecio
        Me.LabelSelIdioma.shapeEndControl = Me.LabelIdioma
        Me.LabelSelIdioma.shapeStartControl = Nothing
        Me.LabelSelIdioma.skinElement = ownControls.skin.skinElements.labelPlus
        Me.LabelSelIdioma.skinIndex = CType(1, Short)
        Me.LabelSelIdioma.toolTip = Nothing
        Me.LabelSelIdioma.tooltipAuto = False
        Me.LabelSelIdioma.tooltipShow = False
        Me.LabelSelIdioma.tooltipText = Nothing
        Me.LabelSelIdioma.wordWrap = False
        '
        'LabelIdioma
        '
        Me.LabelIdioma.BackColor = System.Drawing.Color.Transparent
        Me.LabelIdioma.borderColor = System.Drawing.Color.Black
        Me.LabelIdioma.corrigeFontPorResolucion = True
        Me.LabelIdioma.custom_borderColor = System.Drawing.Color.Black
        Me.LabelIdioma.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelIdioma.custom_drawCustom = True
        Me.LabelIdioma.custom_fillColor = System.Drawing.Color.Beige
        resources.ApplyResources(Me.LabelIdioma, "LabelIdioma")
        Me.LabelIdioma.drawShadow = False
        Me.LabelIdioma.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelIdioma.isButton = False
        Me.LabelIdioma.isLightColor = True
        Me.LabelIdioma.isPath = False
        Me.LabelIdioma.Name = "LabelIdioma"
        Me.LabelIdioma.Shape = ownControls.labelPlus.shapes.Trapecio
        Me.LabelIdioma.shapeEndControl = Nothing
        Me.LabelIdioma.shapeStartControl = Me.LabelSelIdioma
        Me.LabelIdioma.skinElement = ownControls.skin.skinElements.labelPlus
        Me.LabelIdioma.skinIndex = CType(1, Short)
        Me.LabelIdioma.toolTip = Me.ToolTip1
        Me.LabelIdioma.tooltipAuto = True
        Me.LabelIdioma.tooltipShow = True
        Me.LabelIdioma.tooltipText = Nothing
        Me.LabelIdioma.wordWrap = True
        '
        'LabelVisualizacion
        '
        resources.ApplyResources(Me.LabelVisualizacion, "LabelVisualizacion")
        Me.LabelVisualizacion.BackColor = System.Drawing.Color.Transparent
        Me.LabelVisualizacion.borderColor = System.Drawing.Color.Black
        Me.TableVisualizacion.SetColumnSpan(Me.LabelVisualizacion, 3)
        Me.LabelVisualizacion.corrigeFontPorResolucion = True
        Me.LabelVisualizacion.custom_borderColor = System.Drawing.Color.Black
        Me.LabelVisualizacion.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelVisualizacion.custom_drawCustom = True
        Me.LabelVisualizacion.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelVisualizacion.drawShadow = True
        Me.LabelVisualizacion.fillColor = System.Drawing.Color.RosyBrown
        Me.LabelVisualizacion.isButton = False
        Me.LabelVisualizacion.isLightColor = True
        Me.LabelVisualizacion.isPath = False
        Me.LabelVisualizacion.Name = "LabelVisualizacion"
        Me.LabelVisualizacion.Shape = ownControls.labelPlus.shapes.Trapecio
        Me.LabelVisualizacion.shapeEndControl = Nothing
        Me.LabelVisualizacion.shapeStartControl = Nothing
        Me.LabelVisualizacion.skinElement = ownControls.skin.skinElements.labelPlus
        Me.LabelVisualizacion.skinIndex = CType(2, Short)
        Me.LabelVisualizacion.Tag = ""
        Me.LabelVisualizacion.toolTip = Nothing
        Me.LabelVisualizacion.tooltipAuto = False
        Me.LabelVisualizacion.tooltipShow = False
        Me.LabelVisualizacion.tooltipText = Nothing
        Me.LabelVisualizacion.wordWrap = True
        '
        'Open1
        '
        Me.Open1.FileName = "OpenFileDialog1"
        '
        'FormConfigGeneral
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableFondo)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Moveable = False
        Me.Name = "FormConfigGeneral"
        Me.Opacity = 0R
        Me.ShowInTaskbar = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TableFondo.ResumeLayout(False)
        Me.TableFondo.PerformLayout()
        Me.TableBotonera.ResumeLayout(False)
        Me.TableBotonera.PerformLayout()
        Me.TableU1.ResumeLayout(False)
        Me.TableU1.PerformLayout()
        Me.TableImpresion.ResumeLayout(False)
        Me.TableImpresion.PerformLayout()
        Me.TableBotonesImpresion.ResumeLayout(False)
        Me.TableBotonesImpresion.PerformLayout()
        Me.TableVistaPrevia.ResumeLayout(False)
        Me.TableVistaPrevia2.ResumeLayout(False)
        Me.TableVistaPrevia2.PerformLayout()
        CType(Me.PictureVistaPrevia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableVisualizacion.ResumeLayout(False)
        Me.TableVisualizacion.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableFondo As ownControls.tableLayoutPanelPlus
    Friend WithEvents TableBotonera As ownControls.tableLayoutPanelPlus
    Friend WithEvents TableU1 As ownControls.tableLayoutPanelPlus
    Friend WithEvents TableVisualizacion As ownControls.tableLayoutPanelPlus
    Friend WithEvents LabelVisualizacion As ownControls.labelPlus
    Friend WithEvents LabelSelIdioma As ownControls.labelPlus
    Friend WithEvents LabelIdioma As ownControls.labelPlus
    Friend WithEvents TableImpresion As ownControls.tableLayoutPanelPlus
    Friend WithEvents LabelImpresion As ownControls.labelPlus
    Friend WithEvents BotonEncabezadoPagina As ownControls.buttonPlus
    Friend WithEvents LabelSelEncabezado As ownControls.labelPlus
    Friend WithEvents TableBotonesImpresion As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BotonImpresora As ownControls.buttonPlus
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents BotonClrEncabezadoPagina As ownControls.buttonPlus
    Friend WithEvents BotonPaginaPrueba As ownControls.buttonPlus
    Friend WithEvents Open1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents LabelImagenEncabezado As ownControls.labelPlus
    Friend WithEvents BotonIdioma As ownControls.buttonPlus
    Friend WithEvents BotonVolver As ownControls.buttonPlus
    Friend WithEvents BotonGuardar As ownControls.buttonPlus
    Friend WithEvents BotonConfigGeneral As ownControls.buttonPlus
    Friend WithEvents BotonConfigDB As ownControls.buttonPlus
    Friend WithEvents BotonSalir As ownControls.buttonPlus
    Friend WithEvents BotonImprimirSiemprePdf As ownControls.buttonPlus
    Friend WithEvents LabelImprimirSiemprePdf As ownControls.labelPlus
    Friend WithEvents LabelSelImprimirSiemprePdf As ownControls.labelPlus
    Friend WithEvents TableVistaPrevia As ownControls.tableLayoutPanelPlus
    Friend WithEvents TableVistaPrevia2 As ownControls.tableLayoutPanelPlus
    Friend WithEvents PictureVistaPrevia As System.Windows.Forms.PictureBox
End Class
