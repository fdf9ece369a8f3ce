<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormOpcionesECG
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormOpcionesECG))
        Me.TableFondo = New ownControls.tableLayoutPanelPlus()
        Me.BotonLatidos = New ownControls.buttonPlus()
        Me.BotonAmplitud = New ownControls.buttonPlus()
        Me.BotonVelocidad = New ownControls.buttonPlus()
        Me.BotonColorECG = New ownControls.buttonPlus()
        Me.BotonBeep = New ownControls.buttonPlus()
        Me.BotonRitmo = New ownControls.buttonPlus()
        Me.BotonPresentacion = New ownControls.buttonPlus()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.LabelColorECG = New ownControls.labelPlus()
        Me.LabelOpcColorECG = New ownControls.labelPlus()
        Me.Botones = New ownControls.toolstripPlus()
        Me.Boton1 = New System.Windows.Forms.ToolStripButton()
        Me.Boton2 = New System.Windows.Forms.ToolStripButton()
        Me.LabelAmp = New ownControls.labelPlus()
        Me.LabelSelAmp = New ownControls.labelPlus()
        Me.LabelRitmo = New ownControls.labelPlus()
        Me.LabelSelRitmo = New ownControls.labelPlus()
        Me.LabelVel = New ownControls.labelPlus()
        Me.LabelSelVel = New ownControls.labelPlus()
        Me.LabelPresentacion = New ownControls.labelPlus()
        Me.LabelSelPresentacion = New ownControls.labelPlus()
        Me.LabelOpcBeep = New ownControls.labelPlus()
        Me.LabelBeep = New ownControls.labelPlus()
        Me.LabelLatidos = New ownControls.labelPlus()
        Me.LabelOpcLatidos = New ownControls.labelPlus()
        Me.TableFondo.SuspendLayout()
        Me.Botones.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableFondo
        '
        resources.ApplyResources(Me.TableFondo, "TableFondo")
        Me.TableFondo.borderColor = System.Drawing.Color.Black
        Me.TableFondo.Controls.Add(Me.BotonLatidos, 5, 2)
        Me.TableFondo.Controls.Add(Me.BotonAmplitud, 5, 1)
        Me.TableFondo.Controls.Add(Me.BotonVelocidad, 5, 0)
        Me.TableFondo.Controls.Add(Me.BotonColorECG, 2, 3)
        Me.TableFondo.Controls.Add(Me.BotonBeep, 2, 2)
        Me.TableFondo.Controls.Add(Me.BotonRitmo, 2, 1)
        Me.TableFondo.Controls.Add(Me.BotonPresentacion, 2, 0)
        Me.TableFondo.Controls.Add(Me.Botones, 0, 4)
        Me.TableFondo.Controls.Add(Me.LabelAmp, 4, 1)
        Me.TableFondo.Controls.Add(Me.LabelSelAmp, 3, 1)
        Me.TableFondo.Controls.Add(Me.LabelRitmo, 1, 1)
        Me.TableFondo.Controls.Add(Me.LabelSelRitmo, 0, 1)
        Me.TableFondo.Controls.Add(Me.LabelVel, 4, 0)
        Me.TableFondo.Controls.Add(Me.LabelPresentacion, 1, 0)
        Me.TableFondo.Controls.Add(Me.LabelSelVel, 3, 0)
        Me.TableFondo.Controls.Add(Me.LabelSelPresentacion, 0, 0)
        Me.TableFondo.Controls.Add(Me.LabelOpcBeep, 0, 2)
        Me.TableFondo.Controls.Add(Me.LabelBeep, 1, 2)
        Me.TableFondo.Controls.Add(Me.LabelLatidos, 4, 2)
        Me.TableFondo.Controls.Add(Me.LabelOpcLatidos, 3, 2)
        Me.TableFondo.Controls.Add(Me.LabelOpcColorECG, 0, 3)
        Me.TableFondo.Controls.Add(Me.LabelColorECG, 1, 3)
        Me.TableFondo.fillColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TableFondo.Name = "TableFondo"
        Me.TableFondo.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.rectangular
        Me.TableFondo.skinElement = ownControls.skin.skinElements.tableLayoutPanel
        Me.TableFondo.skinIndex = CType(0, Short)
        '
        'BotonLatidos
        '
        resources.ApplyResources(Me.BotonLatidos, "BotonLatidos")
        Me.BotonLatidos.BackColor = System.Drawing.Color.Transparent
        Me.BotonLatidos.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonLatidos.corrigeFontPorResolucion = True
        Me.BotonLatidos.custom_borderColor = System.Drawing.Color.Black
        Me.BotonLatidos.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonLatidos.custom_drawCustom = False
        Me.BotonLatidos.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonLatidos.DisabledColor = System.Drawing.Color.Gray
        Me.BotonLatidos.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonLatidos.FlatAppearance.BorderSize = 0
        Me.BotonLatidos.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonLatidos.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonLatidos.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonLatidos.flatAppearence_MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonLatidos.flatAppearence_MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonLatidos.isLightColor = True
        Me.BotonLatidos.Name = "BotonLatidos"
        Me.BotonLatidos.skinElement = ownControls.skin.skinElements.label
        Me.BotonLatidos.skinIndex = CType(0, Short)
        Me.BotonLatidos.TabStop = False
        Me.BotonLatidos.toolTip = Nothing
        Me.BotonLatidos.tooltipAuto = False
        Me.BotonLatidos.tooltipShow = False
        Me.BotonLatidos.tooltipText = Nothing
        Me.BotonLatidos.UseVisualStyleBackColor = False
        '
        'BotonAmplitud
        '
        resources.ApplyResources(Me.BotonAmplitud, "BotonAmplitud")
        Me.BotonAmplitud.BackColor = System.Drawing.Color.Transparent
        Me.BotonAmplitud.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonAmplitud.corrigeFontPorResolucion = True
        Me.BotonAmplitud.custom_borderColor = System.Drawing.Color.Black
        Me.BotonAmplitud.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonAmplitud.custom_drawCustom = False
        Me.BotonAmplitud.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonAmplitud.DisabledColor = System.Drawing.Color.Gray
        Me.BotonAmplitud.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonAmplitud.FlatAppearance.BorderSize = 0
        Me.BotonAmplitud.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonAmplitud.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonAmplitud.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonAmplitud.flatAppearence_MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonAmplitud.flatAppearence_MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonAmplitud.isLightColor = True
        Me.BotonAmplitud.Name = "BotonAmplitud"
        Me.BotonAmplitud.skinElement = ownControls.skin.skinElements.label
        Me.BotonAmplitud.skinIndex = CType(0, Short)
        Me.BotonAmplitud.TabStop = False
        Me.BotonAmplitud.toolTip = Nothing
        Me.BotonAmplitud.tooltipAuto = False
        Me.BotonAmplitud.tooltipShow = False
        Me.BotonAmplitud.tooltipText = Nothing
        Me.BotonAmplitud.UseVisualStyleBackColor = False
        '
        'BotonVelocidad
        '
        resources.ApplyResources(Me.BotonVelocidad, "BotonVelocidad")
        Me.BotonVelocidad.BackColor = System.Drawing.Color.Transparent
        Me.BotonVelocidad.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonVelocidad.corrigeFontPorResolucion = True
        Me.BotonVelocidad.custom_borderColor = System.Drawing.Color.Black
        Me.BotonVelocidad.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonVelocidad.custom_drawCustom = False
        Me.BotonVelocidad.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonVelocidad.DisabledColor = System.Drawing.Color.Gray
        Me.BotonVelocidad.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonVelocidad.FlatAppearance.BorderSize = 0
        Me.BotonVelocidad.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonVelocidad.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonVelocidad.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonVelocidad.flatAppearence_MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonVelocidad.flatAppearence_MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonVelocidad.isLightColor = True
        Me.BotonVelocidad.Name = "BotonVelocidad"
        Me.BotonVelocidad.skinElement = ownControls.skin.skinElements.label
        Me.BotonVelocidad.skinIndex = CType(0, Short)
        Me.BotonVelocidad.TabStop = False
        Me.BotonVelocidad.toolTip = Nothing
        Me.BotonVelocidad.tooltipAuto = False
        Me.BotonVelocidad.tooltipShow = False
        Me.BotonVelocidad.tooltipText = Nothing
        Me.BotonVelocidad.UseVisualStyleBackColor = False
        '
        'BotonColorECG
        '
        resources.ApplyResources(Me.BotonColorECG, "BotonColorECG")
        Me.BotonColorECG.BackColor = System.Drawing.Color.Transparent
        Me.BotonColorECG.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonColorECG.corrigeFontPorResolucion = True
        Me.BotonColorECG.custom_borderColor = System.Drawing.Color.Black
        Me.BotonColorECG.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonColorECG.custom_drawCustom = False
        Me.BotonColorECG.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonColorECG.DisabledColor = System.Drawing.Color.Gray
        Me.BotonColorECG.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonColorECG.FlatAppearance.BorderSize = 0
        Me.BotonColorECG.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonColorECG.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonColorECG.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonColorECG.flatAppearence_MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonColorECG.flatAppearence_MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonColorECG.isLightColor = True
        Me.BotonColorECG.Name = "BotonColorECG"
        Me.BotonColorECG.skinElement = ownControls.skin.skinElements.label
        Me.BotonColorECG.skinIndex = CType(0, Short)
        Me.BotonColorECG.TabStop = False
        Me.BotonColorECG.toolTip = Nothing
        Me.BotonColorECG.tooltipAuto = False
        Me.BotonColorECG.tooltipShow = False
        Me.BotonColorECG.tooltipText = Nothing
        Me.BotonColorECG.UseVisualStyleBackColor = False
        '
        'BotonBeep
        '
        resources.ApplyResources(Me.BotonBeep, "BotonBeep")
        Me.BotonBeep.BackColor = System.Drawing.Color.Transparent
        Me.BotonBeep.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonBeep.corrigeFontPorResolucion = True
        Me.BotonBeep.custom_borderColor = System.Drawing.Color.Black
        Me.BotonBeep.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonBeep.custom_drawCustom = False
        Me.BotonBeep.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonBeep.DisabledColor = System.Drawing.Color.Gray
        Me.BotonBeep.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonBeep.FlatAppearance.BorderSize = 0
        Me.BotonBeep.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonBeep.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonBeep.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonBeep.flatAppearence_MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonBeep.flatAppearence_MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonBeep.isLightColor = True
        Me.BotonBeep.Name = "BotonBeep"
        Me.BotonBeep.skinElement = ownControls.skin.skinElements.label
        Me.BotonBeep.skinIndex = CType(0, Short)
        Me.BotonBeep.TabStop = False
        Me.BotonBeep.toolTip = Nothing
        Me.BotonBeep.tooltipAuto = False
        Me.BotonBeep.tooltipShow = False
        Me.BotonBeep.tooltipText = Nothing
        Me.BotonBeep.UseVisualStyleBackColor = False
        '
        'BotonRitmo
        '
        resources.ApplyResources(Me.BotonRitmo, "BotonRitmo")
        Me.BotonRitmo.BackColor = System.Drawing.Color.Transparent
        Me.BotonRitmo.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonRitmo.corrigeFontPorResolucion = True
        Me.BotonRitmo.custom_borderColor = System.Drawing.Color.Black
        Me.BotonRitmo.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonRitmo.custom_drawCustom = False
        Me.BotonRitmo.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonRitmo.DisabledColor = System.Drawing.Color.Gray
        Me.BotonRitmo.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonRitmo.FlatAppearance.BorderSize = 0
        Me.BotonRitmo.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonRitmo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonRitmo.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonRitmo.flatAppearence_MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonRitmo.flatAppearence_MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonRitmo.isLightColor = True
        Me.BotonRitmo.Name = "BotonRitmo"
        Me.BotonRitmo.skinElement = ownControls.skin.skinElements.label
        Me.BotonRitmo.skinIndex = CType(0, Short)
        Me.BotonRitmo.TabStop = False
        Me.BotonRitmo.toolTip = Nothing
        Me.BotonRitmo.tooltipAuto = False
        Me.BotonRitmo.tooltipShow = False
        Me.BotonRitmo.tooltipText = Nothing
        Me.BotonRitmo.UseVisualStyleBackColor = False
        '
        'BotonPresentacion
        '
        resources.ApplyResources(Me.BotonPresentacion, "BotonPresentacion")
        Me.BotonPresentacion.BackColor = System.Drawing.Color.Transparent
        Me.BotonPresentacion.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonPresentacion.corrigeFontPorResolucion = True
        Me.BotonPresentacion.custom_borderColor = System.Drawing.Color.Black
        Me.BotonPresentacion.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonPresentacion.custom_drawCustom = False
        Me.BotonPresentacion.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonPresentacion.DisabledColor = System.Drawing.Color.Gray
        Me.BotonPresentacion.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonPresentacion.FlatAppearance.BorderSize = 0
        Me.BotonPresentacion.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonPresentacion.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonPresentacion.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonPresentacion.flatAppearence_MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonPresentacion.flatAppearence_MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonPresentacion.isLightColor = True
        Me.BotonPresentacion.Name = "BotonPresentacion"
        Me.BotonPresentacion.skinElement = ownControls.skin.skinElements.label
        Me.BotonPresentacion.skinIndex = CType(0, Short)
        Me.BotonPresentacion.TabStop = False
        Me.BotonPresentacion.toolTip = Nothing
        Me.BotonPresentacion.tooltipAuto = False
        Me.BotonPresentacion.tooltipShow = False
        Me.BotonPresentacion.tooltipText = Nothing
        Me.BotonPresentacion.UseVisualStyleBackColor = False
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 30000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        '
        'LabelColorECG
        '
        Me.LabelColorECG.AutoEllipsis = True
        Me.LabelColorECG.BackColor = System.Drawing.Color.Transparent
        Me.LabelColorECG.borderColor = System.Drawing.Color.Black
        Me.LabelColorECG.corrigeFontPorResolucion = True
        Me.LabelColorECG.custom_borderColor = System.Drawing.Color.Black
        Me.LabelColorECG.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelColorECG.custom_drawCustom = True
        Me.LabelColorECG.custom_fillColor = System.Drawing.Color.Beige
        resources.ApplyResources(Me.LabelColorECG, "LabelColorECG")
        Me.LabelColorECG.drawShadow = False
        Me.LabelColorECG.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelColorECG.isButton = False
        Me.LabelColorECG.isLightColor = True
        Me.LabelColorECG.isPath = False
        Me.LabelColorECG.Name = "LabelColorECG"
        Me.LabelColorECG.Shape = ownControls.labelPlus.shapes.rectangular
        Me.LabelColorECG.shapeEndControl = Nothing
        Me.LabelColorECG.shapeStartControl = Me.LabelOpcColorECG
        Me.LabelColorECG.skinElement = ownControls.skin.skinElements.menuStrip
        Me.LabelColorECG.skinIndex = CType(1, Short)
        Me.LabelColorECG.toolTip = Me.ToolTip1
        Me.ToolTip1.SetToolTip(Me.LabelColorECG, resources.GetString("LabelColorECG.ToolTip"))
        Me.LabelColorECG.tooltipAuto = True
        Me.LabelColorECG.tooltipShow = True
        Me.LabelColorECG.tooltipText = "LabelColorECG"
        Me.LabelColorECG.wordWrap = False
        '
        'LabelOpcColorECG
        '
        resources.ApplyResources(Me.LabelOpcColorECG, "LabelOpcColorECG")
        Me.LabelOpcColorECG.BackColor = System.Drawing.Color.Transparent
        Me.LabelOpcColorECG.borderColor = System.Drawing.Color.Black
        Me.LabelOpcColorECG.corrigeFontPorResolucion = True
        Me.LabelOpcColorECG.custom_borderColor = System.Drawing.Color.Black
        Me.LabelOpcColorECG.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelOpcColorECG.custom_drawCustom = True
        Me.LabelOpcColorECG.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelOpcColorECG.drawShadow = True
        Me.LabelOpcColorECG.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelOpcColorECG.isButton = False
        Me.LabelOpcColorECG.isLightColor = True
        Me.LabelOpcColorECG.isPath = False
        Me.LabelOpcColorECG.Name = "LabelOpcColorECG"
        Me.LabelOpcColorECG.Shape = ownControls.labelPlus.shapes.rectangular
        Me.LabelOpcColorECG.shapeEndControl = Me.LabelColorECG
        Me.LabelOpcColorECG.shapeStartControl = Nothing
        Me.LabelOpcColorECG.skinElement = ownControls.skin.skinElements.menuStrip
        Me.LabelOpcColorECG.skinIndex = CType(1, Short)
        Me.LabelOpcColorECG.toolTip = Nothing
        Me.LabelOpcColorECG.tooltipAuto = False
        Me.LabelOpcColorECG.tooltipShow = False
        Me.LabelOpcColorECG.tooltipText = Nothing
        Me.LabelOpcColorECG.wordWrap = True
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
        Me.Botones.skin_shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.rectangular
        Me.Botones.skinElement = ownControls.skin.skinElements.toolStrip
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
        'LabelAmp
        '
        Me.LabelAmp.AutoEllipsis = True
        Me.LabelAmp.BackColor = System.Drawing.Color.Transparent
        Me.LabelAmp.borderColor = System.Drawing.Color.Black
        Me.LabelAmp.corrigeFontPorResolucion = True
        Me.LabelAmp.custom_borderColor = System.Drawing.Color.Black
        Me.LabelAmp.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelAmp.custom_drawCustom = True
        Me.LabelAmp.custom_fillColor = System.Drawing.Color.Beige
        resources.ApplyResources(Me.LabelAmp, "LabelAmp")
        Me.LabelAmp.drawShadow = False
        Me.LabelAmp.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelAmp.isButton = False
        Me.LabelAmp.isLightColor = True
        Me.LabelAmp.isPath = False
        Me.LabelAmp.Name = "LabelAmp"
        Me.LabelAmp.Shape = ownControls.labelPlus.shapes.rectangular
        Me.LabelAmp.shapeEndControl = Nothing
        Me.LabelAmp.shapeStartControl = Me.LabelSelAmp
        Me.LabelAmp.skinElement = ownControls.skin.skinElements.menuStrip
        Me.LabelAmp.skinIndex = CType(1, Short)
        Me.LabelAmp.toolTip = Me.ToolTip1
        Me.LabelAmp.tooltipAuto = True
        Me.LabelAmp.tooltipShow = True
        Me.LabelAmp.tooltipText = Nothing
        Me.LabelAmp.wordWrap = False
        '
        'LabelSelAmp
        '
        resources.ApplyResources(Me.LabelSelAmp, "LabelSelAmp")
        Me.LabelSelAmp.BackColor = System.Drawing.Color.Transparent
        Me.LabelSelAmp.borderColor = System.Drawing.Color.Black
        Me.LabelSelAmp.corrigeFontPorResolucion = True
        Me.LabelSelAmp.custom_borderColor = System.Drawing.Color.Black
        Me.LabelSelAmp.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelSelAmp.custom_drawCustom = True
        Me.LabelSelAmp.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelSelAmp.drawShadow = True
        Me.LabelSelAmp.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelSelAmp.isButton = False
        Me.LabelSelAmp.isLightColor = True
        Me.LabelSelAmp.isPath = False
        Me.LabelSelAmp.Name = "LabelSelAmp"
        Me.LabelSelAmp.Shape = ownControls.labelPlus.shapes.rectangular
        Me.LabelSelAmp.shapeEndControl = Me.LabelAmp
        Me.LabelSelAmp.shapeStartControl = Nothing
        Me.LabelSelAmp.skinElement = ownControls.skin.skinElements.menuStrip
        Me.LabelSelAmp.skinIndex = CType(1, Short)
        Me.LabelSelAmp.toolTip = Nothing
        Me.LabelSelAmp.tooltipAuto = False
        Me.LabelSelAmp.tooltipShow = False
        Me.LabelSelAmp.tooltipText = Nothing
        Me.LabelSelAmp.wordWrap = True
        '
        'LabelRitmo
        '
        Me.LabelRitmo.AutoEllipsis = True
        Me.LabelRitmo.BackColor = System.Drawing.Color.Transparent
        Me.LabelRitmo.borderColor = System.Drawing.Color.Black
        Me.LabelRitmo.corrigeFontPorResolucion = True
        Me.LabelRitmo.custom_borderColor = System.Drawing.Color.Black
        Me.LabelRitmo.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelRitmo.custom_drawCustom = True
        Me.LabelRitmo.custom_fillColor = System.Drawing.Color.Beige
        resources.ApplyResources(Me.LabelRitmo, "LabelRitmo")
        Me.LabelRitmo.drawShadow = False
        Me.LabelRitmo.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelRitmo.isButton = False
        Me.LabelRitmo.isLightColor = True
        Me.LabelRitmo.isPath = False
        Me.LabelRitmo.Name = "LabelRitmo"
        Me.LabelRitmo.Shape = ownControls.labelPlus.shapes.rectangular
        Me.LabelRitmo.shapeEndControl = Nothing
        Me.LabelRitmo.shapeStartControl = Me.LabelSelRitmo
        Me.LabelRitmo.skinElement = ownControls.skin.skinElements.menuStrip
        Me.LabelRitmo.skinIndex = CType(1, Short)
        Me.LabelRitmo.toolTip = Me.ToolTip1
        Me.LabelRitmo.tooltipAuto = True
        Me.LabelRitmo.tooltipShow = True
        Me.LabelRitmo.tooltipText = Nothing
        Me.LabelRitmo.wordWrap = False
        '
        'LabelSelRitmo
        '
        resources.ApplyResources(Me.LabelSelRitmo, "LabelSelRitmo")
        Me.LabelSelRitmo.BackColor = System.Drawing.Color.Transparent
        Me.LabelSelRitmo.borderColor = System.Drawing.Color.Black
        Me.LabelSelRitmo.corrigeFontPorResolucion = True
        Me.LabelSelRitmo.custom_borderColor = System.Drawing.Color.Black
        Me.LabelSelRitmo.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelSelRitmo.custom_drawCustom = True
        Me.LabelSelRitmo.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelSelRitmo.drawShadow = True
        Me.LabelSelRitmo.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelSelRitmo.isButton = False
        Me.LabelSelRitmo.isLightColor = True
        Me.LabelSelRitmo.isPath = False
        Me.LabelSelRitmo.Name = "LabelSelRitmo"
        Me.LabelSelRitmo.Shape = ownControls.labelPlus.shapes.rectangular
        Me.LabelSelRitmo.shapeEndControl = Me.LabelRitmo
        Me.LabelSelRitmo.shapeStartControl = Nothing
        Me.LabelSelRitmo.skinElement = ownControls.skin.skinElements.menuStrip
        Me.LabelSelRitmo.skinIndex = CType(1, Short)
        Me.LabelSelRitmo.toolTip = Nothing
        Me.LabelSelRitmo.tooltipAuto = False
        Me.LabelSelRitmo.tooltipShow = False
        Me.LabelSelRitmo.tooltipText = Nothing
        Me.LabelSelRitmo.wordWrap = True
        '
        'LabelVel
        '
        Me.LabelVel.AutoEllipsis = True
        Me.LabelVel.BackColor = System.Drawing.Color.Transparent
        Me.LabelVel.borderColor = System.Drawing.Color.Black
        Me.LabelVel.corrigeFontPorResolucion = True
        Me.LabelVel.custom_borderColor = System.Drawing.Color.Black
        Me.LabelVel.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelVel.custom_drawCustom = True
        Me.LabelVel.custom_fillColor = System.Drawing.Color.Beige
        resources.ApplyResources(Me.LabelVel, "LabelVel")
        Me.LabelVel.drawShadow = False
        Me.LabelVel.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelVel.isButton = False
        Me.LabelVel.isLightColor = True
        Me.LabelVel.isPath = False
        Me.LabelVel.Name = "LabelVel"
        Me.LabelVel.Shape = ownControls.labelPlus.shapes.rectangular
        Me.LabelVel.shapeEndControl = Nothing
        Me.LabelVel.shapeStartControl = Me.LabelSelVel
        Me.LabelVel.skinElement = ownControls.skin.skinElements.menuStrip
        Me.LabelVel.skinIndex = CType(1, Short)
        Me.LabelVel.toolTip = Me.ToolTip1
        Me.LabelVel.tooltipAuto = True
        Me.LabelVel.tooltipShow = True
        Me.LabelVel.tooltipText = Nothing
        Me.LabelVel.wordWrap = False
        '
        'LabelSelVel
        '
        resources.ApplyResources(Me.LabelSelVel, "LabelSelVel")
        Me.LabelSelVel.BackColor = System.Drawing.Color.Transparent
        Me.LabelSelVel.borderColor = System.Drawing.Color.Black
        Me.LabelSelVel.corrigeFontPorResolucion = True
        Me.LabelSelVel.custom_borderColor = System.Drawing.Color.Black
        Me.LabelSelVel.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelSelVel.custom_drawCustom = True
        Me.LabelSelVel.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelSelVel.drawShadow = True
        Me.LabelSelVel.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelSelVel.isButton = False
        Me.LabelSelVel.isLightColor = True
        Me.LabelSelVel.isPath = False
        Me.LabelSelVel.Name = "LabelSelVel"
        Me.LabelSelVel.Shape = ownControls.labelPlus.shapes.rectangular
        Me.LabelSelVel.shapeEndControl = Me.LabelVel
        Me.LabelSelVel.shapeStartControl = Nothing
        Me.LabelSelVel.skinElement = ownControls.skin.skinElements.menuStrip
        Me.LabelSelVel.skinIndex = CType(1, Short)
        Me.LabelSelVel.toolTip = Nothing
        Me.LabelSelVel.tooltipAuto = False
        Me.LabelSelVel.tooltipShow = False
        Me.LabelSelVel.tooltipText = Nothing
        Me.LabelSelVel.wordWrap = True
        '
        'LabelPresentacion
        '
        Me.LabelPresentacion.AutoEllipsis = True
        Me.LabelPresentacion.BackColor = System.Drawing.Color.Transparent
        Me.LabelPresentacion.borderColor = System.Drawing.Color.Black
        Me.LabelPresentacion.corrigeFontPorResolucion = True
        Me.LabelPresentacion.custom_borderColor = System.Drawing.Color.Black
        Me.LabelPresentacion.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelPresentacion.custom_drawCustom = True
        Me.LabelPresentacion.custom_fillColor = System.Drawing.Color.Beige
        resources.ApplyResources(Me.LabelPresentacion, "LabelPresentacion")
        Me.LabelPresentacion.drawShadow = False
        Me.LabelPresentacion.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelPresentacion.isButton = False
        Me.LabelPresentacion.isLightColor = True
        Me.LabelPresentacion.isPath = False
        Me.LabelPresentacion.Name = "LabelPresentacion"
        Me.LabelPresentacion.Shape = ownControls.labelPlus.shapes.rectangular
        Me.LabelPresentacion.shapeEndControl = Nothing
        Me.LabelPresentacion.shapeStartControl = Me.LabelSelPresentacion
        Me.LabelPresentacion.skinElement = ownControls.skin.skinElements.menuStrip
        Me.LabelPresentacion.skinIndex = CType(1, Short)
        Me.LabelPresentacion.toolTip = Me.ToolTip1
        Me.LabelPresentacion.tooltipAuto = True
        Me.LabelPresentacion.tooltipShow = True
        Me.LabelPresentacion.tooltipText = Nothing
        Me.LabelPresentacion.wordWrap = False
        '
        'LabelSelPresentacion
        '
        resources.ApplyResources(Me.LabelSelPresentacion, "LabelSelPresentacion")
        Me.LabelSelPresentacion.BackColor = System.Drawing.Color.Transparent
        Me.LabelSelPresentacion.borderColor = System.Drawing.Color.Black
        Me.LabelSelPresentacion.corrigeFontPorResolucion = True
        Me.LabelSelPresentacion.custom_borderColor = System.Drawing.Color.Black
        Me.LabelSelPresentacion.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelSelPresentacion.custom_drawCustom = True
        Me.LabelSelPresentacion.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelSelPresentacion.drawShadow = True
        Me.LabelSelPresentacion.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelSelPresentacion.isButton = False
        Me.LabelSelPresentacion.isLightColor = True
        Me.LabelSelPresentacion.isPath = False
        Me.LabelSelPresentacion.Name = "LabelSelPresentacion"
        Me.LabelSelPresentacion.Shape = ownControls.labelPlus.shapes.rectangular
        Me.LabelSelPresentacion.shapeEndControl = Me.LabelPresentacion
        Me.LabelSelPresentacion.shapeStartControl = Nothing
        Me.LabelSelPresentacion.skinElement = ownControls.skin.skinElements.menuStrip
        Me.LabelSelPresentacion.skinIndex = CType(1, Short)
        Me.LabelSelPresentacion.toolTip = Nothing
        Me.LabelSelPresentacion.tooltipAuto = False
        Me.LabelSelPresentacion.tooltipShow = False
        Me.LabelSelPresentacion.tooltipText = Nothing
        Me.LabelSelPresentacion.wordWrap = True
        '
        'LabelOpcBeep
        '
        resources.ApplyResources(Me.LabelOpcBeep, "LabelOpcBeep")
        Me.LabelOpcBeep.BackColor = System.Drawing.Color.Transparent
        Me.LabelOpcBeep.borderColor = System.Drawing.Color.Black
        Me.LabelOpcBeep.corrigeFontPorResolucion = True
        Me.LabelOpcBeep.custom_borderColor = System.Drawing.Color.Black
        Me.LabelOpcBeep.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelOpcBeep.custom_drawCustom = True
        Me.LabelOpcBeep.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelOpcBeep.drawShadow = True
        Me.LabelOpcBeep.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelOpcBeep.isButton = False
        Me.LabelOpcBeep.isLightColor = True
        Me.LabelOpcBeep.isPath = False
        Me.LabelOpcBeep.Name = "LabelOpcBeep"
        Me.LabelOpcBeep.Shape = ownControls.labelPlus.shapes.rectangular
        Me.LabelOpcBeep.shapeEndControl = Me.LabelBeep
        Me.LabelOpcBeep.shapeStartControl = Nothing
        Me.LabelOpcBeep.skinElement = ownControls.skin.skinElements.menuStrip
        Me.LabelOpcBeep.skinIndex = CType(1, Short)
        Me.LabelOpcBeep.toolTip = Nothing
        Me.LabelOpcBeep.tooltipAuto = False
        Me.LabelOpcBeep.tooltipShow = False
        Me.LabelOpcBeep.tooltipText = Nothing
        Me.LabelOpcBeep.wordWrap = True
        '
        'LabelBeep
        '
        Me.LabelBeep.AutoEllipsis = True
        Me.LabelBeep.BackColor = System.Drawing.Color.Transparent
        Me.LabelBeep.borderColor = System.Drawing.Color.Black
        Me.LabelBeep.corrigeFontPorResolucion = True
        Me.LabelBeep.custom_borderColor = System.Drawing.Color.Black
        Me.LabelBeep.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelBeep.custom_drawCustom = True
        Me.LabelBeep.custom_fillColor = System.Drawing.Color.Beige
        resources.ApplyResources(Me.LabelBeep, "LabelBeep")
        Me.LabelBeep.drawShadow = False
        Me.LabelBeep.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelBeep.isButton = False
        Me.LabelBeep.isLightColor = True
        Me.LabelBeep.isPath = False
        Me.LabelBeep.Name = "LabelBeep"
        Me.LabelBeep.Shape = ownControls.labelPlus.shapes.rectangular
        Me.LabelBeep.shapeEndControl = Nothing
        Me.LabelBeep.shapeStartControl = Me.LabelOpcBeep
        Me.LabelBeep.skinElement = ownControls.skin.skinElements.menuStrip
        Me.LabelBeep.skinIndex = CType(1, Short)
        Me.LabelBeep.toolTip = Me.ToolTip1
        Me.LabelBeep.tooltipAuto = True
        Me.LabelBeep.tooltipShow = True
        Me.LabelBeep.tooltipText = Nothing
        Me.LabelBeep.wordWrap = False
        '
        'LabelLatidos
        '
        Me.LabelLatidos.AutoEllipsis = True
        Me.LabelLatidos.BackColor = System.Drawing.Color.Transparent
        Me.LabelLatidos.borderColor = System.Drawing.Color.Black
        Me.LabelLatidos.corrigeFontPorResolucion = True
        Me.LabelLatidos.custom_borderColor = System.Drawing.Color.Black
        Me.LabelLatidos.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelLatidos.custom_drawCustom = True
        Me.LabelLatidos.custom_fillColor = System.Drawing.Color.Beige
        resources.ApplyResources(Me.LabelLatidos, "LabelLatidos")
        Me.LabelLatidos.drawShadow = False
        Me.LabelLatidos.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelLatidos.isButton = False
        Me.LabelLatidos.isLightColor = True
        Me.LabelLatidos.isPath = False
        Me.LabelLatidos.Name = "LabelLatidos"
        Me.LabelLatidos.Shape = ownControls.labelPlus.shapes.rectangular
        Me.LabelLatidos.shapeEndControl = Nothing
        Me.LabelLatidos.shapeStartControl = Me.LabelOpcLatidos
        Me.LabelLatidos.skinElement = ownControls.skin.skinElements.menuStrip
        Me.LabelLatidos.skinIndex = CType(1, Short)
        Me.LabelLatidos.toolTip = Me.ToolTip1
        Me.LabelLatidos.tooltipAuto = True
        Me.LabelLatidos.tooltipShow = True
        Me.LabelLatidos.tooltipText = Nothing
        Me.LabelLatidos.wordWrap = False
        '
        'LabelOpcLatidos
        '
        resources.ApplyResources(Me.LabelOpcLatidos, "LabelOpcLatidos")
        Me.LabelOpcLatidos.BackColor = System.Drawing.Color.Transparent
        Me.LabelOpcLatidos.borderColor = System.Drawing.Color.Black
        Me.LabelOpcLatidos.corrigeFontPorResolucion = True
        Me.LabelOpcLatidos.custom_borderColor = System.Drawing.Color.Black
        Me.LabelOpcLatidos.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelOpcLatidos.custom_drawCustom = True
        Me.LabelOpcLatidos.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelOpcLatidos.drawShadow = True
        Me.LabelOpcLatidos.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelOpcLatidos.isButton = False
        Me.LabelOpcLatidos.isLightColor = True
        Me.LabelOpcLatidos.isPath = False
        Me.LabelOpcLatidos.Name = "LabelOpcLatidos"
        Me.LabelOpcLatidos.Shape = ownControls.labelPlus.shapes.rectangular
        Me.LabelOpcLatidos.shapeEndControl = Me.LabelLatidos
        Me.LabelOpcLatidos.shapeStartControl = Nothing
        Me.LabelOpcLatidos.skinElement = ownControls.skin.skinElements.menuStrip
        Me.LabelOpcLatidos.skinIndex = CType(1, Short)
        Me.LabelOpcLatidos.toolTip = Nothing
        Me.LabelOpcLatidos.tooltipAuto = False
        Me.LabelOpcLatidos.tooltipShow = False
        Me.LabelOpcLatidos.tooltipText = Nothing
        Me.LabelOpcLatidos.wordWrap = True
        '
        'FormOpcionesECG
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Controls.Add(Me.TableFondo)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FormOpcionesECG"
        Me.Opacity = 0.0R
        Me.TransparencyKey = System.Drawing.Color.Yellow
        Me.TableFondo.ResumeLayout(False)
        Me.TableFondo.PerformLayout()
        Me.Botones.ResumeLayout(False)
        Me.Botones.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableFondo As ownControls.tableLayoutPanelPlus
    Friend WithEvents LabelSelVel As ownControls.labelPlus
    Friend WithEvents LabelSelPresentacion As ownControls.labelPlus
    Friend WithEvents LabelVel As ownControls.labelPlus
    Friend WithEvents LabelPresentacion As ownControls.labelPlus
    Friend WithEvents LabelAmp As ownControls.labelPlus
    Friend WithEvents LabelSelAmp As ownControls.labelPlus
    Friend WithEvents LabelRitmo As ownControls.labelPlus
    Friend WithEvents LabelSelRitmo As ownControls.labelPlus
    Friend WithEvents LabelOpcBeep As ownControls.labelPlus
    Friend WithEvents LabelBeep As ownControls.labelPlus
    Friend WithEvents LabelLatidos As ownControls.labelPlus
    Friend WithEvents LabelOpcLatidos As ownControls.labelPlus
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents LabelOpcColorECG As ownControls.labelPlus
    Friend WithEvents LabelColorECG As ownControls.labelPlus
    Friend WithEvents Botones As ownControls.toolstripPlus
    Friend WithEvents Boton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Boton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BotonPresentacion As ownControls.buttonPlus
    Friend WithEvents BotonRitmo As ownControls.buttonPlus
    Friend WithEvents BotonBeep As ownControls.buttonPlus
    Friend WithEvents BotonColorECG As ownControls.buttonPlus
    Friend WithEvents BotonVelocidad As ownControls.buttonPlus
    Friend WithEvents BotonAmplitud As ownControls.buttonPlus
    Friend WithEvents BotonLatidos As ownControls.buttonPlus
End Class
