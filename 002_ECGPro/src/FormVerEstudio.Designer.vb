<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormVerEstudio
    Inherits ownControls.formPlus

    'Overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormVerEstudio))
        Me.TableFondo = New ownControls.tableLayoutPanelPlus()
        Me.TableBotonera = New ownControls.tableLayoutPanelPlus()
        Me.BotonPdf = New ownControls.buttonPlus()
        Me.BotonResultados = New ownControls.buttonPlus()
        Me.BotonMediciones = New ownControls.buttonPlus()
        Me.BotonMarcadores = New ownControls.buttonPlus()
        Me.BotonFiltro = New ownControls.buttonPlus()
        Me.BotonOpciones = New ownControls.buttonPlus()
        Me.BotonImprimir = New ownControls.buttonPlus()
        Me.BotonGuardar = New ownControls.buttonPlus()
        Me.BotonVolver = New ownControls.buttonPlus()
        Me.TableU1 = New ownControls.tableLayoutPanelPlus()
        Me.gRitmo = New ownControls.canvas()
        Me.gECG = New ownControls.canvas()
        Me.ScrollEstudio = New ownControls.hscrollBarPlus()
        Me.TableFondo.SuspendLayout()
        Me.TableBotonera.SuspendLayout()
        Me.TableU1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableFondo
        '
        Me.TableFondo.BackColor = System.Drawing.Color.Transparent
        Me.TableFondo.BackgroundImage = My.Resources.Resources.bitmap_fondo
        resources.ApplyResources(Me.TableFondo, "TableFondo")
        Me.TableFondo.borderColor = System.Drawing.SystemColors.ActiveBorder
        Me.TableFondo.Controls.Add(Me.TableBotonera, 0, 0)
        Me.TableFondo.Controls.Add(Me.TableU1, 1, 0)
        Me.TableFondo.fillColor = System.Drawing.SystemColors.Control
        Me.TableFondo.Name = "TableFondo"
        Me.TableFondo.Shape = Nothing
        Me.TableFondo.skinElement = ownControls.skin.skinElements.empty
        Me.TableFondo.skinIndex = CType(0, Short)
        '
        'TableBotonera
        '
        resources.ApplyResources(Me.TableBotonera, "TableBotonera")
        Me.TableBotonera.BackColor = System.Drawing.Color.Transparent
        Me.TableBotonera.BackgroundImage = My.Resources.Resources.bitmap_barra_botones_vertical
        Me.TableBotonera.borderColor = System.Drawing.SystemColors.ActiveBorder
        Me.TableBotonera.Controls.Add(Me.BotonPdf, 0, 8)
        Me.TableBotonera.Controls.Add(Me.BotonResultados, 0, 5)
        Me.TableBotonera.Controls.Add(Me.BotonMediciones, 0, 6)
        Me.TableBotonera.Controls.Add(Me.BotonMarcadores, 0, 4)
        Me.TableBotonera.Controls.Add(Me.BotonFiltro, 0, 3)
        Me.TableBotonera.Controls.Add(Me.BotonOpciones, 0, 2)
        Me.TableBotonera.Controls.Add(Me.BotonImprimir, 0, 7)
        Me.TableBotonera.Controls.Add(Me.BotonGuardar, 0, 9)
        Me.TableBotonera.Controls.Add(Me.BotonVolver, 0, 0)
        Me.TableBotonera.fillColor = System.Drawing.SystemColors.Control
        Me.TableBotonera.Name = "TableBotonera"
        Me.TableBotonera.Shape = Nothing
        Me.TableBotonera.skinElement = ownControls.skin.skinElements.empty
        Me.TableBotonera.skinIndex = CType(0, Short)
        '
        'BotonPdf
        '
        resources.ApplyResources(Me.BotonPdf, "BotonPdf")
        Me.BotonPdf.BackColor = System.Drawing.Color.Transparent
        Me.BotonPdf.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonPdf.corrigeFontPorResolucion = True
        Me.BotonPdf.custom_borderColor = System.Drawing.Color.Black
        Me.BotonPdf.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonPdf.custom_drawCustom = False
        Me.BotonPdf.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonPdf.DisabledColor = System.Drawing.Color.Gray
        Me.BotonPdf.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonPdf.FlatAppearance.BorderSize = 0
        Me.BotonPdf.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonPdf.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonPdf.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonPdf.flatAppearence_MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonPdf.flatAppearence_MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonPdf.Image = My.Resources.Resources.boton_pdf
        Me.BotonPdf.isLightColor = True
        Me.BotonPdf.Name = "BotonPdf"
        Me.BotonPdf.skinElement = ownControls.skin.skinElements.empty
        Me.BotonPdf.skinIndex = CType(0, Short)
        Me.BotonPdf.TabStop = False
        Me.BotonPdf.toolTip = Nothing
        Me.BotonPdf.tooltipAuto = False
        Me.BotonPdf.tooltipShow = False
        Me.BotonPdf.tooltipText = Nothing
        Me.BotonPdf.UseVisualStyleBackColor = False
        '
        'BotonResultados
        '
        resources.ApplyResources(Me.BotonResultados, "BotonResultados")
        Me.BotonResultados.BackColor = System.Drawing.Color.Transparent
        Me.BotonResultados.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonResultados.corrigeFontPorResolucion = True
        Me.BotonResultados.custom_borderColor = System.Drawing.Color.Black
        Me.BotonResultados.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonResultados.custom_drawCustom = False
        Me.BotonResultados.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonResultados.DisabledColor = System.Drawing.Color.Gray
        Me.BotonResultados.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonResultados.FlatAppearance.BorderSize = 0
        Me.BotonResultados.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonResultados.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonResultados.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonResultados.flatAppearence_MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonResultados.flatAppearence_MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonResultados.Image = My.Resources.Resources.boton_resultados
        Me.BotonResultados.isLightColor = True
        Me.BotonResultados.Name = "BotonResultados"
        Me.BotonResultados.skinElement = ownControls.skin.skinElements.empty
        Me.BotonResultados.skinIndex = CType(0, Short)
        Me.BotonResultados.TabStop = False
        Me.BotonResultados.toolTip = Nothing
        Me.BotonResultados.tooltipAuto = False
        Me.BotonResultados.tooltipShow = False
        Me.BotonResultados.tooltipText = Nothing
        Me.BotonResultados.UseVisualStyleBackColor = False
        '
        'BotonMediciones
        '
        resources.ApplyResources(Me.BotonMediciones, "BotonMediciones")
        Me.BotonMediciones.BackColor = System.Drawing.Color.Transparent
        Me.BotonMediciones.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonMediciones.corrigeFontPorResolucion = True
        Me.BotonMediciones.custom_borderColor = System.Drawing.Color.Black
        Me.BotonMediciones.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonMediciones.custom_drawCustom = False
        Me.BotonMediciones.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonMediciones.DisabledColor = System.Drawing.Color.Gray
        Me.BotonMediciones.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonMediciones.FlatAppearance.BorderSize = 0
        Me.BotonMediciones.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonMediciones.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonMediciones.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonMediciones.flatAppearence_MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonMediciones.flatAppearence_MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonMediciones.Image = My.Resources.Resources.boton_mediciones
        Me.BotonMediciones.isLightColor = True
        Me.BotonMediciones.Name = "BotonMediciones"
        Me.BotonMediciones.skinElement = ownControls.skin.skinElements.empty
        Me.BotonMediciones.skinIndex = CType(0, Short)
        Me.BotonMediciones.TabStop = False
        Me.BotonMediciones.toolTip = Nothing
        Me.BotonMediciones.tooltipAuto = False
        Me.BotonMediciones.tooltipShow = False
        Me.BotonMediciones.tooltipText = Nothing
        Me.BotonMediciones.UseVisualStyleBackColor = False
        '
        'BotonMarcadores
        '
        resources.ApplyResources(Me.BotonMarcadores, "BotonMarcadores")
        Me.BotonMarcadores.BackColor = System.Drawing.Color.Transparent
        Me.BotonMarcadores.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonMarcadores.corrigeFontPorResolucion = True
        Me.BotonMarcadores.custom_borderColor = System.Drawing.Color.Black
        Me.BotonMarcadores.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonMarcadores.custom_drawCustom = False
        Me.BotonMarcadores.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonMarcadores.DisabledColor = System.Drawing.Color.Gray
        Me.BotonMarcadores.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonMarcadores.FlatAppearance.BorderSize = 0
        Me.BotonMarcadores.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonMarcadores.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonMarcadores.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonMarcadores.flatAppearence_MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonMarcadores.flatAppearence_MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonMarcadores.Image = My.Resources.Resources.boton_marcas
        Me.BotonMarcadores.isLightColor = True
        Me.BotonMarcadores.Name = "BotonMarcadores"
        Me.BotonMarcadores.skinElement = ownControls.skin.skinElements.empty
        Me.BotonMarcadores.skinIndex = CType(0, Short)
        Me.BotonMarcadores.TabStop = False
        Me.BotonMarcadores.toolTip = Nothing
        Me.BotonMarcadores.tooltipAuto = False
        Me.BotonMarcadores.tooltipShow = False
        Me.BotonMarcadores.tooltipText = Nothing
        Me.BotonMarcadores.UseVisualStyleBackColor = False
        '
        'BotonFiltro
        '
        resources.ApplyResources(Me.BotonFiltro, "BotonFiltro")
        Me.BotonFiltro.BackColor = System.Drawing.Color.Transparent
        Me.BotonFiltro.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonFiltro.corrigeFontPorResolucion = True
        Me.BotonFiltro.custom_borderColor = System.Drawing.Color.Black
        Me.BotonFiltro.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonFiltro.custom_drawCustom = False
        Me.BotonFiltro.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonFiltro.DisabledColor = System.Drawing.Color.Gray
        Me.BotonFiltro.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonFiltro.FlatAppearance.BorderSize = 0
        Me.BotonFiltro.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonFiltro.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonFiltro.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonFiltro.flatAppearence_MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonFiltro.flatAppearence_MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonFiltro.Image = My.Resources.Resources.boton_filtros
        Me.BotonFiltro.isLightColor = True
        Me.BotonFiltro.Name = "BotonFiltro"
        Me.BotonFiltro.skinElement = ownControls.skin.skinElements.empty
        Me.BotonFiltro.skinIndex = CType(0, Short)
        Me.BotonFiltro.TabStop = False
        Me.BotonFiltro.toolTip = Nothing
        Me.BotonFiltro.tooltipAuto = False
        Me.BotonFiltro.tooltipShow = False
        Me.BotonFiltro.tooltipText = Nothing
        Me.BotonFiltro.UseVisualStyleBackColor = False
        '
        'BotonOpciones
        '
        resources.ApplyResources(Me.BotonOpciones, "BotonOpciones")
        Me.BotonOpciones.BackColor = System.Drawing.Color.Transparent
        Me.BotonOpciones.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonOpciones.corrigeFontPorResolucion = True
        Me.BotonOpciones.custom_borderColor = System.Drawing.Color.Black
        Me.BotonOpciones.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonOpciones.custom_drawCustom = False
        Me.BotonOpciones.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonOpciones.DisabledColor = System.Drawing.Color.Gray
        Me.BotonOpciones.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonOpciones.FlatAppearance.BorderSize = 0
        Me.BotonOpciones.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonOpciones.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonOpciones.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonOpciones.flatAppearence_MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonOpciones.flatAppearence_MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonOpciones.Image = My.Resources.Resources.boton_opciones
        Me.BotonOpciones.isLightColor = True
        Me.BotonOpciones.Name = "BotonOpciones"
        Me.BotonOpciones.skinElement = ownControls.skin.skinElements.empty
        Me.BotonOpciones.skinIndex = CType(0, Short)
        Me.BotonOpciones.TabStop = False
        Me.BotonOpciones.toolTip = Nothing
        Me.BotonOpciones.tooltipAuto = False
        Me.BotonOpciones.tooltipShow = False
        Me.BotonOpciones.tooltipText = Nothing
        Me.BotonOpciones.UseVisualStyleBackColor = False
        '
        'BotonImprimir
        '
        resources.ApplyResources(Me.BotonImprimir, "BotonImprimir")
        Me.BotonImprimir.BackColor = System.Drawing.Color.Transparent
        Me.BotonImprimir.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.BotonImprimir.corrigeFontPorResolucion = True
        Me.BotonImprimir.custom_borderColor = System.Drawing.Color.Black
        Me.BotonImprimir.custom_disabledColor = System.Drawing.Color.Gray
        Me.BotonImprimir.custom_drawCustom = False
        Me.BotonImprimir.custom_fillColor = System.Drawing.Color.Beige
        Me.BotonImprimir.DisabledColor = System.Drawing.Color.Gray
        Me.BotonImprimir.DisabledForecolor = System.Drawing.Color.Black
        Me.BotonImprimir.FlatAppearance.BorderSize = 0
        Me.BotonImprimir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonImprimir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonImprimir.flatAppearence_BorderColor = System.Drawing.Color.Empty
        Me.BotonImprimir.flatAppearence_MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BotonImprimir.flatAppearence_MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BotonImprimir.Image = My.Resources.Resources.boton_impresora
        Me.BotonImprimir.isLightColor = True
        Me.BotonImprimir.Name = "BotonImprimir"
        Me.BotonImprimir.skinElement = ownControls.skin.skinElements.empty
        Me.BotonImprimir.skinIndex = CType(0, Short)
        Me.BotonImprimir.TabStop = False
        Me.BotonImprimir.toolTip = Nothing
        Me.BotonImprimir.tooltipAuto = False
        Me.BotonImprimir.tooltipShow = False
        Me.BotonImprimir.tooltipText = Nothing
        Me.BotonImprimir.UseVisualStyleBackColor = False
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
        Me.BotonGuardar.skinElement = ownControls.skin.skinElements.empty
        Me.BotonGuardar.skinIndex = CType(0, Short)
        Me.BotonGuardar.TabStop = False
        Me.BotonGuardar.toolTip = Nothing
        Me.BotonGuardar.tooltipAuto = False
        Me.BotonGuardar.tooltipShow = False
        Me.BotonGuardar.tooltipText = Nothing
        Me.BotonGuardar.UseVisualStyleBackColor = False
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
        Me.BotonVolver.skinElement = ownControls.skin.skinElements.empty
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
        Me.TableU1.borderColor = System.Drawing.SystemColors.ActiveBorder
        resources.ApplyResources(Me.TableU1, "TableU1")
        Me.TableU1.Controls.Add(Me.gRitmo, 0, 1)
        Me.TableU1.Controls.Add(Me.gECG, 0, 0)
        Me.TableU1.Controls.Add(Me.ScrollEstudio, 0, 2)
        Me.TableU1.fillColor = System.Drawing.SystemColors.Control
        Me.TableU1.Name = "TableU1"
        Me.TableU1.Shape = Nothing
        Me.TableU1.skinElement = ownControls.skin.skinElements.empty
        Me.TableU1.skinIndex = CType(0, Short)
        '
        'gRitmo
        '
        Me.gRitmo.AnchoLinea = CType(1, Byte)
        Me.gRitmo.anchoRegionNavegacion = 0!
        Me.gRitmo.BackColor = System.Drawing.Color.Navy
        resources.ApplyResources(Me.gRitmo, "gRitmo")
        Me.gRitmo.cantidadColumnas = CType(1, Byte)
        Me.gRitmo.cantidadFilas = CType(1, Byte)
        Me.gRitmo.cantidadRejillasHorizontales = CType(3, Byte)
        Me.gRitmo.cantidadRejillasVerticales = CType(4, Byte)
        Me.gRitmo.cantidadSubrejillasHorizontales = CType(5, Byte)
        Me.gRitmo.cantidadSubrejillasVerticales = CType(5, Byte)
        Me.gRitmo.centroRegionNavegacion = 0!
        Me.gRitmo.colorCotas = System.Drawing.Color.Red
        Me.gRitmo.colorDibujoDefault = System.Drawing.Color.White
        Me.gRitmo.coloresPredefinidos = ownControls.canvas.mis_coloresPredefinidos.NONE
        Me.gRitmo.colorFondo = System.Drawing.Color.Navy
        Me.gRitmo.colorFondoNavegacion = System.Drawing.Color.Maroon
        Me.gRitmo.colorReglas = System.Drawing.Color.Red
        Me.gRitmo.colorRejillas = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.gRitmo.colorRejillasNavegacion = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.gRitmo.colorSubrejillas = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.gRitmo.colorSubrejillasNavegacion = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.gRitmo.colorTextos = System.Drawing.Color.White
        Me.gRitmo.Cursor = System.Windows.Forms.Cursors.Default
        Me.gRitmo.customRulerDraw = False
        Me.gRitmo.forceIntoRegion = False
        Me.gRitmo.inputPointsPerMm = 0!
        Me.gRitmo.leftMargin_mm = 0!
        Me.gRitmo.modoDibujo = ownControls.canvas.modosDibujo.estandar
        Me.gRitmo.modoHorizontal = ownControls.canvas.modosHorizontal.proporcional
        Me.gRitmo.modoRejillas = ownControls.canvas.modosRejilla.estandar
        Me.gRitmo.modoVertical = ownControls.canvas.modosVertical.proporcional
        Me.gRitmo.muestraValoresCursor = False
        Me.gRitmo.Name = "gRitmo"
        Me.gRitmo.navegar = False
        Me.gRitmo.obtenerIndice = False
        Me.gRitmo.ppiX = 0!
        Me.gRitmo.ppiY = 0!
        Me.gRitmo.ppmmX = 0!
        Me.gRitmo.ppmmY = 0!
        Me.gRitmo.showAllRulers = False
        Me.gRitmo.showRuler = ownControls.canvas.ruler.tipos.NONE
        Me.gRitmo.singleCurveMode = False
        Me.gRitmo.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.gRitmo.TabStop = False
        Me.gRitmo.tamañoRejillasHorizontales = CType(5, Short)
        Me.gRitmo.tamañoRejillasVerticales = CType(5, Short)
        Me.gRitmo.usaNavegacion = True
        '
        'gECG
        '
        Me.gECG.AnchoLinea = CType(1, Byte)
        Me.gECG.anchoRegionNavegacion = 0!
        Me.gECG.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.gECG, "gECG")
        Me.gECG.cantidadColumnas = CType(1, Byte)
        Me.gECG.cantidadFilas = CType(1, Byte)
        Me.gECG.cantidadRejillasHorizontales = CType(3, Byte)
        Me.gECG.cantidadRejillasVerticales = CType(4, Byte)
        Me.gECG.cantidadSubrejillasHorizontales = CType(5, Byte)
        Me.gECG.cantidadSubrejillasVerticales = CType(5, Byte)
        Me.gECG.centroRegionNavegacion = 0!
        Me.gECG.colorCotas = System.Drawing.Color.Red
        Me.gECG.colorDibujoDefault = System.Drawing.Color.White
        Me.gECG.coloresPredefinidos = ownControls.canvas.mis_coloresPredefinidos.BLACK
        Me.gECG.colorFondo = System.Drawing.Color.Black
        Me.gECG.colorFondoNavegacion = System.Drawing.Color.Empty
        Me.gECG.colorReglas = System.Drawing.Color.Red
        Me.gECG.colorRejillas = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.gECG.colorRejillasNavegacion = System.Drawing.Color.Empty
        Me.gECG.colorSubrejillas = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer))
        Me.gECG.colorSubrejillasNavegacion = System.Drawing.Color.Empty
        Me.gECG.colorTextos = System.Drawing.Color.White
        Me.gECG.Cursor = System.Windows.Forms.Cursors.Default
        Me.gECG.customRulerDraw = False
        Me.gECG.forceIntoRegion = False
        Me.gECG.inputPointsPerMm = 0!
        Me.gECG.leftMargin_mm = 0!
        Me.gECG.modoDibujo = ownControls.canvas.modosDibujo.estandar
        Me.gECG.modoHorizontal = ownControls.canvas.modosHorizontal.proporcional
        Me.gECG.modoRejillas = ownControls.canvas.modosRejilla.estandar
        Me.gECG.modoVertical = ownControls.canvas.modosVertical.proporcional
        Me.gECG.muestraValoresCursor = False
        Me.gECG.Name = "gECG"
        Me.gECG.navegar = False
        Me.gECG.obtenerIndice = True
        Me.gECG.ppiX = 0!
        Me.gECG.ppiY = 0!
        Me.gECG.ppmmX = 0!
        Me.gECG.ppmmY = 0!
        Me.gECG.showAllRulers = False
        Me.gECG.showRuler = ownControls.canvas.ruler.tipos.NONE
        Me.gECG.singleCurveMode = False
        Me.gECG.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.gECG.TabStop = False
        Me.gECG.tamañoRejillasHorizontales = CType(5, Short)
        Me.gECG.tamañoRejillasVerticales = CType(5, Short)
        Me.gECG.usaNavegacion = False
        '
        'ScrollEstudio
        '
        resources.ApplyResources(Me.ScrollEstudio, "ScrollEstudio")
        Me.ScrollEstudio.Name = "ScrollEstudio"
        Me.ScrollEstudio.safeScrollValue = 0
        '
        'FormVerEstudio
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = False
        Me.Controls.Add(Me.TableFondo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FormVerEstudio"
        Me.ShowInTaskbar = False
        Me.TableFondo.ResumeLayout(False)
        Me.TableFondo.PerformLayout()
        Me.TableBotonera.ResumeLayout(False)
        Me.TableBotonera.PerformLayout()
        Me.TableU1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableFondo As ownControls.tableLayoutPanelPlus
    Friend WithEvents TableBotonera As ownControls.tableLayoutPanelPlus
    Friend WithEvents TableU1 As ownControls.tableLayoutPanelPlus
    Friend WithEvents gECG As ownControls.canvas
    Friend WithEvents gRitmo As ownControls.canvas
    Friend WithEvents BotonVolver As ownControls.buttonPlus
    Friend WithEvents BotonGuardar As ownControls.buttonPlus
    Friend WithEvents BotonImprimir As ownControls.buttonPlus
    Friend WithEvents BotonOpciones As ownControls.buttonPlus
    Friend WithEvents BotonFiltro As ownControls.buttonPlus
    Friend WithEvents BotonMarcadores As ownControls.buttonPlus
    Friend WithEvents BotonMediciones As ownControls.buttonPlus
    Friend WithEvents BotonResultados As ownControls.buttonPlus
    Friend WithEvents ScrollEstudio As ownControls.hscrollBarPlus
    Friend WithEvents BotonPdf As ownControls.buttonPlus
End Class
