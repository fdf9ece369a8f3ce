<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormImpresion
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormImpresion))
        Me.TableFondo = New ownControls.tableLayoutPanelPlus()
        Me.Botones = New ownControls.toolstripPlus()
        Me.Boton1 = New System.Windows.Forms.ToolStripButton()
        Me.Boton2 = New System.Windows.Forms.ToolStripButton()
        Me.TableOpciones = New ownControls.tableLayoutPanelPlus()
        Me.CheckApaisada = New ownControls.checkBoxPlus()
        Me.CheckEstudioUnaHoja = New ownControls.checkBoxPlus()
        Me.CheckMediciones = New ownControls.checkBoxPlus()
        Me.LabelTitulo = New ownControls.labelPlus()
        Me.CheckInfoPaciente = New ownControls.checkBoxPlus()
        Me.CheckInfoEstudio = New ownControls.checkBoxPlus()
        Me.CheckResultados = New ownControls.checkBoxPlus()
        Me.CheckMarcas = New ownControls.checkBoxPlus()
        Me.TableFondo.SuspendLayout()
        Me.Botones.SuspendLayout()
        Me.TableOpciones.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableFondo
        '
        Me.TableFondo.AccessibleDescription = Nothing
        Me.TableFondo.AccessibleName = Nothing
        resources.ApplyResources(Me.TableFondo, "TableFondo")
        Me.TableFondo.BackColor = System.Drawing.Color.Transparent
        Me.TableFondo.BackgroundImage = Nothing
        Me.TableFondo.borderColor = System.Drawing.Color.Black
        Me.TableFondo.Controls.Add(Me.Botones, 0, 1)
        Me.TableFondo.Controls.Add(Me.TableOpciones, 0, 0)
        Me.TableFondo.fillColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TableFondo.Font = Nothing
        Me.TableFondo.Name = "TableFondo"
        Me.TableFondo.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.roundRectangle
        Me.TableFondo.skinElement = ownControls.skin.skinElements.formBottom
        Me.TableFondo.skinIndex = CType(0, Short)
        '
        'Botones
        '
        Me.Botones.AccessibleDescription = Nothing
        Me.Botones.AccessibleName = Nothing
        resources.ApplyResources(Me.Botones, "Botones")
        Me.Botones.BackColor = System.Drawing.Color.Transparent
        Me.Botones.BackgroundImage = Nothing
        Me.Botones.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.TableFondo.SetColumnSpan(Me.Botones, 6)
        Me.Botones.corrigeFontPorResolucion = True
        Me.Botones.Font = Nothing
        Me.Botones.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Botones.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Boton1, Me.Boton2})
        Me.Botones.Name = "Botones"
        Me.Botones.skin_borderColor = System.Drawing.Color.Black
        Me.Botones.skin_fillColor = System.Drawing.Color.GhostWhite
        Me.Botones.skin_shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.roundRectangle
        Me.Botones.skinElement = ownControls.skin.skinElements.toolStrip
        Me.Botones.skinIndex = CType(1, Short)
        Me.Botones.toolTip = Nothing
        Me.Botones.tooltipAuto = False
        Me.Botones.tooltipShow = False
        Me.Botones.tooltipText = Nothing
        '
        'Boton1
        '
        Me.Boton1.AccessibleDescription = Nothing
        Me.Boton1.AccessibleName = Nothing
        resources.ApplyResources(Me.Boton1, "Boton1")
        Me.Boton1.BackgroundImage = Nothing
        Me.Boton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Boton1.Name = "Boton1"
        '
        'Boton2
        '
        Me.Boton2.AccessibleDescription = Nothing
        Me.Boton2.AccessibleName = Nothing
        Me.Boton2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        resources.ApplyResources(Me.Boton2, "Boton2")
        Me.Boton2.BackColor = System.Drawing.Color.Transparent
        Me.Boton2.BackgroundImage = Nothing
        Me.Boton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Boton2.Name = "Boton2"
        '
        'TableOpciones
        '
        Me.TableOpciones.AccessibleDescription = Nothing
        Me.TableOpciones.AccessibleName = Nothing
        resources.ApplyResources(Me.TableOpciones, "TableOpciones")
        Me.TableOpciones.BackgroundImage = Nothing
        Me.TableOpciones.borderColor = System.Drawing.Color.Black
        Me.TableOpciones.Controls.Add(Me.CheckApaisada, 1, 2)
        Me.TableOpciones.Controls.Add(Me.CheckEstudioUnaHoja, 1, 1)
        Me.TableOpciones.Controls.Add(Me.CheckMediciones, 0, 4)
        Me.TableOpciones.Controls.Add(Me.LabelTitulo, 0, 0)
        Me.TableOpciones.Controls.Add(Me.CheckInfoPaciente, 0, 1)
        Me.TableOpciones.Controls.Add(Me.CheckInfoEstudio, 0, 2)
        Me.TableOpciones.Controls.Add(Me.CheckResultados, 0, 5)
        Me.TableOpciones.Controls.Add(Me.CheckMarcas, 0, 3)
        Me.TableOpciones.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TableOpciones.Font = Nothing
        Me.TableOpciones.Name = "TableOpciones"
        Me.TableOpciones.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.roundRectangle
        Me.TableOpciones.skinElement = ownControls.skin.skinElements.formBottom
        Me.TableOpciones.skinIndex = CType(1, Short)
        '
        'CheckApaisada
        '
        Me.CheckApaisada.AccessibleDescription = Nothing
        Me.CheckApaisada.AccessibleName = Nothing
        resources.ApplyResources(Me.CheckApaisada, "CheckApaisada")
        Me.CheckApaisada.BackgroundImage = Nothing
        Me.CheckApaisada.corrigeFontPorResolucion = True
        Me.CheckApaisada.Name = "CheckApaisada"
        Me.CheckApaisada.toolTip = Nothing
        Me.CheckApaisada.tooltipAuto = False
        Me.CheckApaisada.tooltipShow = False
        Me.CheckApaisada.tooltipText = Nothing
        Me.CheckApaisada.UseVisualStyleBackColor = True
        '
        'CheckEstudioUnaHoja
        '
        Me.CheckEstudioUnaHoja.AccessibleDescription = Nothing
        Me.CheckEstudioUnaHoja.AccessibleName = Nothing
        resources.ApplyResources(Me.CheckEstudioUnaHoja, "CheckEstudioUnaHoja")
        Me.CheckEstudioUnaHoja.BackgroundImage = Nothing
        Me.CheckEstudioUnaHoja.corrigeFontPorResolucion = True
        Me.CheckEstudioUnaHoja.Name = "CheckEstudioUnaHoja"
        Me.CheckEstudioUnaHoja.toolTip = Nothing
        Me.CheckEstudioUnaHoja.tooltipAuto = False
        Me.CheckEstudioUnaHoja.tooltipShow = False
        Me.CheckEstudioUnaHoja.tooltipText = Nothing
        Me.CheckEstudioUnaHoja.UseVisualStyleBackColor = True
        '
        'CheckMediciones
        '
        Me.CheckMediciones.AccessibleDescription = Nothing
        Me.CheckMediciones.AccessibleName = Nothing
        resources.ApplyResources(Me.CheckMediciones, "CheckMediciones")
        Me.CheckMediciones.BackgroundImage = Nothing
        Me.CheckMediciones.corrigeFontPorResolucion = True
        Me.CheckMediciones.Name = "CheckMediciones"
        Me.CheckMediciones.toolTip = Nothing
        Me.CheckMediciones.tooltipAuto = False
        Me.CheckMediciones.tooltipShow = False
        Me.CheckMediciones.tooltipText = Nothing
        Me.CheckMediciones.UseVisualStyleBackColor = True
        '
        'LabelTitulo
        '
        Me.LabelTitulo.AccessibleDescription = Nothing
        Me.LabelTitulo.AccessibleName = Nothing
        resources.ApplyResources(Me.LabelTitulo, "LabelTitulo")
        Me.LabelTitulo.BackColor = System.Drawing.Color.Transparent
        Me.LabelTitulo.borderColor = System.Drawing.Color.Black
        Me.TableOpciones.SetColumnSpan(Me.LabelTitulo, 2)
        Me.LabelTitulo.corrigeFontPorResolucion = True
        Me.LabelTitulo.custom_borderColor = System.Drawing.Color.Black
        Me.LabelTitulo.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelTitulo.custom_drawCustom = True
        Me.LabelTitulo.custom_fillColor = System.Drawing.Color.Beige
        Me.LabelTitulo.drawShadow = True
        Me.LabelTitulo.fillColor = System.Drawing.Color.RosyBrown
        Me.LabelTitulo.ForeColor = System.Drawing.Color.Black
        Me.LabelTitulo.isButton = False
        Me.LabelTitulo.isLightColor = True
        Me.LabelTitulo.isPath = False
        Me.LabelTitulo.Name = "LabelTitulo"
        Me.LabelTitulo.Shape = ownControls.labelPlus.shapes.roundRectangle
        Me.LabelTitulo.shapeEndControl = Nothing
        Me.LabelTitulo.shapeStartControl = Nothing
        Me.LabelTitulo.skinElement = ownControls.skin.skinElements.captionFenteriaForm
        Me.LabelTitulo.skinIndex = CType(2, Short)
        Me.LabelTitulo.toolTip = Nothing
        Me.LabelTitulo.tooltipAuto = False
        Me.LabelTitulo.tooltipShow = False
        Me.LabelTitulo.tooltipText = Nothing
        Me.LabelTitulo.wordWrap = True
        '
        'CheckInfoPaciente
        '
        Me.CheckInfoPaciente.AccessibleDescription = Nothing
        Me.CheckInfoPaciente.AccessibleName = Nothing
        resources.ApplyResources(Me.CheckInfoPaciente, "CheckInfoPaciente")
        Me.CheckInfoPaciente.BackgroundImage = Nothing
        Me.CheckInfoPaciente.corrigeFontPorResolucion = True
        Me.CheckInfoPaciente.Name = "CheckInfoPaciente"
        Me.CheckInfoPaciente.toolTip = Nothing
        Me.CheckInfoPaciente.tooltipAuto = False
        Me.CheckInfoPaciente.tooltipShow = False
        Me.CheckInfoPaciente.tooltipText = Nothing
        Me.CheckInfoPaciente.UseVisualStyleBackColor = True
        '
        'CheckInfoEstudio
        '
        Me.CheckInfoEstudio.AccessibleDescription = Nothing
        Me.CheckInfoEstudio.AccessibleName = Nothing
        resources.ApplyResources(Me.CheckInfoEstudio, "CheckInfoEstudio")
        Me.CheckInfoEstudio.BackgroundImage = Nothing
        Me.CheckInfoEstudio.corrigeFontPorResolucion = True
        Me.CheckInfoEstudio.Name = "CheckInfoEstudio"
        Me.CheckInfoEstudio.toolTip = Nothing
        Me.CheckInfoEstudio.tooltipAuto = False
        Me.CheckInfoEstudio.tooltipShow = False
        Me.CheckInfoEstudio.tooltipText = Nothing
        Me.CheckInfoEstudio.UseVisualStyleBackColor = True
        '
        'CheckResultados
        '
        Me.CheckResultados.AccessibleDescription = Nothing
        Me.CheckResultados.AccessibleName = Nothing
        resources.ApplyResources(Me.CheckResultados, "CheckResultados")
        Me.CheckResultados.BackgroundImage = Nothing
        Me.CheckResultados.corrigeFontPorResolucion = True
        Me.CheckResultados.Name = "CheckResultados"
        Me.CheckResultados.toolTip = Nothing
        Me.CheckResultados.tooltipAuto = False
        Me.CheckResultados.tooltipShow = False
        Me.CheckResultados.tooltipText = Nothing
        Me.CheckResultados.UseVisualStyleBackColor = True
        '
        'CheckMarcas
        '
        Me.CheckMarcas.AccessibleDescription = Nothing
        Me.CheckMarcas.AccessibleName = Nothing
        resources.ApplyResources(Me.CheckMarcas, "CheckMarcas")
        Me.CheckMarcas.BackgroundImage = Nothing
        Me.CheckMarcas.corrigeFontPorResolucion = True
        Me.CheckMarcas.Name = "CheckMarcas"
        Me.CheckMarcas.toolTip = Nothing
        Me.CheckMarcas.tooltipAuto = False
        Me.CheckMarcas.tooltipShow = False
        Me.CheckMarcas.tooltipText = Nothing
        Me.CheckMarcas.UseVisualStyleBackColor = True
        '
        'FormImpresion
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.TableFondo)
        Me.DoubleBuffered = True
        Me.Font = Nothing
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FormImpresion"
        Me.Opacity = 0.0R
        Me.TransparencyKey = System.Drawing.Color.Yellow
        Me.TableFondo.ResumeLayout(False)
        Me.TableFondo.PerformLayout()
        Me.Botones.ResumeLayout(False)
        Me.Botones.PerformLayout()
        Me.TableOpciones.ResumeLayout(False)
        Me.TableOpciones.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableFondo As ownControls.tableLayoutPanelPlus
    Friend WithEvents TableOpciones As ownControls.tableLayoutPanelPlus
    Friend WithEvents LabelTitulo As ownControls.labelPlus
    Friend WithEvents CheckResultados As ownControls.checkBoxPlus
    Friend WithEvents CheckInfoPaciente As ownControls.checkBoxPlus
    Friend WithEvents CheckInfoEstudio As ownControls.checkBoxPlus
    Friend WithEvents CheckMarcas As ownControls.checkBoxPlus
    Friend WithEvents CheckMediciones As ownControls.checkBoxPlus
    Friend WithEvents Botones As ownControls.toolstripPlus
    Friend WithEvents Boton1 As ToolStripButton
    Friend WithEvents Boton2 As ToolStripButton
    Friend WithEvents CheckEstudioUnaHoja As ownControls.checkBoxPlus
    Friend WithEvents CheckApaisada As ownControls.checkBoxPlus
End Class
