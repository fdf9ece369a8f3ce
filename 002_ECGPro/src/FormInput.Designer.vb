<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormInput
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormInput))
        Me.TableFondo = New ownControls.tableLayoutPanelPlus()
        Me.Botones = New ownControls.toolstripPlus()
        Me.Boton1 = New System.Windows.Forms.ToolStripButton()
        Me.Boton2 = New System.Windows.Forms.ToolStripButton()
        Me.TableText = New ownControls.tableLayoutPanelPlus()
        Me.PanelTexto = New ownControls.panelPlus()
        Me.TextInput = New System.Windows.Forms.TextBox()
        Me.TableFondo.SuspendLayout()
        Me.Botones.SuspendLayout()
        Me.TableText.SuspendLayout()
        Me.PanelTexto.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableFondo
        '
        resources.ApplyResources(Me.TableFondo, "TableFondo")
        Me.TableFondo.BackColor = System.Drawing.Color.Transparent
        Me.TableFondo.borderColor = System.Drawing.Color.Black
        Me.TableFondo.Controls.Add(Me.Botones, 0, 2)
        Me.TableFondo.Controls.Add(Me.TableText, 0, 0)
        Me.TableFondo.fillColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TableFondo.Name = "TableFondo"
        Me.TableFondo.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.roundedRect
        Me.TableFondo.skinElement = ownControls.skin.skinElements.formsFondo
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
        Me.Botones.skin_shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.roundedRect
        Me.Botones.skinElement = ownControls.skin.skinElements.formsCapa2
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
        'TableText
        '
        Me.TableText.borderColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.TableText, "TableText")
        Me.TableText.Controls.Add(Me.PanelTexto, 0, 0)
        Me.TableText.fillColor = System.Drawing.Color.White
        Me.TableText.Name = "TableText"
        Me.TableFondo.SetRowSpan(Me.TableText, 2)
        Me.TableText.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.roundedRect
        Me.TableText.skinElement = ownControls.skin.skinElements.formsElement
        Me.TableText.skinIndex = CType(0, Short)
        '
        'PanelTexto
        '
        Me.PanelTexto.BackColor = System.Drawing.Color.White
        Me.PanelTexto.Controls.Add(Me.TextInput)
        resources.ApplyResources(Me.PanelTexto, "PanelTexto")
        Me.PanelTexto.Name = "PanelTexto"
        '
        'TextInput
        '
        Me.TextInput.BackColor = System.Drawing.Color.White
        Me.TextInput.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextInput.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.TextInput, "TextInput")
        Me.TextInput.HideSelection = False
        Me.TextInput.Name = "TextInput"
        '
        'FormInput
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.Controls.Add(Me.TableFondo)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FormInput"
        Me.Opacity = 0.0R
        Me.TransparencyKey = System.Drawing.Color.Yellow
        Me.TableFondo.ResumeLayout(False)
        Me.TableFondo.PerformLayout()
        Me.Botones.ResumeLayout(False)
        Me.Botones.PerformLayout()
        Me.TableText.ResumeLayout(False)
        Me.PanelTexto.ResumeLayout(False)
        Me.PanelTexto.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TableFondo As ownControls.tableLayoutPanelPlus
    Friend WithEvents TextInput As System.Windows.Forms.TextBox
    Friend WithEvents PanelTexto As ownControls.panelPlus
    Friend WithEvents TableText As ownControls.tableLayoutPanelPlus
    Friend WithEvents Botones As ownControls.toolstripPlus
    Friend WithEvents Boton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Boton2 As System.Windows.Forms.ToolStripButton
End Class
