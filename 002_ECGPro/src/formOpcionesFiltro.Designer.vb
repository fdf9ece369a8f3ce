<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormOpcionesFiltro
    Inherits ownControls.formPlus

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormOpcionesFiltro))
        Me.TableFondo = New ownControls.tableLayoutPanelPlus()
        Me.Botones = New ownControls.toolstripPlus()
        Me.Boton1 = New System.Windows.Forms.ToolStripButton()
        Me.Boton2 = New System.Windows.Forms.ToolStripButton()
        Me.TableConfigFiltro = New ownControls.tableLayoutPanelPlus()
        Me.BotonFilTremor = New ownControls.buttonPlus()
        Me.BotonFilLineaBasal = New ownControls.buttonPlus()
        Me.BotonFilLinea = New ownControls.buttonPlus()
        Me.BotonFreqLinea = New ownControls.buttonPlus()
        Me.LabelFilLinea = New ownControls.labelPlus()
        Me.LabelSelFilLinea = New ownControls.labelPlus()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.LabelFilLineaBasal = New ownControls.labelPlus()
        Me.LabelSelFilBasal = New ownControls.labelPlus()
        Me.LabelFilPasabajos = New ownControls.labelPlus()
        Me.LabelSelFilPasabajos = New ownControls.labelPlus()
        Me.LabelFreqLinea = New ownControls.labelPlus()
        Me.LabelSelFreqLinea = New ownControls.labelPlus()
        Me.TableFondo.SuspendLayout()
        Me.Botones.SuspendLayout()
        Me.TableConfigFiltro.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableFondo
        '
        resources.ApplyResources(Me.TableFondo, "TableFondo")
        Me.TableFondo.BackColor = System.Drawing.Color.Transparent
        Me.TableFondo.borderColor = System.Drawing.Color.Black
        Me.TableFondo.Controls.Add(Me.Botones, 0, 1)
        Me.TableFondo.Controls.Add(Me.TableConfigFiltro, 0, 0)
        Me.TableFondo.fillColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TableFondo.Name = "TableFondo"
        Me.TableFondo.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.rectangle
        Me.TableFondo.skinElement = ownControls.skin.skinElements.formBackground
        Me.TableFondo.skinIndex = CType(0, Short)
        '
        'Botones
        '
        Me.Botones.BackColor = System.Drawing.Color.Transparent
        Me.Botones.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.TableFondo.SetColumnSpan(Me.Botones, 6)
        Me.Botones.corrigeFontPorResolucion = True
        Me.Botones.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Botones.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Boton1, Me.Boton2})
        resources.ApplyResources(Me.Botones, "Botones")
        Me.Botones.Name = "Botones"
        Me.Botones.skin_borderColor = System.Drawing.Color.Black
        Me.Botones.skin_fillColor = System.Drawing.Color.GhostWhite
        Me.Botones.skin_shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.rectangle
        Me.Botones.skinElement = ownControls.skin.skinElements.formBackgroundAlt
        Me.Botones.skinIndex = CType(1, Short)
        Me.Botones.toolTip = Nothing
        Me.Botones.tooltipAuto = False
        Me.Botones.tooltipShow = False
        Me.Botones.tooltipText = Nothing
        '
        'Boton1
        '
        Me.Boton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.Boton1, "Boton1")
        Me.Boton1.Name = "Boton1"
        '
        'Boton2
        '
        Me.Boton2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Boton2.BackColor = System.Drawing.Color.Transparent
        Me.Boton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.Boton2, "Boton2")
        Me.Boton2.Name = "Boton2"
        '
        'TableConfigFiltro
        '
        resources.ApplyResources(Me.TableConfigFiltro, "TableConfigFiltro")
        Me.TableConfigFiltro.borderColor = System.Drawing.SystemColors.ActiveBorder
        Me.TableConfigFiltro.Controls.Add(Me.BotonFilTremor, 2, 3)
        Me.TableConfigFiltro.Controls.Add(Me.BotonFilLineaBasal, 2, 2)
        Me.TableConfigFiltro.Controls.Add(Me.BotonFilLinea, 2, 1)
        Me.TableConfigFiltro.Controls.Add(Me.BotonFreqLinea, 2, 0)
        Me.TableConfigFiltro.Controls.Add(Me.LabelFilLinea, 1, 1)
        Me.TableConfigFiltro.Controls.Add(Me.LabelSelFilLinea, 0, 1)
        Me.TableConfigFiltro.Controls.Add(Me.LabelFreqLinea, 1, 0)
        Me.TableConfigFiltro.Controls.Add(Me.LabelSelFreqLinea, 0, 0)
        Me.TableConfigFiltro.Controls.Add(Me.LabelSelFilBasal, 0, 2)
        Me.TableConfigFiltro.Controls.Add(Me.LabelFilLineaBasal, 1, 2)
        Me.TableConfigFiltro.Controls.Add(Me.LabelSelFilPasabajos, 0, 3)
        Me.TableConfigFiltro.Controls.Add(Me.LabelFilPasabajos, 1, 3)
        Me.TableConfigFiltro.fillColor = System.Drawing.Color.Empty
        Me.TableConfigFiltro.Name = "TableConfigFiltro"
        Me.TableConfigFiltro.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.none
        Me.TableConfigFiltro.skinElement = ownControls.skin.skinElements.formBackground
        Me.TableConfigFiltro.skinIndex = CType(0, Short)
        '
        'BotonFilTremor
        '
        resources.ApplyResources(Me.BotonFilTremor, "BotonFilPasabajos")
        Me.BotonFilTremor.BackColor = System.Drawing.Color.Transparent
        Me.BotonFilTremor.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonFilTremor.corrigeFontPorResolucion = True
        Me.BotonFilTremor.custom_borderColor = System.Drawing.Color.Black
        Me.BotonFilTremor.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonFilTremor.custom_drawCustom = False
        Me.BotonFilTremor.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonFilTremor.DisabledColor = System.Drawing.Color.Gray
        Me.BotonFilTremor.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonFilTremor.FlatAppearance.BorderSize = 0
        Me.BotonFilTremor.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonFilTremor.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonFilTremor.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonFilTremor.flatAppearence_MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonFilTremor.flatAppearence_MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonFilTremor.isLightColor = True
        Me.BotonFilTremor.Name = "BotonFilPasabajos"
        Me.BotonFilTremor.skinElement = ownControls.skin.skinElements.buttonBackground
        Me.BotonFilTremor.skinIndex = CType(0, Short)
        Me.BotonFilTremor.TabStop = False
        Me.BotonFilTremor.toolTip = Nothing
        Me.BotonFilTremor.tooltipAuto = False
        Me.BotonFilTremor.tooltipShow = False
        Me.BotonFilTremor.tooltipText = Nothing
        Me.BotonFilTremor.UseVisualStyleBackColor = False
        '
        'BotonFilLineaBasal
        '
        resources.ApplyResources(Me.BotonFilLineaBasal, "BotonFilLineaBasal")
        Me.BotonFilLineaBasal.BackColor = System.Drawing.Color.Transparent
        Me.BotonFilLineaBasal.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonFilLineaBasal.corrigeFontPorResolucion = True
        Me.BotonFilLineaBasal.custom_borderColor = System.Drawing.Color.Black
        Me.BotonFilLineaBasal.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonFilLineaBasal.custom_drawCustom = False
        Me.BotonFilLineaBasal.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonFilLineaBasal.DisabledColor = System.Drawing.Color.Gray
        Me.BotonFilLineaBasal.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonFilLineaBasal.FlatAppearance.BorderSize = 0
        Me.BotonFilLineaBasal.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonFilLineaBasal.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonFilLineaBasal.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonFilLineaBasal.flatAppearence_MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonFilLineaBasal.flatAppearence_MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonFilLineaBasal.isLightColor = True
        Me.BotonFilLineaBasal.Name = "BotonFilLineaBasal"
        Me.BotonFilLineaBasal.skinElement = ownControls.skin.skinElements.buttonBackground
        Me.BotonFilLineaBasal.skinIndex = CType(0, Short)
        Me.BotonFilLineaBasal.TabStop = False
        Me.BotonFilLineaBasal.toolTip = Nothing
        Me.BotonFilLineaBasal.tooltipAuto = False
        Me.BotonFilLineaBasal.tooltipShow = False
        Me.BotonFilLineaBasal.tooltipText = Nothing
        Me.BotonFilLineaBasal.UseVisualStyleBackColor = False
        '
        'BotonFilLinea
        '
        resources.ApplyResources(Me.BotonFilLinea, "BotonFilLinea")
        Me.BotonFilLinea.BackColor = System.Drawing.Color.Transparent
        Me.BotonFilLinea.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonFilLinea.corrigeFontPorResolucion = True
        Me.BotonFilLinea.custom_borderColor = System.Drawing.Color.Black
        Me.BotonFilLinea.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonFilLinea.custom_drawCustom = False
        Me.BotonFilLinea.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonFilLinea.DisabledColor = System.Drawing.Color.Gray
        Me.BotonFilLinea.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonFilLinea.FlatAppearance.BorderSize = 0
        Me.BotonFilLinea.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonFilLinea.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonFilLinea.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonFilLinea.flatAppearence_MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonFilLinea.flatAppearence_MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonFilLinea.isLightColor = True
        Me.BotonFilLinea.Name = "BotonFilLinea"
        Me.BotonFilLinea.skinElement = ownControls.skin.skinElements.buttonBackground
        Me.BotonFilLinea.skinIndex = CType(0, Short)
        Me.BotonFilLinea.TabStop = False
        Me.BotonFilLinea.toolTip = Nothing
        Me.BotonFilLinea.tooltipAuto = False
        Me.BotonFilLinea.tooltipShow = False
        Me.BotonFilLinea.tooltipText = Nothing
        Me.BotonFilLinea.UseVisualStyleBackColor = False
        '
        'BotonFreqLinea
        '
        resources.ApplyResources(Me.BotonFreqLinea, "BotonFreqLinea")
        Me.BotonFreqLinea.BackColor = System.Drawing.Color.Transparent
        Me.BotonFreqLinea.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonFreqLinea.corrigeFontPorResolucion = True
        Me.BotonFreqLinea.custom_borderColor = System.Drawing.Color.Black
        Me.BotonFreqLinea.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonFreqLinea.custom_drawCustom = False
        Me.BotonFreqLinea.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonFreqLinea.DisabledColor = System.Drawing.Color.Gray
        Me.BotonFreqLinea.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonFreqLinea.FlatAppearance.BorderSize = 0
        Me.BotonFreqLinea.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonFreqLinea.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonFreqLinea.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonFreqLinea.flatAppearence_MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonFreqLinea.flatAppearence_MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonFreqLinea.isLightColor = True
        Me.BotonFreqLinea.Name = "BotonFreqLinea"
        Me.BotonFreqLinea.skinElement = ownControls.skin.skinElements.buttonBackground
        Me.BotonFreqLinea.skinIndex = CType(0, Short)
        Me.BotonFreqLinea.TabStop = False
        Me.BotonFreqLinea.toolTip = Nothing
        Me.BotonFreqLinea.tooltipAuto = False
        Me.BotonFreqLinea.tooltipShow = False
        Me.BotonFreqLinea.tooltipText = Nothing
        Me.BotonFreqLinea.UseVisualStyleBackColor = False
        '
        'LabelFilLinea
        '
        Me.LabelFilLinea.AutoEllipsis = True
        Me.LabelFilLinea.BackColor = System.Drawing.Color.Transparent
        Me.LabelFilLinea.borderColor = System.Drawing.Color.Black
        Me.LabelFilLinea.corrigeFontPorResolucion = True
        Me.LabelFilLinea.custom_borderColor = System.Drawing.Color.Black
        Me.LabelFilLinea.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelFilLinea.custom_drawCustom = True
        Me.LabelFilLinea.custom_fillColor = System.Drawing.Color.Beige
        resources.ApplyResources(Me.LabelFilLinea, "LabelFilLinea")
        Me.LabelFilLinea.drawShadow = False
        Me.LabelFilLinea.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelFilLinea.isButton = False
        Me.LabelFilLinea.isLightColor = True
        Me.LabelFilLinea.isPath = False
        Me.LabelFilLinea.Name = "LabelFilLinea"
        Me.LabelFilLinea.Shape = ownControls.labelPlus.shapes.rectangle
        Me.LabelFilLinea.shapeEndControl = Nothing
        Me.LabelFilLinea.shapeStartControl = Me.LabelSelFilLinea
        Me.LabelFilLinea.skinElement = ownControls.skin.skinElements.frame
        Me.LabelFilLinea.skinIndex = CType(1, Short)
        Me.LabelFilLinea.toolTip = Me.ToolTip1
        Me.LabelFilLinea.tooltipAuto = True
        Me.LabelFilLinea.tooltipShow = True
        Me.LabelFilLinea.tooltipText = Nothing
        Me.LabelFilLinea.wordWrap = False
        '
        'LabelSelFilLinea
        '
        resources.ApplyResources(Me.LabelSelFilLinea, "LabelSelFilLinea")
        Me.LabelSelFilLinea.BackColor = System.Drawing.Color.Transparent
        Me.LabelSelFilLinea.borderColor = System.Drawing.Color.Black
        Me.LabelSelFilLinea.corrigeFontPorResolucion = True
        Me.LabelSelFilLinea.custom_borderColor = System.Drawing.Color.Black
        Me.LabelSelFilLinea.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelSelFilLinea.custom_drawCustom = True
        Me.LabelSelFilLinea.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelSelFilLinea.drawShadow = True
        Me.LabelSelFilLinea.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelSelFilLinea.isButton = False
        Me.LabelSelFilLinea.isLightColor = True
        Me.LabelSelFilLinea.isPath = False
        Me.LabelSelFilLinea.Name = "LabelSelFilLinea"
        Me.LabelSelFilLinea.Shape = ownControls.labelPlus.shapes.rectangle
        Me.LabelSelFilLinea.shapeEndControl = Me.LabelFilLinea
        Me.LabelSelFilLinea.shapeStartControl = Nothing
        Me.LabelSelFilLinea.skinElement = ownControls.skin.skinElements.frame
        Me.LabelSelFilLinea.skinIndex = CType(1, Short)
        Me.LabelSelFilLinea.toolTip = Nothing
        Me.LabelSelFilLinea.tooltipAuto = False
        Me.LabelSelFilLinea.tooltipShow = False
        Me.LabelSelFilLinea.tooltipText = Nothing
        Me.LabelSelFilLinea.wordWrap = True
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 30000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        '
        'LabelFilLineaBasal
        '
        Me.LabelFilLineaBasal.AutoEllipsis = True
        Me.LabelFilLineaBasal.BackColor = System.Drawing.Color.Transparent
        Me.LabelFilLineaBasal.borderColor = System.Drawing.Color.Black
        Me.LabelFilLineaBasal.corrigeFontPorResolucion = True
        Me.LabelFilLineaBasal.custom_borderColor = System.Drawing.Color.Black
        Me.LabelFilLineaBasal.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelFilLineaBasal.custom_drawCustom = True
        Me.LabelFilLineaBasal.custom_fillColor = System.Drawing.Color.Beige
        resources.ApplyResources(Me.LabelFilLineaBasal, "LabelFilLineaBasal")
        Me.LabelFilLineaBasal.drawShadow = False
        Me.LabelFilLineaBasal.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelFilLineaBasal.isButton = False
        Me.LabelFilLineaBasal.isLightColor = True
        Me.LabelFilLineaBasal.isPath = False
        Me.LabelFilLineaBasal.Name = "LabelFilLineaBasal"
        Me.LabelFilLineaBasal.Shape = ownControls.labelPlus.shapes.rectangle
        Me.LabelFilLineaBasal.shapeEndControl = Nothing
        Me.LabelFilLineaBasal.shapeStartControl = Me.LabelSelFilBasal
        Me.LabelFilLineaBasal.skinElement = ownControls.skin.skinElements.frame
        Me.LabelFilLineaBasal.skinIndex = CType(1, Short)
        Me.LabelFilLineaBasal.toolTip = Me.ToolTip1
        Me.ToolTip1.SetToolTip(Me.LabelFilLineaBasal, resources.GetString("LabelFilLineaBasal.ToolTip"))
        Me.LabelFilLineaBasal.tooltipAuto = True
        Me.LabelFilLineaBasal.tooltipShow = True
        Me.LabelFilLineaBasal.tooltipText = "LabelFilLineaBasal"
        Me.LabelFilLineaBasal.wordWrap = False
        '
        'LabelSelFilBasal
        '
        resources.ApplyResources(Me.LabelSelFilBasal, "LabelSelFilBasal")
        Me.LabelSelFilBasal.BackColor = System.Drawing.Color.Transparent
        Me.LabelSelFilBasal.borderColor = System.Drawing.Color.Black
        Me.LabelSelFilBasal.corrigeFontPorResolucion = True
        Me.LabelSelFilBasal.custom_borderColor = System.Drawing.Color.Black
        Me.LabelSelFilBasal.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelSelFilBasal.custom_drawCustom = True
        Me.LabelSelFilBasal.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelSelFilBasal.drawShadow = True
        Me.LabelSelFilBasal.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelSelFilBasal.isButton = False
        Me.LabelSelFilBasal.isLightColor = True
        Me.LabelSelFilBasal.isPath = False
        Me.LabelSelFilBasal.Name = "LabelSelFilBasal"
        Me.LabelSelFilBasal.Shape = ownControls.labelPlus.shapes.rectangle
        Me.LabelSelFilBasal.shapeEndControl = Me.LabelFilLineaBasal
        Me.LabelSelFilBasal.shapeStartControl = Nothing
        Me.LabelSelFilBasal.skinElement = ownControls.skin.skinElements.frame
        Me.LabelSelFilBasal.skinIndex = CType(1, Short)
        Me.LabelSelFilBasal.toolTip = Nothing
        Me.LabelSelFilBasal.tooltipAuto = False
        Me.LabelSelFilBasal.tooltipShow = False
        Me.LabelSelFilBasal.tooltipText = Nothing
        Me.LabelSelFilBasal.wordWrap = True
        '
        'LabelFilPasabajos
        '
        Me.LabelFilPasabajos.AutoEllipsis = True
        Me.LabelFilPasabajos.BackColor = System.Drawing.Color.Transparent
        Me.LabelFilPasabajos.borderColor = System.Drawing.Color.Black
        Me.LabelFilPasabajos.corrigeFontPorResolucion = True
        Me.LabelFilPasabajos.custom_borderColor = System.Drawing.Color.Black
        Me.LabelFilPasabajos.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelFilPasabajos.custom_drawCustom = True
        Me.LabelFilPasabajos.custom_fillColor = System.Drawing.Color.Beige
        resources.ApplyResources(Me.LabelFilPasabajos, "LabelFilPasabajos")
        Me.LabelFilPasabajos.drawShadow = False
        Me.LabelFilPasabajos.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelFilPasabajos.isButton = False
        Me.LabelFilPasabajos.isLightColor = True
        Me.LabelFilPasabajos.isPath = False
        Me.LabelFilPasabajos.Name = "LabelFilPasabajos"
        Me.LabelFilPasabajos.Shape = ownControls.labelPlus.shapes.rectangle
        Me.LabelFilPasabajos.shapeEndControl = Nothing
        Me.LabelFilPasabajos.shapeStartControl = Me.LabelSelFilPasabajos
        Me.LabelFilPasabajos.skinElement = ownControls.skin.skinElements.frame
        Me.LabelFilPasabajos.skinIndex = CType(1, Short)
        Me.LabelFilPasabajos.toolTip = Me.ToolTip1
        Me.ToolTip1.SetToolTip(Me.LabelFilPasabajos, resources.GetString("LabelFilPasabajos.ToolTip"))
        Me.LabelFilPasabajos.tooltipAuto = True
        Me.LabelFilPasabajos.tooltipShow = True
        Me.LabelFilPasabajos.tooltipText = "LabelFilPasabajos"
        Me.LabelFilPasabajos.wordWrap = False
        '
        'LabelSelFilPasabajos
        '
        resources.ApplyResources(Me.LabelSelFilPasabajos, "LabelSelFilPasabajos")
        Me.LabelSelFilPasabajos.BackColor = System.Drawing.Color.Transparent
        Me.LabelSelFilPasabajos.borderColor = System.Drawing.Color.Black
        Me.LabelSelFilPasabajos.corrigeFontPorResolucion = True
        Me.LabelSelFilPasabajos.custom_borderColor = System.Drawing.Color.Black
        Me.LabelSelFilPasabajos.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelSelFilPasabajos.custom_drawCustom = True
        Me.LabelSelFilPasabajos.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelSelFilPasabajos.drawShadow = True
        Me.LabelSelFilPasabajos.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelSelFilPasabajos.isButton = False
        Me.LabelSelFilPasabajos.isLightColor = True
        Me.LabelSelFilPasabajos.isPath = False
        Me.LabelSelFilPasabajos.Name = "LabelSelFilPasabajos"
        Me.LabelSelFilPasabajos.Shape = ownControls.labelPlus.shapes.rectangle
        Me.LabelSelFilPasabajos.shapeEndControl = Me.LabelFilPasabajos
        Me.LabelSelFilPasabajos.shapeStartControl = Nothing
        Me.LabelSelFilPasabajos.skinElement = ownControls.skin.skinElements.frame
        Me.LabelSelFilPasabajos.skinIndex = CType(1, Short)
        Me.LabelSelFilPasabajos.toolTip = Nothing
        Me.LabelSelFilPasabajos.tooltipAuto = False
        Me.LabelSelFilPasabajos.tooltipShow = False
        Me.LabelSelFilPasabajos.tooltipText = Nothing
        Me.LabelSelFilPasabajos.wordWrap = True
        '
        'LabelFreqLinea
        '
        Me.LabelFreqLinea.AutoEllipsis = True
        Me.LabelFreqLinea.BackColor = System.Drawing.Color.Transparent
        Me.LabelFreqLinea.borderColor = System.Drawing.Color.Black
        Me.LabelFreqLinea.corrigeFontPorResolucion = True
        Me.LabelFreqLinea.custom_borderColor = System.Drawing.Color.Black
        Me.LabelFreqLinea.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelFreqLinea.custom_drawCustom = True
        Me.LabelFreqLinea.custom_fillColor = System.Drawing.Color.Beige
        resources.ApplyResources(Me.LabelFreqLinea, "LabelFreqLinea")
        Me.LabelFreqLinea.drawShadow = False
        Me.LabelFreqLinea.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelFreqLinea.isButton = False
        Me.LabelFreqLinea.isLightColor = True
        Me.LabelFreqLinea.isPath = False
        Me.LabelFreqLinea.Name = "LabelFreqLinea"
        Me.LabelFreqLinea.Shape = ownControls.labelPlus.shapes.rectangle
        Me.LabelFreqLinea.shapeEndControl = Nothing
        Me.LabelFreqLinea.shapeStartControl = Me.LabelSelFreqLinea
        Me.LabelFreqLinea.skinElement = ownControls.skin.skinElements.frame
        Me.LabelFreqLinea.skinIndex = CType(1, Short)
        Me.LabelFreqLinea.toolTip = Me.ToolTip1
        Me.LabelFreqLinea.tooltipAuto = True
        Me.LabelFreqLinea.tooltipShow = True
        Me.LabelFreqLinea.tooltipText = Nothing
        Me.LabelFreqLinea.wordWrap = False
        '
        'LabelSelFreqLinea
        '
        resources.ApplyResources(Me.LabelSelFreqLinea, "LabelSelFreqLinea")
        Me.LabelSelFreqLinea.BackColor = System.Drawing.Color.Transparent
        Me.LabelSelFreqLinea.borderColor = System.Drawing.Color.Black
        Me.LabelSelFreqLinea.corrigeFontPorResolucion = True
        Me.LabelSelFreqLinea.custom_borderColor = System.Drawing.Color.Black
        Me.LabelSelFreqLinea.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelSelFreqLinea.custom_drawCustom = True
        Me.LabelSelFreqLinea.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelSelFreqLinea.drawShadow = True
        Me.LabelSelFreqLinea.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelSelFreqLinea.isButton = False
        Me.LabelSelFreqLinea.isLightColor = True
        Me.LabelSelFreqLinea.isPath = False
        Me.LabelSelFreqLinea.Name = "LabelSelFreqLinea"
        Me.LabelSelFreqLinea.Shape = ownControls.labelPlus.shapes.rectangle
        Me.LabelSelFreqLinea.shapeEndControl = Me.LabelFreqLinea
        Me.LabelSelFreqLinea.shapeStartControl = Nothing
        Me.LabelSelFreqLinea.skinElement = ownControls.skin.skinElements.frame
        Me.LabelSelFreqLinea.skinIndex = CType(1, Short)
        Me.LabelSelFreqLinea.toolTip = Nothing
        Me.LabelSelFreqLinea.tooltipAuto = False
        Me.LabelSelFreqLinea.tooltipShow = False
        Me.LabelSelFreqLinea.tooltipText = Nothing
        Me.LabelSelFreqLinea.wordWrap = True
        '
        'FormOpcionesFiltro
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Controls.Add(Me.TableFondo)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FormOpcionesFiltro"
        Me.Opacity = 0R
        Me.TransparencyKey = System.Drawing.Color.Yellow
        Me.TableFondo.ResumeLayout(False)
        Me.TableFondo.PerformLayout()
        Me.Botones.ResumeLayout(False)
        Me.Botones.PerformLayout()
        Me.TableConfigFiltro.ResumeLayout(False)
        Me.TableConfigFiltro.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TableFondo As ownControls.tableLayoutPanelPlus
    Friend WithEvents TableConfigFiltro As ownControls.tableLayoutPanelPlus
    Friend WithEvents LabelFilLinea As ownControls.labelPlus
    Friend WithEvents LabelSelFilLinea As ownControls.labelPlus
    Friend WithEvents LabelFilLineaBasal As ownControls.labelPlus
    Friend WithEvents LabelFreqLinea As ownControls.labelPlus
    Friend WithEvents LabelSelFilBasal As ownControls.labelPlus
    Friend WithEvents LabelSelFreqLinea As ownControls.labelPlus
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents LabelSelFilPasabajos As ownControls.labelPlus
    Friend WithEvents LabelFilPasabajos As ownControls.labelPlus
    Friend WithEvents Botones As ownControls.toolstripPlus
    Friend WithEvents Boton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Boton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BotonFreqLinea As ownControls.buttonPlus
    Friend WithEvents BotonFilLinea As ownControls.buttonPlus
    Friend WithEvents BotonFilLineaBasal As ownControls.buttonPlus
    Friend WithEvents BotonFilTremor As ownControls.buttonPlus
End Class
