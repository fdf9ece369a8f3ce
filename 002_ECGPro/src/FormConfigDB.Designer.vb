<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormConfigDB
    Inherits ownControls.formPlus

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormConfigDB))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.LabelDirectorioLocal = New ownControls.labelPlus()
        Me.LabelSelDirectorioLocal = New ownControls.labelPlus()
        Me.FolderBrowse = New System.Windows.Forms.FolderBrowserDialog()
        Me.TableFondo = New ownControls.tableLayoutPanelPlus()
        Me.TableBotonera = New ownControls.tableLayoutPanelPlus()
        Me.BotonConfigDB = New ownControls.buttonPlus()
        Me.BotonConfigGeneral = New ownControls.buttonPlus()
        Me.BotonGuardar = New ownControls.buttonPlus()
        Me.BotonSalir = New ownControls.buttonPlus()
        Me.BotonVolver = New ownControls.buttonPlus()
        Me.TableU1 = New ownControls.tableLayoutPanelPlus()
        Me.TableDB = New ownControls.tableLayoutPanelPlus()
        Me.TableDB1 = New ownControls.tableLayoutPanelPlus()
        Me.LabelSelDBPrincipalName = New ownControls.labelPlus()
        Me.LabelDBPrincipalName = New ownControls.labelPlus()
        Me.BotonDBPrincipal = New ownControls.buttonPlus()
        Me.LabelDatabasePrincipal = New ownControls.labelPlus()
        Me.LabelPrincipalTam = New ownControls.labelPlus()
        Me.LabelDBPrincipalSize = New ownControls.labelPlus()
        Me.TableDB2 = New ownControls.tableLayoutPanelPlus()
        Me.BotonConectarPrincipal = New ownControls.buttonPlus()
        Me.BotonCrearPrincipal = New ownControls.buttonPlus()
        Me.BotonBorrarPrincipal = New ownControls.buttonPlus()
        Me.TableDB3 = New ownControls.tableLayoutPanelPlus()
        Me.LabelFilebased = New ownControls.labelPlus()
        Me.BotonDirectorioLocal = New ownControls.buttonPlus()
        Me.BotonAbrirCarpetaLocal = New ownControls.buttonPlus()
        Me.TableFondo.SuspendLayout()
        Me.TableBotonera.SuspendLayout()
        Me.TableU1.SuspendLayout()
        Me.TableDB.SuspendLayout()
        Me.TableDB1.SuspendLayout()
        Me.TableDB2.SuspendLayout()
        Me.TableDB3.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 30000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        '
        'LabelDirectorioLocal
        '
        Me.LabelDirectorioLocal.AutoEllipsis = True
        Me.LabelDirectorioLocal.BackColor = System.Drawing.Color.Transparent
        Me.LabelDirectorioLocal.borderColor = System.Drawing.Color.Black
        Me.TableDB3.SetColumnSpan(Me.LabelDirectorioLocal, 2)
        Me.LabelDirectorioLocal.corrigeFontPorResolucion = True
        Me.LabelDirectorioLocal.custom_borderColor = System.Drawing.Color.Black
        Me.LabelDirectorioLocal.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelDirectorioLocal.custom_drawCustom = True
        Me.LabelDirectorioLocal.custom_fillColor = System.Drawing.Color.Beige
        resources.ApplyResources(Me.LabelDirectorioLocal, "LabelDirectorioLocal")
        Me.LabelDirectorioLocal.drawShadow = False
        Me.LabelDirectorioLocal.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelDirectorioLocal.isButton = False
        Me.LabelDirectorioLocal.isLightColor = True
        Me.LabelDirectorioLocal.isPath = True
        Me.LabelDirectorioLocal.Name = "LabelDirectorioLocal"
        Me.LabelDirectorioLocal.Shape = ownControls.labelPlus.shapes.Recto
        Me.LabelDirectorioLocal.shapeEndControl = Nothing
        Me.LabelDirectorioLocal.shapeStartControl = Me.LabelSelDirectorioLocal
        Me.LabelDirectorioLocal.skinElement = ownControls.skin.skinElements.Label
        Me.LabelDirectorioLocal.skinIndex = CType(1, Short)
        Me.LabelDirectorioLocal.toolTip = Me.ToolTip1
        Me.ToolTip1.SetToolTip(Me.LabelDirectorioLocal, resources.GetString("LabelDirectorioLocal.ToolTip"))
        Me.LabelDirectorioLocal.tooltipAuto = True
        Me.LabelDirectorioLocal.tooltipShow = True
        Me.LabelDirectorioLocal.tooltipText = "LabelDirectorioLocal"
        Me.LabelDirectorioLocal.wordWrap = False
        '
        'LabelSelDirectorioLocal
        '
        resources.ApplyResources(Me.LabelSelDirectorioLocal, "LabelSelDirectorioLocal")
        Me.LabelSelDirectorioLocal.BackColor = System.Drawing.Color.Transparent
        Me.LabelSelDirectorioLocal.borderColor = System.Drawing.Color.Black
        Me.TableDB3.SetColumnSpan(Me.LabelSelDirectorioLocal, 2)
        Me.LabelSelDirectorioLocal.corrigeFontPorResolucion = True
        Me.LabelSelDirectorioLocal.custom_borderColor = System.Drawing.Color.Black
        Me.LabelSelDirectorioLocal.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelSelDirectorioLocal.custom_drawCustom = True
        Me.LabelSelDirectorioLocal.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelSelDirectorioLocal.drawShadow = True
        Me.LabelSelDirectorioLocal.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelSelDirectorioLocal.isButton = False
        Me.LabelSelDirectorioLocal.isLightColor = True
        Me.LabelSelDirectorioLocal.isPath = False
        Me.LabelSelDirectorioLocal.Name = "LabelSelDirectorioLocal"
        Me.LabelSelDirectorioLocal.Shape = ownControls.labelPlus.shapes.Recto
        Me.LabelSelDirectorioLocal.shapeEndControl = Me.LabelDirectorioLocal
        Me.LabelSelDirectorioLocal.shapeStartControl = Nothing
        Me.LabelSelDirectorioLocal.skinElement = ownControls.skin.skinElements.Label
        Me.LabelSelDirectorioLocal.skinIndex = CType(1, Short)
        Me.LabelSelDirectorioLocal.toolTip = Nothing
        Me.LabelSelDirectorioLocal.tooltipAuto = False
        Me.LabelSelDirectorioLocal.tooltipShow = False
        Me.LabelSelDirectorioLocal.tooltipText = Nothing
        Me.LabelSelDirectorioLocal.wordWrap = True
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
        Me.TableFondo.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.Recto
        Me.TableFondo.skinElement = ownControls.skin.skinElements.Form
        Me.TableFondo.skinIndex = CType(0, Short)
        '
        'TableBotonera
        '
        resources.ApplyResources(Me.TableBotonera, "TableBotonera")
        Me.TableBotonera.BackColor = System.Drawing.Color.Transparent
        Me.TableBotonera.BackgroundImage = My.Resources.Resources.bitmap_barra_botones
        Me.TableBotonera.borderColor = System.Drawing.SystemColors.ActiveBorder
        Me.TableFondo.SetColumnSpan(Me.TableBotonera, 9)
        Me.TableBotonera.Controls.Add(Me.BotonConfigDB, 3, 0)
        Me.TableBotonera.Controls.Add(Me.BotonConfigGeneral, 2, 0)
        Me.TableBotonera.Controls.Add(Me.BotonGuardar, 1, 0)
        Me.TableBotonera.Controls.Add(Me.BotonSalir, 5, 0)
        Me.TableBotonera.Controls.Add(Me.BotonVolver, 0, 0)
        Me.TableBotonera.fillColor = System.Drawing.SystemColors.Control
        Me.TableBotonera.Name = "TableBotonera"
        Me.TableBotonera.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.Recto
        Me.TableBotonera.skinElement = ownControls.skin.skinElements.Form
        Me.TableBotonera.skinIndex = CType(0, Short)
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
        Me.BotonConfigDB.skinElement = ownControls.skin.skinElements.Form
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
        Me.BotonConfigGeneral.skinElement = ownControls.skin.skinElements.Form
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
        Me.BotonGuardar.skinElement = ownControls.skin.skinElements.Form
        Me.BotonGuardar.skinIndex = CType(0, Short)
        Me.BotonGuardar.TabStop = False
        Me.BotonGuardar.toolTip = Nothing
        Me.BotonGuardar.tooltipAuto = False
        Me.BotonGuardar.tooltipShow = False
        Me.BotonGuardar.tooltipText = Nothing
        Me.BotonGuardar.UseVisualStyleBackColor = False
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
        Me.BotonSalir.skinElement = ownControls.skin.skinElements.Form
        Me.BotonSalir.skinIndex = CType(0, Short)
        Me.BotonSalir.TabStop = False
        Me.BotonSalir.toolTip = Nothing
        Me.BotonSalir.tooltipAuto = False
        Me.BotonSalir.tooltipShow = False
        Me.BotonSalir.tooltipText = Nothing
        Me.BotonSalir.UseVisualStyleBackColor = False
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
        Me.BotonVolver.skinElement = ownControls.skin.skinElements.Form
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
        Me.TableU1.BackColor = System.Drawing.Color.Transparent
        Me.TableU1.borderColor = System.Drawing.SystemColors.ActiveBorder
        resources.ApplyResources(Me.TableU1, "TableU1")
        Me.TableU1.Controls.Add(Me.TableDB, 0, 0)
        Me.TableU1.Controls.Add(Me.TableDB3, 1, 0)
        Me.TableU1.fillColor = System.Drawing.SystemColors.Control
        Me.TableU1.Name = "TableU1"
        Me.TableU1.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.Recto
        Me.TableU1.skinElement = ownControls.skin.skinElements.Form
        Me.TableU1.skinIndex = CType(0, Short)
        '
        'TableDB
        '
        resources.ApplyResources(Me.TableDB, "TableDB")
        Me.TableDB.borderColor = System.Drawing.Color.Black
        Me.TableDB.Controls.Add(Me.TableDB1, 0, 0)
        Me.TableDB.Controls.Add(Me.TableDB2, 0, 1)
        Me.TableDB.fillColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TableDB.Name = "TableDB"
        Me.TableU1.SetRowSpan(Me.TableDB, 2)
        Me.TableDB.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.Rounded
        Me.TableDB.skinElement = ownControls.skin.skinElements.TableLayout
        Me.TableDB.skinIndex = CType(0, Short)
        '
        'TableDB1
        '
        resources.ApplyResources(Me.TableDB1, "TableDB1")
        Me.TableDB1.borderColor = System.Drawing.SystemColors.ActiveBorder
        Me.TableDB1.Controls.Add(Me.LabelSelDBPrincipalName, 0, 1)
        Me.TableDB1.Controls.Add(Me.BotonDBPrincipal, 2, 1)
        Me.TableDB1.Controls.Add(Me.LabelDBPrincipalName, 1, 1)
        Me.TableDB1.Controls.Add(Me.LabelDatabasePrincipal, 0, 0)
        Me.TableDB1.Controls.Add(Me.LabelPrincipalTam, 0, 2)
        Me.TableDB1.Controls.Add(Me.LabelDBPrincipalSize, 1, 2)
        Me.TableDB1.fillColor = System.Drawing.SystemColors.Control
        Me.TableDB1.Name = "TableDB1"
        Me.TableDB1.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.Recto
        Me.TableDB1.skinElement = ownControls.skin.skinElements.Form
        Me.TableDB1.skinIndex = CType(0, Short)
        '
        'LabelSelDBPrincipalName
        '
        Me.LabelSelDBPrincipalName.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.LabelSelDBPrincipalName, "LabelSelDBPrincipalName")
        Me.LabelSelDBPrincipalName.BackColor = System.Drawing.Color.Transparent
        Me.LabelSelDBPrincipalName.borderColor = System.Drawing.Color.Black
        Me.LabelSelDBPrincipalName.corrigeFontPorResolucion = True
        Me.LabelSelDBPrincipalName.custom_borderColor = System.Drawing.Color.Black
        Me.LabelSelDBPrincipalName.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelSelDBPrincipalName.custom_drawCustom = True
        Me.LabelSelDBPrincipalName.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelSelDBPrincipalName.drawShadow = True
        Me.LabelSelDBPrincipalName.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelSelDBPrincipalName.isButton = False
        Me.LabelSelDBPrincipalName.isLightColor = True
        Me.LabelSelDBPrincipalName.isPath = False
        Me.LabelSelDBPrincipalName.Name = "LabelSelDBPrincipalName"
        Me.LabelSelDBPrincipalName.Shape = ownControls.labelPlus.shapes.Recto
        Me.LabelSelDBPrincipalName.shapeEndControl = Me.LabelDBPrincipalName
        Me.LabelSelDBPrincipalName.shapeStartControl = Nothing
        Me.LabelSelDBPrincipalName.skinElement = ownControls.skin.skinElements.Label
        Me.LabelSelDBPrincipalName.skinIndex = CType(1, Short)
        Me.LabelSelDBPrincipalName.toolTip = Nothing
        Me.LabelSelDBPrincipalName.tooltipAuto = False
        Me.LabelSelDBPrincipalName.tooltipShow = False
        Me.LabelSelDBPrincipalName.tooltipText = Nothing
        Me.LabelSelDBPrincipalName.wordWrap = True
        '
        'LabelDBPrincipalName
        '
        Me.LabelDBPrincipalName.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.LabelDBPrincipalName, "LabelDBPrincipalName")
        Me.LabelDBPrincipalName.BackColor = System.Drawing.Color.Transparent
        Me.LabelDBPrincipalName.borderColor = System.Drawing.Color.Black
        Me.LabelDBPrincipalName.corrigeFontPorResolucion = True
        Me.LabelDBPrincipalName.custom_borderColor = System.Drawing.Color.Black
        Me.LabelDBPrincipalName.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelDBPrincipalName.custom_drawCustom = True
        Me.LabelDBPrincipalName.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelDBPrincipalName.drawShadow = False
        Me.LabelDBPrincipalName.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelDBPrincipalName.isButton = False
        Me.LabelDBPrincipalName.isLightColor = True
        Me.LabelDBPrincipalName.isPath = False
        Me.LabelDBPrincipalName.Name = "LabelDBPrincipalName"
        Me.LabelDBPrincipalName.Shape = ownControls.labelPlus.shapes.Recto
        Me.LabelDBPrincipalName.shapeEndControl = Nothing
        Me.LabelDBPrincipalName.shapeStartControl = Me.LabelSelDBPrincipalName
        Me.LabelDBPrincipalName.skinElement = ownControls.skin.skinElements.Label
        Me.LabelDBPrincipalName.skinIndex = CType(1, Short)
        Me.LabelDBPrincipalName.toolTip = Me.ToolTip1
        Me.LabelDBPrincipalName.tooltipAuto = True
        Me.LabelDBPrincipalName.tooltipShow = True
        Me.LabelDBPrincipalName.tooltipText = Nothing
        Me.LabelDBPrincipalName.wordWrap = True
        '
        'BotonDBPrincipal
        '
        resources.ApplyResources(Me.BotonDBPrincipal, "BotonDBPrincipal")
        Me.BotonDBPrincipal.BackColor = System.Drawing.Color.Transparent
        Me.BotonDBPrincipal.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonDBPrincipal.corrigeFontPorResolucion = True
        Me.BotonDBPrincipal.custom_borderColor = System.Drawing.Color.Black
        Me.BotonDBPrincipal.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonDBPrincipal.custom_drawCustom = False
        Me.BotonDBPrincipal.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonDBPrincipal.DisabledColor = System.Drawing.Color.Gray
        Me.BotonDBPrincipal.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonDBPrincipal.FlatAppearance.BorderSize = 0
        Me.BotonDBPrincipal.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonDBPrincipal.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonDBPrincipal.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonDBPrincipal.flatAppearence_MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonDBPrincipal.flatAppearence_MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonDBPrincipal.isLightColor = True
        Me.BotonDBPrincipal.Name = "BotonDBPrincipal"
        Me.BotonDBPrincipal.skinElement = ownControls.skin.skinElements.Form
        Me.BotonDBPrincipal.skinIndex = CType(0, Short)
        Me.BotonDBPrincipal.TabStop = False
        Me.BotonDBPrincipal.toolTip = Nothing
        Me.BotonDBPrincipal.tooltipAuto = False
        Me.BotonDBPrincipal.tooltipShow = False
        Me.BotonDBPrincipal.tooltipText = Nothing
        Me.BotonDBPrincipal.UseVisualStyleBackColor = False
        '
        'LabelDatabasePrincipal
        '
        resources.ApplyResources(Me.LabelDatabasePrincipal, "LabelDatabasePrincipal")
        Me.LabelDatabasePrincipal.BackColor = System.Drawing.Color.Transparent
        Me.LabelDatabasePrincipal.borderColor = System.Drawing.Color.Black
        Me.TableDB1.SetColumnSpan(Me.LabelDatabasePrincipal, 3)
        Me.LabelDatabasePrincipal.corrigeFontPorResolucion = True
        Me.LabelDatabasePrincipal.custom_borderColor = System.Drawing.Color.Black
        Me.LabelDatabasePrincipal.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelDatabasePrincipal.custom_drawCustom = True
        Me.LabelDatabasePrincipal.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelDatabasePrincipal.drawShadow = True
        Me.LabelDatabasePrincipal.fillColor = System.Drawing.Color.RosyBrown
        Me.LabelDatabasePrincipal.isButton = False
        Me.LabelDatabasePrincipal.isLightColor = True
        Me.LabelDatabasePrincipal.isPath = False
        Me.LabelDatabasePrincipal.Name = "LabelDatabasePrincipal"
        Me.LabelDatabasePrincipal.Shape = ownControls.labelPlus.shapes.Recto
        Me.LabelDatabasePrincipal.shapeEndControl = Nothing
        Me.LabelDatabasePrincipal.shapeStartControl = Nothing
        Me.LabelDatabasePrincipal.skinElement = ownControls.skin.skinElements.Label
        Me.LabelDatabasePrincipal.skinIndex = CType(2, Short)
        Me.LabelDatabasePrincipal.Tag = ""
        Me.LabelDatabasePrincipal.toolTip = Nothing
        Me.LabelDatabasePrincipal.tooltipAuto = False
        Me.LabelDatabasePrincipal.tooltipShow = False
        Me.LabelDatabasePrincipal.tooltipText = Nothing
        Me.LabelDatabasePrincipal.wordWrap = True
        '
        'LabelPrincipalTam
        '
        Me.LabelPrincipalTam.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.LabelPrincipalTam, "LabelPrincipalTam")
        Me.LabelPrincipalTam.BackColor = System.Drawing.Color.Transparent
        Me.LabelPrincipalTam.borderColor = System.Drawing.Color.Black
        Me.LabelPrincipalTam.corrigeFontPorResolucion = True
        Me.LabelPrincipalTam.custom_borderColor = System.Drawing.Color.Black
        Me.LabelPrincipalTam.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelPrincipalTam.custom_drawCustom = True
        Me.LabelPrincipalTam.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelPrincipalTam.drawShadow = True
        Me.LabelPrincipalTam.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelPrincipalTam.isButton = False
        Me.LabelPrincipalTam.isLightColor = True
        Me.LabelPrincipalTam.isPath = False
        Me.LabelPrincipalTam.Name = "LabelPrincipalTam"
        Me.LabelPrincipalTam.Shape = ownControls.labelPlus.shapes.Recto
        Me.LabelPrincipalTam.shapeEndControl = Me.LabelDBPrincipalSize
        Me.LabelPrincipalTam.shapeStartControl = Nothing
        Me.LabelPrincipalTam.skinElement = ownControls.skin.skinElements.Label
        Me.LabelPrincipalTam.skinIndex = CType(1, Short)
        Me.LabelPrincipalTam.toolTip = Nothing
        Me.LabelPrincipalTam.tooltipAuto = False
        Me.LabelPrincipalTam.tooltipShow = False
        Me.LabelPrincipalTam.tooltipText = Nothing
        Me.LabelPrincipalTam.wordWrap = True
        '
        'LabelDBPrincipalSize
        '
        Me.LabelDBPrincipalSize.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.LabelDBPrincipalSize, "LabelDBPrincipalSize")
        Me.LabelDBPrincipalSize.BackColor = System.Drawing.Color.Transparent
        Me.LabelDBPrincipalSize.borderColor = System.Drawing.Color.Black
        Me.LabelDBPrincipalSize.corrigeFontPorResolucion = True
        Me.LabelDBPrincipalSize.custom_borderColor = System.Drawing.Color.Black
        Me.LabelDBPrincipalSize.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelDBPrincipalSize.custom_drawCustom = True
        Me.LabelDBPrincipalSize.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelDBPrincipalSize.drawShadow = False
        Me.LabelDBPrincipalSize.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelDBPrincipalSize.isButton = False
        Me.LabelDBPrincipalSize.isLightColor = True
        Me.LabelDBPrincipalSize.isPath = False
        Me.LabelDBPrincipalSize.Name = "LabelDBPrincipalSize"
        Me.LabelDBPrincipalSize.Shape = ownControls.labelPlus.shapes.Recto
        Me.LabelDBPrincipalSize.shapeEndControl = Nothing
        Me.LabelDBPrincipalSize.shapeStartControl = Me.LabelPrincipalTam
        Me.LabelDBPrincipalSize.skinElement = ownControls.skin.skinElements.Label
        Me.LabelDBPrincipalSize.skinIndex = CType(1, Short)
        Me.LabelDBPrincipalSize.toolTip = Me.ToolTip1
        Me.LabelDBPrincipalSize.tooltipAuto = True
        Me.LabelDBPrincipalSize.tooltipShow = True
        Me.LabelDBPrincipalSize.tooltipText = Nothing
        Me.LabelDBPrincipalSize.wordWrap = True
        '
        'TableDB2
        '
        resources.ApplyResources(Me.TableDB2, "TableDB2")
        Me.TableDB2.borderColor = System.Drawing.Color.RoyalBlue
        Me.TableDB2.Controls.Add(Me.BotonConectarPrincipal, 0, 0)
        Me.TableDB2.Controls.Add(Me.BotonCrearPrincipal, 0, 1)
        Me.TableDB2.Controls.Add(Me.BotonBorrarPrincipal, 0, 2)
        Me.TableDB2.fillColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TableDB2.Name = "TableDB2"
        Me.TableDB2.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.Recto
        Me.TableDB2.skinElement = ownControls.skin.skinElements.Form
        Me.TableDB2.skinIndex = CType(1, Short)
        '
        'BotonConectarPrincipal
        '
        resources.ApplyResources(Me.BotonConectarPrincipal, "BotonConectarPrincipal")
        Me.BotonConectarPrincipal.BackColor = System.Drawing.Color.Transparent
        Me.BotonConectarPrincipal.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonConectarPrincipal.corrigeFontPorResolucion = True
        Me.BotonConectarPrincipal.custom_borderColor = System.Drawing.Color.Black
        Me.BotonConectarPrincipal.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonConectarPrincipal.custom_drawCustom = False
        Me.BotonConectarPrincipal.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonConectarPrincipal.DisabledColor = System.Drawing.Color.Gray
        Me.BotonConectarPrincipal.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonConectarPrincipal.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonConectarPrincipal.flatAppearence_MouseDownBackColor = System.Drawing.Color.Empty
        Me.BotonConectarPrincipal.flatAppearence_MouseOverBackColor = System.Drawing.Color.Empty
        Me.BotonConectarPrincipal.isLightColor = True
        Me.BotonConectarPrincipal.Name = "BotonConectarPrincipal"
        Me.BotonConectarPrincipal.skinElement = ownControls.skin.skinElements.Button
        Me.BotonConectarPrincipal.skinIndex = CType(1, Short)
        Me.BotonConectarPrincipal.TabStop = False
        Me.BotonConectarPrincipal.toolTip = Nothing
        Me.BotonConectarPrincipal.tooltipAuto = False
        Me.BotonConectarPrincipal.tooltipShow = False
        Me.BotonConectarPrincipal.tooltipText = Nothing
        Me.BotonConectarPrincipal.UseVisualStyleBackColor = False
        '
        'BotonCrearPrincipal
        '
        resources.ApplyResources(Me.BotonCrearPrincipal, "BotonCrearPrincipal")
        Me.BotonCrearPrincipal.BackColor = System.Drawing.Color.Transparent
        Me.BotonCrearPrincipal.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonCrearPrincipal.corrigeFontPorResolucion = True
        Me.BotonCrearPrincipal.custom_borderColor = System.Drawing.Color.Black
        Me.BotonCrearPrincipal.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonCrearPrincipal.custom_drawCustom = False
        Me.BotonCrearPrincipal.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonCrearPrincipal.DisabledColor = System.Drawing.Color.Gray
        Me.BotonCrearPrincipal.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonCrearPrincipal.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonCrearPrincipal.flatAppearence_MouseDownBackColor = System.Drawing.Color.Empty
        Me.BotonCrearPrincipal.flatAppearence_MouseOverBackColor = System.Drawing.Color.Empty
        Me.BotonCrearPrincipal.isLightColor = True
        Me.BotonCrearPrincipal.Name = "BotonCrearPrincipal"
        Me.BotonCrearPrincipal.skinElement = ownControls.skin.skinElements.Button
        Me.BotonCrearPrincipal.skinIndex = CType(1, Short)
        Me.BotonCrearPrincipal.TabStop = False
        Me.BotonCrearPrincipal.toolTip = Nothing
        Me.BotonCrearPrincipal.tooltipAuto = False
        Me.BotonCrearPrincipal.tooltipShow = False
        Me.BotonCrearPrincipal.tooltipText = Nothing
        Me.BotonCrearPrincipal.UseVisualStyleBackColor = False
        '
        'BotonBorrarPrincipal
        '
        resources.ApplyResources(Me.BotonBorrarPrincipal, "BotonBorrarPrincipal")
        Me.BotonBorrarPrincipal.BackColor = System.Drawing.Color.Transparent
        Me.BotonBorrarPrincipal.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonBorrarPrincipal.corrigeFontPorResolucion = True
        Me.BotonBorrarPrincipal.custom_borderColor = System.Drawing.Color.Black
        Me.BotonBorrarPrincipal.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonBorrarPrincipal.custom_drawCustom = False
        Me.BotonBorrarPrincipal.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonBorrarPrincipal.DisabledColor = System.Drawing.Color.Gray
        Me.BotonBorrarPrincipal.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonBorrarPrincipal.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonBorrarPrincipal.flatAppearence_MouseDownBackColor = System.Drawing.Color.Empty
        Me.BotonBorrarPrincipal.flatAppearence_MouseOverBackColor = System.Drawing.Color.Empty
        Me.BotonBorrarPrincipal.isLightColor = True
        Me.BotonBorrarPrincipal.Name = "BotonBorrarPrincipal"
        Me.BotonBorrarPrincipal.skinElement = ownControls.skin.skinElements.Button
        Me.BotonBorrarPrincipal.skinIndex = CType(1, Short)
        Me.BotonBorrarPrincipal.TabStop = False
        Me.BotonBorrarPrincipal.toolTip = Nothing
        Me.BotonBorrarPrincipal.tooltipAuto = False
        Me.BotonBorrarPrincipal.tooltipShow = False
        Me.BotonBorrarPrincipal.tooltipText = Nothing
        Me.BotonBorrarPrincipal.UseVisualStyleBackColor = False
        '
        'TableDB3
        '
        resources.ApplyResources(Me.TableDB3, "TableDB3")
        Me.TableDB3.borderColor = System.Drawing.Color.Black
        Me.TableDB3.Controls.Add(Me.LabelFilebased, 0, 0)
        Me.TableDB3.Controls.Add(Me.BotonDirectorioLocal, 4, 1)
        Me.TableDB3.Controls.Add(Me.LabelSelDirectorioLocal, 0, 1)
        Me.TableDB3.Controls.Add(Me.BotonAbrirCarpetaLocal, 2, 2)
        Me.TableDB3.Controls.Add(Me.LabelDirectorioLocal, 2, 1)
        Me.TableDB3.fillColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TableDB3.Name = "TableDB3"
        Me.TableDB3.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.Rounded
        Me.TableDB3.skinElement = ownControls.skin.skinElements.TableLayout
        Me.TableDB3.skinIndex = CType(0, Short)
        '
        'LabelFilebased
        '
        resources.ApplyResources(Me.LabelFilebased, "LabelFilebased")
        Me.LabelFilebased.BackColor = System.Drawing.Color.Transparent
        Me.LabelFilebased.borderColor = System.Drawing.Color.Black
        Me.TableDB3.SetColumnSpan(Me.LabelFilebased, 5)
        Me.LabelFilebased.corrigeFontPorResolucion = True
        Me.LabelFilebased.custom_borderColor = System.Drawing.Color.Black
        Me.LabelFilebased.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelFilebased.custom_drawCustom = True
        Me.LabelFilebased.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelFilebased.drawShadow = True
        Me.LabelFilebased.fillColor = System.Drawing.Color.RosyBrown
        Me.LabelFilebased.isButton = False
        Me.LabelFilebased.isLightColor = True
        Me.LabelFilebased.isPath = False
        Me.LabelFilebased.Name = "LabelFilebased"
        Me.LabelFilebased.Shape = ownControls.labelPlus.shapes.Recto
        Me.LabelFilebased.shapeEndControl = Nothing
        Me.LabelFilebased.shapeStartControl = Nothing
        Me.LabelFilebased.skinElement = ownControls.skin.skinElements.Label
        Me.LabelFilebased.skinIndex = CType(2, Short)
        Me.LabelFilebased.Tag = ""
        Me.LabelFilebased.toolTip = Nothing
        Me.LabelFilebased.tooltipAuto = False
        Me.LabelFilebased.tooltipShow = False
        Me.LabelFilebased.tooltipText = Nothing
        Me.LabelFilebased.wordWrap = True
        '
        'BotonDirectorioLocal
        '
        resources.ApplyResources(Me.BotonDirectorioLocal, "BotonDirectorioLocal")
        Me.BotonDirectorioLocal.BackColor = System.Drawing.Color.Transparent
        Me.BotonDirectorioLocal.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonDirectorioLocal.corrigeFontPorResolucion = True
        Me.BotonDirectorioLocal.custom_borderColor = System.Drawing.Color.Black
        Me.BotonDirectorioLocal.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonDirectorioLocal.custom_drawCustom = False
        Me.BotonDirectorioLocal.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonDirectorioLocal.DisabledColor = System.Drawing.Color.Gray
        Me.BotonDirectorioLocal.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonDirectorioLocal.FlatAppearance.BorderSize = 0
        Me.BotonDirectorioLocal.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonDirectorioLocal.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonDirectorioLocal.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonDirectorioLocal.flatAppearence_MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonDirectorioLocal.flatAppearence_MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonDirectorioLocal.isLightColor = True
        Me.BotonDirectorioLocal.Name = "BotonDirectorioLocal"
        Me.BotonDirectorioLocal.skinElement = ownControls.skin.skinElements.Form
        Me.BotonDirectorioLocal.skinIndex = CType(0, Short)
        Me.BotonDirectorioLocal.TabStop = False
        Me.BotonDirectorioLocal.toolTip = Nothing
        Me.BotonDirectorioLocal.tooltipAuto = False
        Me.BotonDirectorioLocal.tooltipShow = False
        Me.BotonDirectorioLocal.tooltipText = Nothing
        Me.BotonDirectorioLocal.UseVisualStyleBackColor = False
        '
        'BotonAbrirCarpetaLocal
        '
        resources.ApplyResources(Me.BotonAbrirCarpetaLocal, "BotonAbrirCarpetaLocal")
        Me.BotonAbrirCarpetaLocal.BackColor = System.Drawing.Color.Transparent
        Me.BotonAbrirCarpetaLocal.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonAbrirCarpetaLocal.corrigeFontPorResolucion = True
        Me.BotonAbrirCarpetaLocal.custom_borderColor = System.Drawing.Color.Black
        Me.BotonAbrirCarpetaLocal.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonAbrirCarpetaLocal.custom_drawCustom = False
        Me.BotonAbrirCarpetaLocal.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonAbrirCarpetaLocal.DisabledColor = System.Drawing.Color.Gray
        Me.BotonAbrirCarpetaLocal.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonAbrirCarpetaLocal.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BotonAbrirCarpetaLocal.flatAppearence_BorderColor = System.Drawing.Color.Black
        Me.BotonAbrirCarpetaLocal.flatAppearence_MouseDownBackColor = System.Drawing.Color.Empty
        Me.BotonAbrirCarpetaLocal.flatAppearence_MouseOverBackColor = System.Drawing.Color.Empty
        Me.BotonAbrirCarpetaLocal.isLightColor = True
        Me.BotonAbrirCarpetaLocal.Name = "BotonAbrirCarpetaLocal"
        Me.BotonAbrirCarpetaLocal.skinElement = ownControls.skin.skinElements.Button
        Me.BotonAbrirCarpetaLocal.skinIndex = CType(1, Short)
        Me.BotonAbrirCarpetaLocal.TabStop = False
        Me.BotonAbrirCarpetaLocal.toolTip = Nothing
        Me.BotonAbrirCarpetaLocal.tooltipAuto = False
        Me.BotonAbrirCarpetaLocal.tooltipShow = False
        Me.BotonAbrirCarpetaLocal.tooltipText = Nothing
        Me.BotonAbrirCarpetaLocal.UseVisualStyleBackColor = False
        '
        'FormConfigDB
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableFondo)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Moveable = False
        Me.Name = "FormConfigDB"
        Me.Opacity = 0.0R
        Me.ShowInTaskbar = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TableFondo.ResumeLayout(False)
        Me.TableFondo.PerformLayout()
        Me.TableBotonera.ResumeLayout(False)
        Me.TableBotonera.PerformLayout()
        Me.TableU1.ResumeLayout(False)
        Me.TableU1.PerformLayout()
        Me.TableDB.ResumeLayout(False)
        Me.TableDB.PerformLayout()
        Me.TableDB1.ResumeLayout(False)
        Me.TableDB1.PerformLayout()
        Me.TableDB2.ResumeLayout(False)
        Me.TableDB2.PerformLayout()
        Me.TableDB3.ResumeLayout(False)
        Me.TableDB3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableFondo As ownControls.tableLayoutPanelPlus
    Friend WithEvents TableBotonera As ownControls.tableLayoutPanelPlus
    Friend WithEvents TableU1 As ownControls.tableLayoutPanelPlus
    Friend WithEvents TableDB As ownControls.tableLayoutPanelPlus
    Friend WithEvents TableDB1 As ownControls.tableLayoutPanelPlus
    Friend WithEvents LabelSelDBPrincipalName As ownControls.labelPlus
    Friend WithEvents BotonDBPrincipal As ownControls.buttonPlus
    Friend WithEvents LabelDBPrincipalName As ownControls.labelPlus
    Friend WithEvents LabelDatabasePrincipal As ownControls.labelPlus
    Friend WithEvents LabelPrincipalTam As ownControls.labelPlus
    Friend WithEvents LabelDBPrincipalSize As ownControls.labelPlus
    Friend WithEvents TableDB2 As ownControls.tableLayoutPanelPlus
    Friend WithEvents BotonConectarPrincipal As ownControls.buttonPlus
    Friend WithEvents BotonCrearPrincipal As ownControls.buttonPlus
    Friend WithEvents BotonBorrarPrincipal As ownControls.buttonPlus
    Friend WithEvents TableDB3 As ownControls.tableLayoutPanelPlus
    Friend WithEvents LabelFilebased As ownControls.labelPlus
    Friend WithEvents BotonDirectorioLocal As ownControls.buttonPlus
    Friend WithEvents LabelSelDirectorioLocal As ownControls.labelPlus
    Friend WithEvents BotonAbrirCarpetaLocal As ownControls.buttonPlus
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents LabelDirectorioLocal As ownControls.labelPlus
    Friend WithEvents FolderBrowse As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents BotonVolver As ownControls.buttonPlus
    Friend WithEvents BotonSalir As ownControls.buttonPlus
    Friend WithEvents BotonGuardar As ownControls.buttonPlus
    Friend WithEvents BotonConfigGeneral As ownControls.buttonPlus
    Friend WithEvents BotonConfigDB As ownControls.buttonPlus
End Class
