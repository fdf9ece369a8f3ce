<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormOpcionesMarcas
    Inherits ownControls.formPlus

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormOpcionesMarcas))
        Me.TableFondo = New ownControls.tableLayoutPanelPlus()
        Me.TableBotones = New ownControls.tableLayoutPanelPlus()
        Me.Boton1 = New ownControls.buttonPlus()
        Me.TableConfigMarcas = New ownControls.tableLayoutPanelPlus()
        Me.BotonAgregarMarca = New ownControls.buttonPlus()
        Me.BotonEliminarMarca = New ownControls.buttonPlus()
        Me.LabelAgregarMarca = New ownControls.labelPlus()
        Me.LabelEliminarMarca = New ownControls.labelPlus()
        Me.TextDescripcion = New System.Windows.Forms.TextBox()
        Me.ListMarcas = New ownControls.listboxPlus()
        Me.BotonGuardarDescripcion = New ownControls.buttonPlus()
        Me.TableFondo.SuspendLayout()
        Me.TableBotones.SuspendLayout()
        Me.TableConfigMarcas.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableFondo
        '
        resources.ApplyResources(Me.TableFondo, "TableFondo")
        Me.TableFondo.BackColor = System.Drawing.Color.Transparent
        Me.TableFondo.borderColor = System.Drawing.Color.Black
        Me.TableFondo.Controls.Add(Me.TableBotones, 0, 1)
        Me.TableFondo.Controls.Add(Me.TableConfigMarcas, 0, 0)
        Me.TableFondo.fillColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TableFondo.Name = "TableFondo"
        Me.TableFondo.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.roundedCorners
        Me.TableFondo.skinElement = ownControls.skin.skinElements.FormsFillArea
        Me.TableFondo.skinIndex = CType(0, Short)
        '
        'TableBotones
        '
        resources.ApplyResources(Me.TableBotones, "TableBotones")
        Me.TableBotones.borderColor = System.Drawing.SystemColors.ActiveBorder
        Me.TableBotones.Controls.Add(Me.Boton1, 1, 0)
        Me.TableBotones.fillColor = System.Drawing.SystemColors.Control
        Me.TableBotones.Name = "TableBotones"
        Me.TableBotones.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.rectangle
        Me.TableBotones.skinElement = ownControls.skin.skinElements.buttonsTableFillArea
        Me.TableBotones.skinIndex = CType(0, Short)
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
        Me.Boton1.skinElement = ownControls.skin.skinElements.FormsButtonsFlats
        Me.Boton1.skinIndex = CType(0, Short)
        Me.Boton1.TabStop = False
        Me.Boton1.toolTip = Nothing
        Me.Boton1.tooltipAuto = False
        Me.Boton1.tooltipShow = False
        Me.Boton1.tooltipText = Nothing
        Me.Boton1.UseVisualStyleBackColor = False
        '
        'TableConfigMarcas
        '
        Me.TableConfigMarcas.borderColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.TableConfigMarcas, "TableConfigMarcas")
        Me.TableConfigMarcas.Controls.Add(Me.BotonAgregarMarca, 2, 0)
        Me.TableConfigMarcas.Controls.Add(Me.BotonEliminarMarca, 2, 1)
        Me.TableConfigMarcas.Controls.Add(Me.LabelAgregarMarca, 1, 0)
        Me.TableConfigMarcas.Controls.Add(Me.LabelEliminarMarca, 1, 1)
        Me.TableConfigMarcas.Controls.Add(Me.TextDescripcion, 1, 2)
        Me.TableConfigMarcas.Controls.Add(Me.ListMarcas, 0, 0)
        Me.TableConfigMarcas.Controls.Add(Me.BotonGuardarDescripcion, 1, 3)
        Me.TableConfigMarcas.fillColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TableConfigMarcas.Name = "TableConfigMarcas"
        Me.TableConfigMarcas.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.roundedCorners
        Me.TableConfigMarcas.skinElement = ownControls.skin.skinElements.FormsFillArea
        Me.TableConfigMarcas.skinIndex = CType(1, Short)
        '
        'BotonAgregarMarca
        '
        resources.ApplyResources(Me.BotonAgregarMarca, "BotonAgregarMarca")
        Me.BotonAgregarMarca.BackColor = System.Drawing.Color.Transparent
        Me.BotonAgregarMarca.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonAgregarMarca.corrigeFontPorResolucion = True
        Me.BotonAgregarMarca.custom_borderColor = System.Drawing.Color.Black
        Me.BotonAgregarMarca.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonAgregarMarca.custom_drawCustom = False
        Me.BotonAgregarMarca.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonAgregarMarca.DisabledColor = System.Drawing.Color.Gray
        Me.BotonAgregarMarca.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonAgregarMarca.FlatAppearance.BorderSize = 0
        Me.BotonAgregarMarca.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonAgregarMarca.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonAgregarMarca.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonAgregarMarca.flatAppearence_MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonAgregarMarca.flatAppearence_MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonAgregarMarca.isLightColor = True
        Me.BotonAgregarMarca.Name = "BotonAgregarMarca"
        Me.BotonAgregarMarca.skinElement = ownControls.skin.skinElements.FormsButtonsFlats
        Me.BotonAgregarMarca.skinIndex = CType(0, Short)
        Me.BotonAgregarMarca.TabStop = False
        Me.BotonAgregarMarca.toolTip = Nothing
        Me.BotonAgregarMarca.tooltipAuto = False
        Me.BotonAgregarMarca.tooltipShow = False
        Me.BotonAgregarMarca.tooltipText = Nothing
        Me.BotonAgregarMarca.UseVisualStyleBackColor = False
        '
        'BotonEliminarMarca
        '
        resources.ApplyResources(Me.BotonEliminarMarca, "BotonEliminarMarca")
        Me.BotonEliminarMarca.BackColor = System.Drawing.Color.Transparent
        Me.BotonEliminarMarca.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonEliminarMarca.corrigeFontPorResolucion = True
        Me.BotonEliminarMarca.custom_borderColor = System.Drawing.Color.Black
        Me.BotonEliminarMarca.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonEliminarMarca.custom_drawCustom = False
        Me.BotonEliminarMarca.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonEliminarMarca.DisabledColor = System.Drawing.Color.Gray
        Me.BotonEliminarMarca.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonEliminarMarca.FlatAppearance.BorderSize = 0
        Me.BotonEliminarMarca.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonEliminarMarca.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonEliminarMarca.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonEliminarMarca.flatAppearence_MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonEliminarMarca.flatAppearence_MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonEliminarMarca.isLightColor = True
        Me.BotonEliminarMarca.Name = "BotonEliminarMarca"
        Me.BotonEliminarMarca.skinElement = ownControls.skin.skinElements.FormsButtonsFlats
        Me.BotonEliminarMarca.skinIndex = CType(0, Short)
        Me.BotonEliminarMarca.TabStop = False
        Me.BotonEliminarMarca.toolTip = Nothing
        Me.BotonEliminarMarca.tooltipAuto = False
        Me.BotonEliminarMarca.tooltipShow = False
        Me.BotonEliminarMarca.tooltipText = Nothing
        Me.BotonEliminarMarca.UseVisualStyleBackColor = False
        '
        'LabelAgregarMarca
        '
        Me.LabelAgregarMarca.BackColor = System.Drawing.Color.Transparent
        Me.LabelAgregarMarca.borderColor = System.Drawing.Color.Black
        Me.LabelAgregarMarca.corrigeFontPorResolucion = True
        Me.LabelAgregarMarca.custom_borderColor = System.Drawing.Color.Black
        Me.LabelAgregarMarca.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelAgregarMarca.custom_drawCustom = True
        Me.LabelAgregarMarca.custom_fillColor = System.Drawing.Color.Beige
        resources.ApplyResources(Me.LabelAgregarMarca, "LabelAgregarMarca")
        Me.LabelAgregarMarca.drawShadow = False
        Me.LabelAgregarMarca.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelAgregarMarca.isButton = False
        Me.LabelAgregarMarca.isLightColor = True
        Me.LabelAgregarMarca.isPath = False
        Me.LabelAgregarMarca.Name = "LabelAgregarMarca"
        Me.LabelAgregarMarca.Shape = ownControls.labelPlus.shapes.roundedCorners
        Me.LabelAgregarMarca.shapeEndControl = Nothing
        Me.LabelAgregarMarca.shapeStartControl = Nothing
        Me.LabelAgregarMarca.skinElement = ownControls.skin.skinElements.FormsLabels
        Me.LabelAgregarMarca.skinIndex = CType(2, Short)
        Me.LabelAgregarMarca.toolTip = Nothing
        Me.LabelAgregarMarca.tooltipAuto = False
        Me.LabelAgregarMarca.tooltipShow = False
        Me.LabelAgregarMarca.tooltipText = Nothing
        Me.LabelAgregarMarca.wordWrap = True
        '
        'LabelEliminarMarca
        '
        Me.LabelEliminarMarca.BackColor = System.Drawing.Color.Transparent
        Me.LabelEliminarMarca.borderColor = System.Drawing.Color.Black
        Me.LabelEliminarMarca.corrigeFontPorResolucion = True
        Me.LabelEliminarMarca.custom_borderColor = System.Drawing.Color.Black
        Me.LabelEliminarMarca.custom_disabledColor = System.Drawing.Color.Gray
        Me.LabelEliminarMarca.custom_drawCustom = True
        Me.LabelEliminarMarca.custom_fillColor = System.Drawing.Color.Beige
        resources.ApplyResources(Me.LabelEliminarMarca, "LabelEliminarMarca")
        Me.LabelEliminarMarca.drawShadow = False
        Me.LabelEliminarMarca.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelEliminarMarca.isButton = False
        Me.LabelEliminarMarca.isLightColor = True
        Me.LabelEliminarMarca.isPath = False
        Me.LabelEliminarMarca.Name = "LabelEliminarMarca"
        Me.LabelEliminarMarca.Shape = ownControls.labelPlus.shapes.roundedCorners
        Me.LabelEliminarMarca.shapeEndControl = Nothing
        Me.LabelEliminarMarca.shapeStartControl = Nothing
        Me.LabelEliminarMarca.skinElement = ownControls.skin.skinElements.FormsLabels
        Me.LabelEliminarMarca.skinIndex = CType(2, Short)
        Me.LabelEliminarMarca.toolTip = Nothing
        Me.LabelEliminarMarca.tooltipAuto = False
        Me.LabelEliminarMarca.tooltipShow = False
        Me.LabelEliminarMarca.tooltipText = Nothing
        Me.LabelEliminarMarca.wordWrap = True
        '
        'TextDescripcion
        '
        Me.TextDescripcion.BackColor = System.Drawing.Color.White
        Me.TextDescripcion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TableConfigMarcas.SetColumnSpan(Me.TextDescripcion, 2)
        resources.ApplyResources(Me.TextDescripcion, "TextDescripcion")
        Me.TextDescripcion.Name = "TextDescripcion"
        Me.TextDescripcion.TabStop = False
        '
        'ListMarcas
        '
        Me.ListMarcas.BackColor = System.Drawing.Color.White
        Me.ListMarcas.BackColor2 = System.Drawing.Color.Transparent
        Me.ListMarcas.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListMarcas.CausesValidation = False
        Me.ListMarcas.corrigeFontPorResolucion = True
        resources.ApplyResources(Me.ListMarcas, "ListMarcas")
        Me.ListMarcas.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.ListMarcas.EditMode = False
        Me.ListMarcas.MuestraColor = False
        Me.ListMarcas.Name = "ListMarcas"
        Me.ListMarcas.ResaltaTitulo = True
        Me.TableConfigMarcas.SetRowSpan(Me.ListMarcas, 4)
        Me.ListMarcas.SelectColor = System.Drawing.Color.CornflowerBlue
        Me.ListMarcas.ShowSelect = True
        Me.ListMarcas.skinElement = ownControls.skin.skinElements.TextBoxes
        Me.ListMarcas.skinIndex = CType(0, Short)
        '
        'BotonGuardarDescripcion
        '
        Me.BotonGuardarDescripcion.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BotonGuardarDescripcion, "BotonGuardarDescripcion")
        Me.BotonGuardarDescripcion.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.TableConfigMarcas.SetColumnSpan(Me.BotonGuardarDescripcion, 2)
        Me.BotonGuardarDescripcion.corrigeFontPorResolucion = True
        Me.BotonGuardarDescripcion.custom_borderColor = System.Drawing.Color.Black
        Me.BotonGuardarDescripcion.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonGuardarDescripcion.custom_drawCustom = False
        Me.BotonGuardarDescripcion.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonGuardarDescripcion.DisabledColor = System.Drawing.Color.Gray
        Me.BotonGuardarDescripcion.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonGuardarDescripcion.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonGuardarDescripcion.flatAppearence_MouseDownBackColor = System.Drawing.Color.Empty
        Me.BotonGuardarDescripcion.flatAppearence_MouseOverBackColor = System.Drawing.Color.Empty
        Me.BotonGuardarDescripcion.isLightColor = True
        Me.BotonGuardarDescripcion.Name = "BotonGuardarDescripcion"
        Me.BotonGuardarDescripcion.skinElement = ownControls.skin.skinElements.FormsButtonsFlats
        Me.BotonGuardarDescripcion.skinIndex = CType(0, Short)
        Me.BotonGuardarDescripcion.TabStop = False
        Me.BotonGuardarDescripcion.toolTip = Nothing
        Me.BotonGuardarDescripcion.tooltipAuto = False
        Me.BotonGuardarDescripcion.tooltipShow = False
        Me.BotonGuardarDescripcion.tooltipText = Nothing
        Me.BotonGuardarDescripcion.UseVisualStyleBackColor = False
        '
        'FormOpcionesMarcas
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.Controls.Add(Me.TableFondo)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FormOpcionesMarcas"
        Me.Opacity = 0R
        Me.TopMost = True
        Me.TransparencyKey = System.Drawing.Color.Yellow
        Me.TableFondo.ResumeLayout(False)
        Me.TableFondo.PerformLayout()
        Me.TableBotones.ResumeLayout(False)
        Me.TableBotones.PerformLayout()
        Me.TableConfigMarcas.ResumeLayout(False)
        Me.TableConfigMarcas.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableFondo As ownControls.tableLayoutPanelPlus
    Friend WithEvents TableBotones As ownControls.tableLayoutPanelPlus
    Friend WithEvents TableConfigMarcas As ownControls.tableLayoutPanelPlus
    Friend WithEvents LabelAgregarMarca As ownControls.labelPlus
    Friend WithEvents LabelEliminarMarca As ownControls.labelPlus
    Friend WithEvents TextDescripcion As TextBox
    Friend WithEvents BotonGuardarDescripcion As ownControls.buttonPlus
    Friend WithEvents Boton1 As ownControls.buttonPlus
    Friend WithEvents BotonEliminarMarca As ownControls.buttonPlus
    Friend WithEvents BotonAgregarMarca As ownControls.buttonPlus
    Friend WithEvents ListMarcas As ownControls.listboxPlus
End Class
