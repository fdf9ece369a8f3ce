<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormCombo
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableFondo = New ownControls.tableLayoutPanelPlus()
        Me.ComboList = New System.Windows.Forms.ListBox()
        Me.Botones = New ownControls.toolstripPlus()
        Me.Boton1 = New System.Windows.Forms.ToolStripButton()
        Me.Boton2 = New System.Windows.Forms.ToolStripButton()
        Me.TableFondo.SuspendLayout()
        Me.Botones.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableFondo
        '
        Me.TableFondo.BackColor = System.Drawing.Color.Transparent
        Me.TableFondo.borderColor = System.Drawing.Color.Black
        Me.TableFondo.ColumnCount = 1
        Me.TableFondo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableFondo.Controls.Add(Me.ComboList, 0, 0)
        Me.TableFondo.Controls.Add(Me.Botones, 0, 1)
        Me.TableFondo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableFondo.fillColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TableFondo.Name = "TableFondo"
        Me.TableFondo.Padding = New System.Windows.Forms.Padding(6)
        Me.TableFondo.RowCount = 2
        Me.TableFondo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableFondo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.AutoSize))
        Me.TableFondo.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.roundedRect
        Me.TableFondo.skinElement = ownControls.skin.skinElements.formsFondo
        Me.TableFondo.skinIndex = CType(0, Short)
        '
        'ComboList
        '
        Me.ComboList.BackColor = System.Drawing.Color.White
        Me.ComboList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ComboList.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.ComboList.IntegralHeight = False
        Me.ComboList.Name = "ComboList"
        '
        'Botones
        '
        Me.Botones.BackColor = System.Drawing.Color.Transparent
        Me.Botones.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.Botones.corrigeFontPorResolucion = True
        Me.Botones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Botones.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Botones.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Botones.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Boton1, Me.Boton2})
        Me.Botones.Name = "Botones"
        Me.Botones.skin_borderColor = System.Drawing.Color.Black
        Me.Botones.skin_fillColor = System.Drawing.Color.GhostWhite
        Me.Botones.skin_shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.roundedRect
        Me.Botones.skinElement = ownControls.skin.skinElements.formsCapa2
        Me.Botones.skinIndex = CType(1, Short)
        '
        'Boton1
        '
        Me.Boton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Boton1.Name = "Boton1"
        '
        'Boton2
        '
        Me.Boton2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Boton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Boton2.Name = "Boton2"
        '
        'FormCombo
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.ClientSize = New System.Drawing.Size(600, 340)
        Me.Controls.Add(Me.TableFondo)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FormCombo"
        Me.Opacity = 0.0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TransparencyKey = System.Drawing.Color.Yellow
        Me.TableFondo.ResumeLayout(False)
        Me.TableFondo.PerformLayout()
        Me.Botones.ResumeLayout(False)
        Me.Botones.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableFondo As ownControls.tableLayoutPanelPlus
    Friend WithEvents ComboList As System.Windows.Forms.ListBox
    Friend WithEvents Botones As ownControls.toolstripPlus
    Friend WithEvents Boton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Boton2 As System.Windows.Forms.ToolStripButton
End Class
