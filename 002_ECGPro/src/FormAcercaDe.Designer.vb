<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormAcercaDe
    Inherits ownControls.formPlus

    'Form sobrescribe a Dispose para limpiar la lista de componentes.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormAcercaDe))
        Me.TableFondo = New ownControls.tableLayoutPanelPlus()
        Me.TableBotonera = New ownControls.tableLayoutPanelPlus()
        Me.BotonAyuda = New ownControls.buttonPlus()
        Me.BotonSalir = New ownControls.buttonPlus()
        Me.BotonVolver = New ownControls.buttonPlus()
        Me.TableU1 = New ownControls.tableLayoutPanelPlus()
        Me.TableInfo = New ownControls.tableLayoutPanelPlus()
        Me.LabelPC2 = New ownControls.labelPlus()
        Me.LabelVersion = New ownControls.labelPlus()
        Me.LabelInfo = New ownControls.labelPlus()
        Me.LabelPC = New ownControls.labelPlus()
        Me.LabelOS = New ownControls.labelPlus()
        Me.TableFondo.SuspendLayout()
        Me.TableBotonera.SuspendLayout()
        Me.TableU1.SuspendLayout()
        Me.TableInfo.SuspendLayout()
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
        Me.TableFondo.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.rectangular
        Me.TableFondo.skinElement = ownControls.skin.skinElements.form
        Me.TableFondo.skinIndex = CType(0, Short)
        '
        'TableBotonera
        '
        resources.ApplyResources(Me.TableBotonera, "TableBotonera")
        Me.TableBotonera.BackgroundImage = My.Resources.Resources.bitmap_barra_botones
        Me.TableBotonera.borderColor = System.Drawing.SystemColors.ActiveBorder
        Me.TableFondo.SetColumnSpan(Me.TableBotonera, 9)
        Me.TableBotonera.Controls.Add(Me.BotonAyuda, 1, 0)
        Me.TableBotonera.Controls.Add(Me.BotonSalir, 5, 0)
        Me.TableBotonera.Controls.Add(Me.BotonVolver, 0, 0)
        Me.TableBotonera.fillColor = System.Drawing.SystemColors.Control
        Me.TableBotonera.Name = "TableBotonera"
        Me.TableBotonera.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.rectangular
        Me.TableBotonera.skinElement = ownControls.skin.skinElements.form
        Me.TableBotonera.skinIndex = CType(0, Short)
        '
        'BotonAyuda
        '
        resources.ApplyResources(Me.BotonAyuda, "BotonAyuda")
        Me.BotonAyuda.BackColor = System.Drawing.Color.Transparent
        Me.BotonAyuda.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonAyuda.corrigeFontPorResolucion = True
        Me.BotonAyuda.custom_borderColor = System.Drawing.Color.Black
        Me.BotonAyuda.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonAyuda.custom_drawCustom = False
        Me.BotonAyuda.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonAyuda.DisabledColor = System.Drawing.Color.Gray
        Me.BotonAyuda.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonAyuda.FlatAppearance.BorderSize = 0
        Me.BotonAyuda.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonAyuda.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonAyuda.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonAyuda.flatAppearence_MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonAyuda.flatAppearence_MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonAyuda.Image = My.Resources.Resources.boton_ayuda
        Me.BotonAyuda.isLightColor = True
        Me.BotonAyuda.Name = "BotonAyuda"
        Me.BotonAyuda.skinElement = ownControls.skin.skinElements.form
        Me.BotonAyuda.skinIndex = CType(0, Short)
        Me.BotonAyuda.TabStop = False
        Me.BotonAyuda.toolTip = Nothing
        Me.BotonAyuda.tooltipAuto = False
        Me.BotonAyuda.tooltipShow = False
        Me.BotonAyuda.tooltipText = Nothing
        Me.BotonAyuda.UseVisualStyleBackColor = False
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
        Me.BotonSalir.skinElement = ownControls.skin.skinElements.form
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
        Me.BotonVolver.skinElement = ownControls.skin.skinElements.form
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
        Me.TableU1.Controls.Add(Me.TableInfo, 1, 0)
        Me.TableU1.fillColor = System.Drawing.SystemColors.Control
        Me.TableU1.Name = "TableU1"
        Me.TableU1.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.rectangular
        Me.TableU1.skinElement = ownControls.skin.skinElements.form
        Me.TableU1.skinIndex = CType(0, Short)
        '
        'TableInfo
        '
        resources.ApplyResources(Me.TableInfo, "TableInfo")
        Me.TableInfo.borderColor = System.Drawing.Color.Black
        Me.TableInfo.Controls.Add(Me.LabelPC2, 0, 4)
        Me.TableInfo.Controls.Add(Me.LabelInfo, 0, 0)
        Me.TableInfo.Controls.Add(Me.LabelPC, 0, 3)
        Me.TableInfo.Controls.Add(Me.LabelOS, 0, 2)
        Me.TableInfo.Controls.Add(Me.LabelVersion, 0, 1)
        Me.TableInfo.fillColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TableInfo.Name = "TableInfo"
        Me.TableInfo.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.roundRect
        Me.TableInfo.skinElement = ownControls.skin.skinElements.label
        Me.TableInfo.skinIndex = CType(0, Short)
        '
        'LabelPC2
        '
        resources.ApplyResources(Me.LabelPC2, "LabelPC2")
        Me.LabelPC2.BackColor = System.Drawing.Color.Transparent
        Me.LabelPC2.borderColor = System.Drawing.Color.Black
        Me.LabelPC2.corrigeFontPorResolucion = True
        Me.LabelPC2.custom_borderColor = System.Drawing.Color.Black
        Me.LabelPC2.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelPC2.custom_drawCustom = True
        Me.LabelPC2.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelPC2.drawShadow = True
        Me.LabelPC2.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelPC2.isButton = False
        Me.LabelPC2.isLightColor = True
        Me.LabelPC2.isPath = False
        Me.LabelPC2.Name = "LabelPC2"
        Me.LabelPC2.Shape = ownControls.labelPlus.shapes.roundRect
        Me.LabelPC2.shapeEndControl = Nothing
        Me.LabelPC2.shapeStartControl = Me.LabelVersion
        Me.LabelPC2.skinElement = ownControls.skin.skinElements.menuDerecho
        Me.LabelPC2.skinIndex = CType(1, Short)
        Me.LabelPC2.toolTip = Nothing
        Me.LabelPC2.tooltipAuto = False
        Me.LabelPC2.tooltipShow = False
        Me.LabelPC2.tooltipText = Nothing
        Me.LabelPC2.wordWrap = True
        '
        'LabelVersion
        '
        resources.ApplyResources(Me.LabelVersion, "LabelVersion")
        Me.LabelVersion.BackColor = System.Drawing.Color.Transparent
        Me.LabelVersion.borderColor = System.Drawing.Color.Black
        Me.LabelVersion.corrigeFontPorResolucion = True
        Me.LabelVersion.custom_borderColor = System.Drawing.Color.Black
        Me.LabelVersion.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelVersion.custom_drawCustom = True
        Me.LabelVersion.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelVersion.drawShadow = True
        Me.LabelVersion.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelVersion.isButton = False
        Me.LabelVersion.isLightColor = True
        Me.LabelVersion.isPath = False
        Me.LabelVersion.Name = "LabelVersion"
        Me.LabelVersion.Shape = ownControls.labelPlus.shapes.roundRect
        Me.LabelVersion.shapeEndControl = Me.LabelPC2
        Me.LabelVersion.shapeStartControl = Nothing
        Me.LabelVersion.skinElement = ownControls.skin.skinElements.menuDerecho
        Me.LabelVersion.skinIndex = CType(1, Short)
        Me.LabelVersion.toolTip = Nothing
        Me.LabelVersion.tooltipAuto = False
        Me.LabelVersion.tooltipShow = False
        Me.LabelVersion.tooltipText = Nothing
        Me.LabelVersion.wordWrap = True
        '
        'LabelInfo
        '
        resources.ApplyResources(Me.LabelInfo, "LabelInfo")
        Me.LabelInfo.BackColor = System.Drawing.Color.Transparent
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
        Me.LabelInfo.Shape = ownControls.labelPlus.shapes.roundRect
        Me.LabelInfo.shapeEndControl = Nothing
        Me.LabelInfo.shapeStartControl = Nothing
        Me.LabelInfo.skinElement = ownControls.skin.skinElements.menuDerecho
        Me.LabelInfo.skinIndex = CType(2, Short)
        Me.LabelInfo.Tag = ""
        Me.LabelInfo.toolTip = Nothing
        Me.LabelInfo.tooltipAuto = False
        Me.LabelInfo.tooltipShow = False
        Me.LabelInfo.tooltipText = Nothing
        Me.LabelInfo.wordWrap = True
        '
        'LabelPC
        '
        resources.ApplyResources(Me.LabelPC, "LabelPC")
        Me.LabelPC.BackColor = System.Drawing.Color.Transparent
        Me.LabelPC.borderColor = System.Drawing.Color.Black
        Me.LabelPC.corrigeFontPorResolucion = True
        Me.LabelPC.custom_borderColor = System.Drawing.Color.Black
        Me.LabelPC.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelPC.custom_drawCustom = True
        Me.LabelPC.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelPC.drawShadow = True
        Me.LabelPC.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelPC.isButton = False
        Me.LabelPC.isLightColor = True
        Me.LabelPC.isPath = False
        Me.LabelPC.Name = "LabelPC"
        Me.LabelPC.Shape = ownControls.labelPlus.shapes.roundRect
        Me.LabelPC.shapeEndControl = Me.LabelPC2
        Me.LabelPC.shapeStartControl = Me.LabelVersion
        Me.LabelPC.skinElement = ownControls.skin.skinElements.menuDerecho
        Me.LabelPC.skinIndex = CType(1, Short)
        Me.LabelPC.toolTip = Nothing
        Me.LabelPC.tooltipAuto = False
        Me.LabelPC.tooltipShow = False
        Me.LabelPC.tooltipText = Nothing
        Me.LabelPC.wordWrap = True
        '
        'LabelOS
        '
        resources.ApplyResources(Me.LabelOS, "LabelOS")
        Me.LabelOS.BackColor = System.Drawing.Color.Transparent
        Me.LabelOS.borderColor = System.Drawing.Color.Black
        Me.LabelOS.corrigeFontPorResolucion = True
        Me.LabelOS.custom_borderColor = System.Drawing.Color.Black
        Me.LabelOS.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelOS.custom_drawCustom = True
        Me.LabelOS.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelOS.drawShadow = True
        Me.LabelOS.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelOS.isButton = False
        Me.LabelOS.isLightColor = True
        Me.LabelOS.isPath = False
        Me.LabelOS.Name = "LabelOS"
        Me.LabelOS.Shape = ownControls.labelPlus.shapes.roundRect
        Me.LabelOS.shapeEndControl = Me.LabelPC2
        Me.LabelOS.shapeStartControl = Me.LabelVersion
        Me.LabelOS.skinElement = ownControls.skin.skinElements.menuDerecho
        Me.LabelOS.skinIndex = CType(1, Short)
        Me.LabelOS.toolTip = Nothing
        Me.LabelOS.tooltipAuto = False
        Me.LabelOS.tooltipShow = False
        Me.LabelOS.tooltipText = Nothing
        Me.LabelOS.wordWrap = True
        '
        'FormAcercaDe
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableFondo)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.interceptMaximize = True
        Me.MaximizeBox = False
        Me.Moveable = False
        Me.Name = "FormAcercaDe"
        Me.Opacity = 0R
        Me.ShowInTaskbar = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TableFondo.ResumeLayout(False)
        Me.TableFondo.PerformLayout()
        Me.TableBotonera.ResumeLayout(False)
        Me.TableBotonera.PerformLayout()
        Me.TableU1.ResumeLayout(False)
        Me.TableU1.PerformLayout()
        Me.TableInfo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LabelVersion As ownControls.labelPlus
    Friend WithEvents LabelInfo As ownControls.labelPlus
    Friend WithEvents LabelOS As ownControls.labelPlus
    Friend WithEvents LabelPC As ownControls.labelPlus
    Friend WithEvents LabelPC2 As ownControls.labelPlus
    Friend WithEvents TableFondo As ownControls.tableLayoutPanelPlus
    Friend WithEvents TableBotonera As ownControls.tableLayoutPanelPlus
    Friend WithEvents TableU1 As ownControls.tableLayoutPanelPlus
    Friend WithEvents TableInfo As ownControls.tableLayoutPanelPlus
    Friend WithEvents BotonVolver As ownControls.buttonPlus
    Friend WithEvents BotonSalir As ownControls.buttonPlus
    Friend WithEvents BotonAyuda As ownControls.buttonPlus
End Class
