<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormMediciones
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormMediciones))
        Me.TableFondo = New ownControls.tableLayoutPanelPlus()
        Me.TableLayoutPanelPlus1 = New ownControls.tableLayoutPanelPlus()
        Me.BotonMedir = New ownControls.buttonPlus()
        Me.GroupReferencias = New ownControls.groupBoxPlus()
        Me.TableReferencias = New ownControls.tableLayoutPanelPlus()
        Me.GroupProximoR = New ownControls.groupBoxPlus()
        Me.NumericProximoR = New ownControls.numericUpDownPlus()
        Me.GroupFinOndaT = New ownControls.groupBoxPlus()
        Me.NumericFinOndaT = New ownControls.numericUpDownPlus()
        Me.GroupInicioOndaT = New ownControls.groupBoxPlus()
        Me.NumericInicioOndaT = New ownControls.numericUpDownPlus()
        Me.GroupPuntoJ = New ownControls.groupBoxPlus()
        Me.NumericPuntoJ = New ownControls.numericUpDownPlus()
        Me.GroupPuntoR = New ownControls.groupBoxPlus()
        Me.NumericPuntoR = New ownControls.numericUpDownPlus()
        Me.GroupInicioOndaQ = New ownControls.groupBoxPlus()
        Me.NumericInicioOndaQ = New ownControls.numericUpDownPlus()
        Me.GroupFinOndaP = New ownControls.groupBoxPlus()
        Me.NumericFinOndaP = New ownControls.numericUpDownPlus()
        Me.GroupInicioOndaP = New ownControls.groupBoxPlus()
        Me.NumericInicioOndaP = New ownControls.numericUpDownPlus()
        Me.TextMediciones = New ownControls.textboxPlus()
        Me.TableBotones = New ownControls.tableLayoutPanelPlus()
        Me.BotonCancelar = New ownControls.buttonPlus()
        Me.BotonAceptar = New ownControls.buttonPlus()
        Me.BotonSaltear = New ownControls.buttonPlus()
        Me.CheckReglasTiempo = New ownControls.checkBoxPlus()
        Me.TableFondo.SuspendLayout()
        Me.TableLayoutPanelPlus1.SuspendLayout()
        Me.GroupReferencias.SuspendLayout()
        Me.TableReferencias.SuspendLayout()
        Me.GroupProximoR.SuspendLayout()
        CType(Me.NumericProximoR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupFinOndaT.SuspendLayout()
        CType(Me.NumericFinOndaT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupInicioOndaT.SuspendLayout()
        CType(Me.NumericInicioOndaT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPuntoJ.SuspendLayout()
        CType(Me.NumericPuntoJ, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPuntoR.SuspendLayout()
        CType(Me.NumericPuntoR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupInicioOndaQ.SuspendLayout()
        CType(Me.NumericInicioOndaQ, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupFinOndaP.SuspendLayout()
        CType(Me.NumericFinOndaP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupInicioOndaP.SuspendLayout()
        CType(Me.NumericInicioOndaP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableBotones.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableFondo
        '
        resources.ApplyResources(Me.TableFondo, "TableFondo")
        Me.TableFondo.BackColor = System.Drawing.Color.Transparent
        Me.TableFondo.borderColor = System.Drawing.Color.Black
        Me.TableFondo.Controls.Add(Me.TableLayoutPanelPlus1, 0, 0)
        Me.TableFondo.Controls.Add(Me.TableBotones, 0, 1)
        Me.TableFondo.fillColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TableFondo.Name = "TableFondo"
        Me.TableFondo.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.marco_redondeado
        Me.TableFondo.skinElement = ownControls.skin.skinElements.monitor
        Me.TableFondo.skinIndex = CType(0S, Short)
        '
        'TableLayoutPanelPlus1
        '
        resources.ApplyResources(Me.TableLayoutPanelPlus1, "TableLayoutPanelPlus1")
        Me.TableLayoutPanelPlus1.borderColor = System.Drawing.Color.Black
        Me.TableLayoutPanelPlus1.Controls.Add(Me.BotonMedir, 1, 0)
        Me.TableLayoutPanelPlus1.Controls.Add(Me.GroupReferencias, 0, 0)
        Me.TableLayoutPanelPlus1.Controls.Add(Me.TextMediciones, 1, 1)
        Me.TableLayoutPanelPlus1.fillColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TableLayoutPanelPlus1.Name = "TableLayoutPanelPlus1"
        Me.TableLayoutPanelPlus1.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.marco_redondeado
        Me.TableLayoutPanelPlus1.skinElement = ownControls.skin.skinElements.monitor
        Me.TableLayoutPanelPlus1.skinIndex = CType(1S, Short)
        '
        'BotonMedir
        '
        resources.ApplyResources(Me.BotonMedir, "BotonMedir")
        Me.BotonMedir.BackColor = System.Drawing.Color.Transparent
        Me.BotonMedir.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonMedir.corrigeFontPorResolucion = True
        Me.BotonMedir.custom_borderColor = System.Drawing.Color.Black
        Me.BotonMedir.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonMedir.custom_drawCustom = False
        Me.BotonMedir.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonMedir.DisabledColor = System.Drawing.Color.Gray
        Me.BotonMedir.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonMedir.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonMedir.flatAppearence_MouseDownBackColor = System.Drawing.Color.Empty
        Me.BotonMedir.flatAppearence_MouseOverBackColor = System.Drawing.Color.Empty
        Me.BotonMedir.ForeColor = System.Drawing.Color.Black
        Me.BotonMedir.isLightColor = True
        Me.BotonMedir.Name = "BotonMedir"
        Me.BotonMedir.skinElement = ownControls.skin.skinElements.boton
        Me.BotonMedir.skinIndex = CType(0S, Short)
        Me.BotonMedir.TabStop = False
        Me.BotonMedir.toolTip = Nothing
        Me.BotonMedir.tooltipAuto = False
        Me.BotonMedir.tooltipShow = False
        Me.BotonMedir.tooltipText = Nothing
        Me.BotonMedir.UseVisualStyleBackColor = False
        '
        'GroupReferencias
        '
        resources.ApplyResources(Me.GroupReferencias, "GroupReferencias")
        Me.GroupReferencias.Controls.Add(Me.TableReferencias)
        Me.GroupReferencias.corrigeFontPorResolucion = True
        Me.GroupReferencias.enablePaddingCorrection = False
        Me.GroupReferencias.enableWidthCorrection = False
        Me.GroupReferencias.Name = "GroupReferencias"
        Me.TableLayoutPanelPlus1.SetRowSpan(Me.GroupReferencias, 2)
        Me.GroupReferencias.TabStop = False
        '
        'TableReferencias
        '
        resources.ApplyResources(Me.TableReferencias, "TableReferencias")
        Me.TableReferencias.borderColor = System.Drawing.SystemColors.ActiveBorder
        Me.TableReferencias.Controls.Add(Me.GroupProximoR, 3, 2)
        Me.TableReferencias.Controls.Add(Me.GroupFinOndaT, 2, 2)
        Me.TableReferencias.Controls.Add(Me.GroupInicioOndaT, 1, 2)
        Me.TableReferencias.Controls.Add(Me.GroupPuntoJ, 0, 2)
        Me.TableReferencias.Controls.Add(Me.GroupPuntoR, 3, 1)
        Me.TableReferencias.Controls.Add(Me.GroupInicioOndaQ, 2, 1)
        Me.TableReferencias.Controls.Add(Me.GroupFinOndaP, 1, 1)
        Me.TableReferencias.Controls.Add(Me.GroupInicioOndaP, 0, 1)
        Me.TableReferencias.Controls.Add(Me.CheckReglasTiempo, 0, 0)
        Me.TableReferencias.fillColor = System.Drawing.SystemColors.Control
        Me.TableReferencias.Name = "TableReferencias"
        Me.TableReferencias.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.tableLayoutContainer
        Me.TableReferencias.skinElement = ownControls.skin.skinElements.boton
        Me.TableReferencias.skinIndex = CType(0S, Short)
        '
        'GroupProximoR
        '
        resources.ApplyResources(Me.GroupProximoR, "GroupProximoR")
        Me.GroupProximoR.Controls.Add(Me.NumericProximoR)
        Me.GroupProximoR.corrigeFontPorResolucion = True
        Me.GroupProximoR.enablePaddingCorrection = True
        Me.GroupProximoR.enableWidthCorrection = False
        Me.GroupProximoR.Name = "GroupProximoR"
        Me.GroupProximoR.TabStop = False
        '
        'NumericProximoR
        '
        resources.ApplyResources(Me.NumericProximoR, "NumericProximoR")
        Me.NumericProximoR.Name = "NumericProximoR"
        Me.NumericProximoR.TabStop = False
        Me.NumericProximoR.valor = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'GroupFinOndaT
        '
        resources.ApplyResources(Me.GroupFinOndaT, "GroupFinOndaT")
        Me.GroupFinOndaT.Controls.Add(Me.NumericFinOndaT)
        Me.GroupFinOndaT.corrigeFontPorResolucion = True
        Me.GroupFinOndaT.enablePaddingCorrection = True
        Me.GroupFinOndaT.enableWidthCorrection = False
        Me.GroupFinOndaT.Name = "GroupFinOndaT"
        Me.GroupFinOndaT.TabStop = False
        '
        'NumericFinOndaT
        '
        resources.ApplyResources(Me.NumericFinOndaT, "NumericFinOndaT")
        Me.NumericFinOndaT.Name = "NumericFinOndaT"
        Me.NumericFinOndaT.TabStop = False
        Me.NumericFinOndaT.valor = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'GroupInicioOndaT
        '
        resources.ApplyResources(Me.GroupInicioOndaT, "GroupInicioOndaT")
        Me.GroupInicioOndaT.Controls.Add(Me.NumericInicioOndaT)
        Me.GroupInicioOndaT.corrigeFontPorResolucion = True
        Me.GroupInicioOndaT.enablePaddingCorrection = True
        Me.GroupInicioOndaT.enableWidthCorrection = False
        Me.GroupInicioOndaT.Name = "GroupInicioOndaT"
        Me.GroupInicioOndaT.TabStop = False
        '
        'NumericInicioOndaT
        '
        resources.ApplyResources(Me.NumericInicioOndaT, "NumericInicioOndaT")
        Me.NumericInicioOndaT.Name = "NumericInicioOndaT"
        Me.NumericInicioOndaT.TabStop = False
        Me.NumericInicioOndaT.valor = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'GroupPuntoJ
        '
        resources.ApplyResources(Me.GroupPuntoJ, "GroupPuntoJ")
        Me.GroupPuntoJ.Controls.Add(Me.NumericPuntoJ)
        Me.GroupPuntoJ.corrigeFontPorResolucion = True
        Me.GroupPuntoJ.enablePaddingCorrection = True
        Me.GroupPuntoJ.enableWidthCorrection = False
        Me.GroupPuntoJ.Name = "GroupPuntoJ"
        Me.GroupPuntoJ.TabStop = False
        '
        'NumericPuntoJ
        '
        resources.ApplyResources(Me.NumericPuntoJ, "NumericPuntoJ")
        Me.NumericPuntoJ.Name = "NumericPuntoJ"
        Me.NumericPuntoJ.TabStop = False
        Me.NumericPuntoJ.valor = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'GroupPuntoR
        '
        resources.ApplyResources(Me.GroupPuntoR, "GroupPuntoR")
        Me.GroupPuntoR.Controls.Add(Me.NumericPuntoR)
        Me.GroupPuntoR.corrigeFontPorResolucion = True
        Me.GroupPuntoR.enablePaddingCorrection = True
        Me.GroupPuntoR.enableWidthCorrection = False
        Me.GroupPuntoR.Name = "GroupPuntoR"
        Me.GroupPuntoR.TabStop = False
        '
        'NumericPuntoR
        '
        resources.ApplyResources(Me.NumericPuntoR, "NumericPuntoR")
        Me.NumericPuntoR.Name = "NumericPuntoR"
        Me.NumericPuntoR.TabStop = False
        Me.NumericPuntoR.valor = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'GroupInicioOndaQ
        '
        resources.ApplyResources(Me.GroupInicioOndaQ, "GroupInicioOndaQ")
        Me.GroupInicioOndaQ.Controls.Add(Me.NumericInicioOndaQ)
        Me.GroupInicioOndaQ.corrigeFontPorResolucion = True
        Me.GroupInicioOndaQ.enablePaddingCorrection = True
        Me.GroupInicioOndaQ.enableWidthCorrection = False
        Me.GroupInicioOndaQ.Name = "GroupInicioOndaQ"
        Me.GroupInicioOndaQ.TabStop = False
        '
        'NumericInicioOndaQ
        '
        resources.ApplyResources(Me.NumericInicioOndaQ, "NumericInicioOndaQ")
        Me.NumericInicioOndaQ.Name = "NumericInicioOndaQ"
        Me.NumericInicioOndaQ.TabStop = False
        Me.NumericInicioOndaQ.valor = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'GroupFinOndaP
        '
        resources.ApplyResources(Me.GroupFinOndaP, "GroupFinOndaP")
        Me.GroupFinOndaP.Controls.Add(Me.NumericFinOndaP)
        Me.GroupFinOndaP.corrigeFontPorResolucion = True
        Me.GroupFinOndaP.enablePaddingCorrection = True
        Me.GroupFinOndaP.enableWidthCorrection = False
        Me.GroupFinOndaP.Name = "GroupFinOndaP"
        Me.GroupFinOndaP.TabStop = False
        '
        'NumericFinOndaP
        '
        resources.ApplyResources(Me.NumericFinOndaP, "NumericFinOndaP")
        Me.NumericFinOndaP.Name = "NumericFinOndaP"
        Me.NumericFinOndaP.TabStop = False
        Me.NumericFinOndaP.valor = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'GroupInicioOndaP
        '
        resources.ApplyResources(Me.GroupInicioOndaP, "GroupInicioOndaP")
        Me.GroupInicioOndaP.Controls.Add(Me.NumericInicioOndaP)
        Me.GroupInicioOndaP.corrigeFontPorResolucion = True
        Me.GroupInicioOndaP.enablePaddingCorrection = True
        Me.GroupInicioOndaP.enableWidthCorrection = False
        Me.GroupInicioOndaP.Name = "GroupInicioOndaP"
        Me.GroupInicioOndaP.TabStop = False
        '
        'NumericInicioOndaP
        '
        resources.ApplyResources(Me.NumericInicioOndaP, "NumericInicioOndaP")
        Me.NumericInicioOndaP.Name = "NumericInicioOndaP"
        Me.NumericInicioOndaP.TabStop = False
        Me.NumericInicioOndaP.valor = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'TextMediciones
        '
        resources.ApplyResources(Me.TextMediciones, "TextMediciones")
        Me.TextMediciones.inputMode = ownControls.textboxPlus.inputModes.texto
        Me.TextMediciones.Name = "TextMediciones"
        Me.TextMediciones.ReadOnly = True
        Me.TextMediciones.TabStop = False
        Me.TextMediciones.validateOnEnterKey = ownControls.textboxPlus.enterKeyValidation.siempreAceptaIntro
        '
        'TableBotones
        '
        resources.ApplyResources(Me.TableBotones, "TableBotones")
        Me.TableBotones.BackColor = System.Drawing.Color.Transparent
        Me.TableBotones.borderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.TableBotones.Controls.Add(Me.BotonCancelar, 0, 0)
        Me.TableBotones.Controls.Add(Me.BotonAceptar, 1, 0)
        Me.TableBotones.Controls.Add(Me.BotonSaltear, 2, 0)
        Me.TableBotones.fillColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TableBotones.Name = "TableBotones"
        Me.TableBotones.Shape = ownControls.controlDrawingFunctions.controlBackGroundshapes.marco_redondeado
        Me.TableBotones.skinElement = ownControls.skin.skinElements.boton
        Me.TableBotones.skinIndex = CType(0S, Short)
        '
        'BotonCancelar
        '
        resources.ApplyResources(Me.BotonCancelar, "BotonCancelar")
        Me.BotonCancelar.BackColor = System.Drawing.Color.Transparent
        Me.BotonCancelar.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonCancelar.corrigeFontPorResolucion = True
        Me.BotonCancelar.custom_borderColor = System.Drawing.Color.Black
        Me.BotonCancelar.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonCancelar.custom_drawCustom = False
        Me.BotonCancelar.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonCancelar.DisabledColor = System.Drawing.Color.Gray
        Me.BotonCancelar.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonCancelar.FlatAppearance.BorderSize = 0
        Me.BotonCancelar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonCancelar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonCancelar.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonCancelar.flatAppearence_MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonCancelar.flatAppearence_MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonCancelar.isLightColor = True
        Me.BotonCancelar.Name = "BotonCancelar"
        Me.BotonCancelar.skinElement = ownControls.skin.skinElements.boton
        Me.BotonCancelar.skinIndex = CType(0S, Short)
        Me.BotonCancelar.TabStop = False
        Me.BotonCancelar.toolTip = Nothing
        Me.BotonCancelar.tooltipAuto = False
        Me.BotonCancelar.tooltipShow = False
        Me.BotonCancelar.tooltipText = Nothing
        Me.BotonCancelar.UseVisualStyleBackColor = False
        '
        'BotonAceptar
        '
        resources.ApplyResources(Me.BotonAceptar, "BotonAceptar")
        Me.BotonAceptar.BackColor = System.Drawing.Color.Transparent
        Me.BotonAceptar.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonAceptar.corrigeFontPorResolucion = True
        Me.BotonAceptar.custom_borderColor = System.Drawing.Color.Black
        Me.BotonAceptar.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonAceptar.custom_drawCustom = False
        Me.BotonAceptar.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonAceptar.DisabledColor = System.Drawing.Color.Gray
        Me.BotonAceptar.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonAceptar.FlatAppearance.BorderSize = 0
        Me.BotonAceptar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonAceptar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonAceptar.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonAceptar.flatAppearence_MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonAceptar.flatAppearence_MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonAceptar.isLightColor = True
        Me.BotonAceptar.Name = "BotonAceptar"
        Me.BotonAceptar.skinElement = ownControls.skin.skinElements.boton
        Me.BotonAceptar.skinIndex = CType(0S, Short)
        Me.BotonAceptar.TabStop = False
        Me.BotonAceptar.toolTip = Nothing
        Me.BotonAceptar.tooltipAuto = False
        Me.BotonAceptar.tooltipShow = False
        Me.BotonAceptar.tooltipText = Nothing
        Me.BotonAceptar.UseVisualStyleBackColor = False
        '
        'BotonSaltear
        '
        resources.ApplyResources(Me.BotonSaltear, "BotonSaltear")
        Me.BotonSaltear.BackColor = System.Drawing.Color.Transparent
        Me.BotonSaltear.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonSaltear.corrigeFontPorResolucion = True
        Me.BotonSaltear.custom_borderColor = System.Drawing.Color.Black
        Me.BotonSaltear.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonSaltear.custom_drawCustom = False
        Me.BotonSaltear.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonSaltear.DisabledColor = System.Drawing.Color.Gray
        Me.BotonSaltear.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonSaltear.FlatAppearance.BorderSize = 0
        Me.BotonSaltear.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonSaltear.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonSaltear.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonSaltear.flatAppearence_MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonSaltear.flatAppearence_MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonSaltear.Image = My.Resources.Resources.boton_next
        Me.BotonSaltear.isLightColor = True
        Me.BotonSaltear.Name = "BotonSaltear"
        Me.BotonSaltear.skinElement = ownControls.skin.skinElements.boton
        Me.BotonSaltear.skinIndex = CType(0S, Short)
        Me.BotonSaltear.TabStop = False
        Me.BotonSaltear.toolTip = Nothing
        Me.BotonSaltear.tooltipAuto = False
        Me.BotonSaltear.tooltipShow = False
        Me.BotonSaltear.tooltipText = Nothing
        Me.BotonSaltear.UseVisualStyleBackColor = False
        '
        'CheckReglasTiempo
        '
        resources.ApplyResources(Me.CheckReglasTiempo, "CheckReglasTiempo")
        Me.TableReferencias.SetColumnSpan(Me.CheckReglasTiempo, 2)
        Me.CheckReglasTiempo.corrigeFontPorResolucion = True
        Me.CheckReglasTiempo.Name = "CheckReglasTiempo"
        Me.CheckReglasTiempo.toolTip = Nothing
        Me.CheckReglasTiempo.tooltipAuto = False
        Me.CheckReglasTiempo.tooltipShow = False
        Me.CheckReglasTiempo.tooltipText = Nothing
        Me.CheckReglasTiempo.UseVisualStyleBackColor = True
        '
        'FormMediciones
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = False
        Me.Controls.Add(Me.TableFondo)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FormMediciones"
        Me.Opacity = 0.0R
        Me.TopMost = True
        Me.TableFondo.ResumeLayout(False)
        Me.TableFondo.PerformLayout()
        Me.TableLayoutPanelPlus1.ResumeLayout(False)
        Me.TableLayoutPanelPlus1.PerformLayout()
        Me.GroupReferencias.ResumeLayout(False)
        Me.GroupReferencias.PerformLayout()
        Me.TableReferencias.ResumeLayout(False)
        Me.TableReferencias.PerformLayout()
        Me.GroupProximoR.ResumeLayout(False)
        Me.GroupProximoR.PerformLayout()
        CType(Me.NumericProximoR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupFinOndaT.ResumeLayout(False)
        Me.GroupFinOndaT.PerformLayout()
        CType(Me.NumericFinOndaT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupInicioOndaT.ResumeLayout(False)
        Me.GroupInicioOndaT.PerformLayout()
        CType(Me.NumericInicioOndaT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPuntoJ.ResumeLayout(False)
        Me.GroupPuntoJ.PerformLayout()
        CType(Me.NumericPuntoJ, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPuntoR.ResumeLayout(False)
        Me.GroupPuntoR.PerformLayout()
        CType(Me.NumericPuntoR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupInicioOndaQ.ResumeLayout(False)
        Me.GroupInicioOndaQ.PerformLayout()
        CType(Me.NumericInicioOndaQ, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupFinOndaP.ResumeLayout(False)
        Me.GroupFinOndaP.PerformLayout()
        CType(Me.NumericFinOndaP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupInicioOndaP.ResumeLayout(False)
        Me.GroupInicioOndaP.PerformLayout()
        CType(Me.NumericInicioOndaP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableBotones.ResumeLayout(False)
        Me.TableBotones.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableFondo As ownControls.tableLayoutPanelPlus
    Friend WithEvents TableBotones As ownControls.tableLayoutPanelPlus
    Friend WithEvents TableLayoutPanelPlus1 As ownControls.tableLayoutPanelPlus
    Friend WithEvents BotonSaltear As ownControls.buttonPlus
    Friend WithEvents BotonAceptar As ownControls.buttonPlus
    Friend WithEvents BotonCancelar As ownControls.buttonPlus
    Friend WithEvents GroupReferencias As ownControls.groupBoxPlus
    Friend WithEvents TableReferencias As ownControls.tableLayoutPanelPlus
    Friend WithEvents GroupInicioOndaP As ownControls.groupBoxPlus
    Friend WithEvents NumericInicioOndaP As ownControls.numericUpDownPlus
    Friend WithEvents GroupFinOndaP As ownControls.groupBoxPlus
    Friend WithEvents NumericFinOndaP As ownControls.numericUpDownPlus
    Friend WithEvents GroupInicioOndaQ As ownControls.groupBoxPlus
    Friend WithEvents NumericInicioOndaQ As ownControls.numericUpDownPlus
    Friend WithEvents GroupPuntoR As ownControls.groupBoxPlus
    Friend WithEvents NumericPuntoR As ownControls.numericUpDownPlus
    Friend WithEvents GroupPuntoJ As ownControls.groupBoxPlus
    Friend WithEvents NumericPuntoJ As ownControls.numericUpDownPlus
    Friend WithEvents GroupInicioOndaT As ownControls.groupBoxPlus
    Friend WithEvents NumericInicioOndaT As ownControls.numericUpDownPlus
    Friend WithEvents GroupFinOndaT As ownControls.groupBoxPlus
    Friend WithEvents NumericFinOndaT As ownControls.numericUpDownPlus
    Friend WithEvents GroupProximoR As ownControls.groupBoxPlus
    Friend WithEvents NumericProximoR As ownControls.numericUpDownPlus
    Friend WithEvents BotonMedir As ownControls.buttonPlus
    Friend WithEvents TextMediciones As ownControls.textboxPlus
    Friend WithEvents CheckReglasTiempo As ownControls.checkBoxPlus
End Class
