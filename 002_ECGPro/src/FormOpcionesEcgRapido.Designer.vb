<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormOpcionesEcgRapido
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormOpcionesEcgRapido))
        Me.TableFondo = New ownControls.tableLayoutPanelPlus()
        Me.TableBotones = New ownControls.tableLayoutPanelPlus()
        Me.Boton1 = New ownControls.buttonPlus()
        Me.TableLayoutPanelPlus1 = New ownControls.tableLayoutPanelPlus()
        Me.ListOpciones = New ownControls.listboxPlus()
        Me.TextOpciones = New ownControls.textboxPlus()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TableFondo.SuspendLayout()
        Me.TableBotones.SuspendLayout()
        Me.TableLayoutPanelPlus1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableFondo
        '
        resources.ApplyResources(Me.TableFondo, "TableFondo")
        Me.TableFondo.borderColor = System.Drawing.Color.Black
        Me.TableFondo.Controls.Add(Me.TableBotones, 0, 1)
        Me.TableFondo.Controls.Add(Me.TableLayoutPanelPlus1, 0, 0)
        Me.TableFondo.fillColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TableFondo.Name = "TableFondo"
        Me.TableFondo.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.rectangle
        Me.TableFondo.skinElement = ownControls.skin.skinElements.tablaGeneral
        Me.TableFondo.skinIndex = CType(0S, Short)
        '
        'TableBotones
        '
        resources.ApplyResources(Me.TableBotones, "TableBotones")
        Me.TableBotones.BackColor = System.Drawing.Color.Transparent
        Me.TableBotones.borderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.TableBotones.Controls.Add(Me.Boton1, 1, 0)
        Me.TableBotones.fillColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TableBotones.Name = "TableBotones"
        Me.TableBotones.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.rectangle
        Me.TableBotones.skinElement = ownControls.skin.skinElements.aguaMarina
        Me.TableBotones.skinIndex = CType(0S, Short)
        '
        'Boton1
        '
        resources.ApplyResources(Me.Boton1, "Boton1")
        Me.Boton1.BackColor = System.Drawing.Color.Transparent
        Me.Boton1.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.Boton1.corrigeFontPorResolucion = True
        Me.Boton1.custom_borderColor = System.Drawing.Color.Black
        Me.Boton1.custom_disabledColor = System.Drawing.Color.Gray
        Me.Boton1.custom_drawCustom = False
        Me.Boton1.custom_fillColor = System.Drawing.Color.Beige
        Me.Boton1.DisabledColor = System.Drawing.Color.Gray
        Me.Boton1.DisabledForecolor = System.Drawing.Color.Black
        Me.Boton1.FlatAppearance.BorderSize = 0
        Me.Boton1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Boton1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Boton1.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.Boton1.flatAppearence_MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Boton1.flatAppearence_MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Boton1.isLightColor = True
        Me.Boton1.Name = "Boton1"
        Me.Boton1.skinElement = ownControls.skin.skinElements.aguaMarina
        Me.Boton1.skinIndex = CType(0S, Short)
        Me.Boton1.TabStop = False
        Me.Boton1.toolTip = Nothing
        Me.Boton1.tooltipAuto = False
        Me.Boton1.tooltipShow = False
        Me.Boton1.tooltipText = Nothing
        Me.Boton1.UseVisualStyleBackColor = False
        '
        'TableLayoutPanelPlus1
        '
        Me.TableLayoutPanelPlus1.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanelPlus1.borderColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.TableLayoutPanelPlus1, "TableLayoutPanelPlus1")
        Me.TableLayoutPanelPlus1.Controls.Add(Me.ListOpciones, 0, 0)
        Me.TableLayoutPanelPlus1.Controls.Add(Me.TextOpciones, 1, 0)
        Me.TableLayoutPanelPlus1.fillColor = System.Drawing.Color.White
        Me.TableLayoutPanelPlus1.Name = "TableLayoutPanelPlus1"
        Me.TableLayoutPanelPlus1.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.rectangle
        Me.TableLayoutPanelPlus1.skinElement = ownControls.skin.skinElements.aguaMarina
        Me.TableLayoutPanelPlus1.skinIndex = CType(1S, Short)
        '
        'ListOpciones
        '
        Me.ListOpciones.BackColor = System.Drawing.Color.White
        Me.ListOpciones.BackColor2 = System.Drawing.Color.Thistle
        Me.ListOpciones.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListOpciones.corrigeFontPorResolucion = True
        resources.ApplyResources(Me.ListOpciones, "ListOpciones")
        Me.ListOpciones.EditMode = False
        Me.ListOpciones.FormattingEnabled = True
        Me.ListOpciones.MuestraColor = False
        Me.ListOpciones.Name = "ListOpciones"
        Me.ListOpciones.ResaltaTitulo = False
        Me.ListOpciones.SelectColor = System.Drawing.Color.CornflowerBlue
        Me.ListOpciones.ShowSelect = False
        Me.ListOpciones.skinElement = ownControls.skin.skinElements.aguaMarina
        Me.ListOpciones.skinIndex = CType(0S, Short)
        '
        'TextOpciones
        '
        Me.TextOpciones.BackColor = System.Drawing.Color.White
        Me.TextOpciones.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextOpciones, "TextOpciones")
        Me.TextOpciones.inputMode = ownControls.textboxPlus.inputModes.normal
        Me.TextOpciones.Name = "TextOpciones"
        Me.TextOpciones.TabStop = False
        Me.TextOpciones.validateOnEnterKey = ownControls.textboxPlus.enterKeyValidation.validate_goNextOnEnter
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 30000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        '
        'FormOpcionesEcgRapido
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Controls.Add(Me.TableFondo)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FormOpcionesEcgRapido"
        Me.Opacity = 0R
        Me.TransparencyKey = System.Drawing.Color.Yellow
        Me.TableFondo.ResumeLayout(False)
        Me.TableFondo.PerformLayout()
        Me.TableBotones.ResumeLayout(False)
        Me.TableBotones.PerformLayout()
        Me.TableLayoutPanelPlus1.ResumeLayout(False)
        Me.TableLayoutPanelPlus1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableFondo As ownControls.tableLayoutPanelPlus
    Friend WithEvents TableBotones As ownControls.tableLayoutPanelPlus
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TableLayoutPanelPlus1 As ownControls.tableLayoutPanelPlus
    Friend WithEvents ListOpciones As ownControls.listboxPlus
    Friend WithEvents TextOpciones As ownControls.textboxPlus
    Friend WithEvents Boton1 As ownControls.buttonPlus
End Class
