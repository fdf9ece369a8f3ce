Namespace ECGPro_VET___controlUpgrades
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mainForm
    Inherits System.Windows.Forms.Form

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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(mainForm))
		Me.StatusStrip = New System.Windows.Forms.StatusStrip()
		Me.EstadoLabel = New System.Windows.Forms.ToolStripStatusLabel()
		Me.MainLayout = New System.Windows.Forms.TableLayoutPanel()
		Me.CodedIdText = New System.Windows.Forms.TextBox()
		Me.IdLabel = New System.Windows.Forms.Label()
		Me.KeycodeLabel = New System.Windows.Forms.Label()
		Me.ChecksGroup = New System.Windows.Forms.GroupBox()
		Me.ChecksTable = New System.Windows.Forms.TableLayoutPanel()
		Me.Feature16Check = New System.Windows.Forms.CheckBox()
		Me.Feature15Check = New System.Windows.Forms.CheckBox()
		Me.Feature14Check = New System.Windows.Forms.CheckBox()
		Me.Feature13Check = New System.Windows.Forms.CheckBox()
		Me.Feature12Check = New System.Windows.Forms.CheckBox()
		Me.Feature11Check = New System.Windows.Forms.CheckBox()
		Me.Feature10Check = New System.Windows.Forms.CheckBox()
		Me.Feature9Check = New System.Windows.Forms.CheckBox()
		Me.Feature8Check = New System.Windows.Forms.CheckBox()
		Me.Feature7Check = New System.Windows.Forms.CheckBox()
		Me.Feature6Check = New System.Windows.Forms.CheckBox()
		Me.Feature5Check = New System.Windows.Forms.CheckBox()
		Me.Feature4Check = New System.Windows.Forms.CheckBox()
		Me.Feature3Check = New System.Windows.Forms.CheckBox()
		Me.Feature2Check = New System.Windows.Forms.CheckBox()
		Me.Feature1Check = New System.Windows.Forms.CheckBox()
		Me.KeycodeText = New System.Windows.Forms.TextBox()
		Me.AcceptButton = New System.Windows.Forms.Button()
		Me.StatusStrip.SuspendLayout()
		Me.MainLayout.SuspendLayout()
		Me.ChecksGroup.SuspendLayout()
		Me.ChecksTable.SuspendLayout()
		Me.SuspendLayout()
		'
		'StatusStrip
		'
		Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EstadoLabel})
		Me.StatusStrip.Location = New System.Drawing.Point(0, 353)
		Me.StatusStrip.Name = "StatusStrip1"
		Me.StatusStrip.Size = New System.Drawing.Size(441, 26)
		Me.StatusStrip.TabIndex = 0
		Me.StatusStrip.Text = "StatusStrip1"
		'
		'EstadoLabel
		'
		Me.EstadoLabel.BackColor = System.Drawing.Color.Red
		Me.EstadoLabel.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.EstadoLabel.ForeColor = System.Drawing.Color.White
		Me.EstadoLabel.Name = "Estado"
		Me.EstadoLabel.Size = New System.Drawing.Size(118, 21)
		Me.EstadoLabel.Text = "DESCONECTADO"
		'
		'MainLayout
		'
		Me.MainLayout.ColumnCount = 4
		Me.MainLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
		Me.MainLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
		Me.MainLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
		Me.MainLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
		Me.MainLayout.Controls.Add(Me.CodedIdText, 1, 0)
		Me.MainLayout.Controls.Add(Me.IdLabel, 0, 0)
		Me.MainLayout.Controls.Add(Me.KeycodeLabel, 0, 1)
		Me.MainLayout.Controls.Add(Me.ChecksGroup, 0, 2)
		Me.MainLayout.Controls.Add(Me.KeycodeText, 1, 1)
		Me.MainLayout.Controls.Add(Me.AcceptButton, 1, 3)
		Me.MainLayout.Dock = System.Windows.Forms.DockStyle.Fill
		Me.MainLayout.Location = New System.Drawing.Point(0, 0)
		Me.MainLayout.Name = "TableLayoutPanel1"
		Me.MainLayout.RowCount = 4
		Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.695652!))
		Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.695652!))
		Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 73.91304!))
		Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.695652!))
		Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
		Me.MainLayout.Size = New System.Drawing.Size(441, 353)
		Me.MainLayout.TabIndex = 1
		'
		'CodedIdText
		'
		Me.MainLayout.SetColumnSpan(Me.CodedIdText, 3)
		Me.CodedIdText.Dock = System.Windows.Forms.DockStyle.Fill
		Me.CodedIdText.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CodedIdText.Location = New System.Drawing.Point(113, 3)
		Me.CodedIdText.Name = "TextCodedID"
		Me.CodedIdText.ReadOnly = True
		Me.CodedIdText.Size = New System.Drawing.Size(325, 23)
		Me.CodedIdText.TabIndex = 8
		'
		'IdLabel
		'
		Me.IdLabel.AutoSize = True
		Me.IdLabel.Dock = System.Windows.Forms.DockStyle.Fill
		Me.IdLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.IdLabel.Location = New System.Drawing.Point(3, 0)
		Me.IdLabel.Name = "Label3"
		Me.IdLabel.Size = New System.Drawing.Size(104, 30)
		Me.IdLabel.TabIndex = 7
		Me.IdLabel.Text = "CODE ID"
		Me.IdLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'KeycodeLabel
		'
		Me.KeycodeLabel.AutoSize = True
		Me.KeycodeLabel.Dock = System.Windows.Forms.DockStyle.Fill
		Me.KeycodeLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.KeycodeLabel.Location = New System.Drawing.Point(3, 30)
		Me.KeycodeLabel.Name = "Label2"
		Me.KeycodeLabel.Size = New System.Drawing.Size(104, 30)
		Me.KeycodeLabel.TabIndex = 1
		Me.KeycodeLabel.Text = "NEW KEYCODE"
		Me.KeycodeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'ChecksGroup
		'
		Me.MainLayout.SetColumnSpan(Me.ChecksGroup, 4)
		Me.ChecksGroup.Controls.Add(Me.ChecksTable)
		Me.ChecksGroup.Dock = System.Windows.Forms.DockStyle.Fill
		Me.ChecksGroup.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ChecksGroup.ForeColor = System.Drawing.Color.Black
		Me.ChecksGroup.Location = New System.Drawing.Point(3, 63)
		Me.ChecksGroup.Name = "GroupBox1"
		Me.ChecksGroup.Size = New System.Drawing.Size(435, 254)
		Me.ChecksGroup.TabIndex = 2
		Me.ChecksGroup.TabStop = False
		Me.ChecksGroup.Text = "EQUIPMENT FEATURES"
		'
		'ChecksTable
		'
		Me.ChecksTable.ColumnCount = 2
		Me.ChecksTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
		Me.ChecksTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
		Me.ChecksTable.Controls.Add(Me.Feature16Check, 1, 7)
		Me.ChecksTable.Controls.Add(Me.Feature15Check, 0, 7)
		Me.ChecksTable.Controls.Add(Me.Feature14Check, 1, 6)
		Me.ChecksTable.Controls.Add(Me.Feature13Check, 0, 6)
		Me.ChecksTable.Controls.Add(Me.Feature12Check, 1, 5)
		Me.ChecksTable.Controls.Add(Me.Feature11Check, 0, 5)
		Me.ChecksTable.Controls.Add(Me.Feature10Check, 1, 4)
		Me.ChecksTable.Controls.Add(Me.Feature9Check, 0, 4)
		Me.ChecksTable.Controls.Add(Me.Feature8Check, 1, 3)
		Me.ChecksTable.Controls.Add(Me.Feature7Check, 0, 3)
		Me.ChecksTable.Controls.Add(Me.Feature6Check, 1, 2)
		Me.ChecksTable.Controls.Add(Me.Feature5Check, 0, 2)
		Me.ChecksTable.Controls.Add(Me.Feature4Check, 1, 1)
		Me.ChecksTable.Controls.Add(Me.Feature3Check, 0, 1)
		Me.ChecksTable.Controls.Add(Me.Feature2Check, 1, 0)
		Me.ChecksTable.Controls.Add(Me.Feature1Check, 0, 0)
		Me.ChecksTable.Dock = System.Windows.Forms.DockStyle.Fill
		Me.ChecksTable.Location = New System.Drawing.Point(3, 19)
		Me.ChecksTable.Name = "TableChecks"
		Me.ChecksTable.RowCount = 8
		Me.ChecksTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
		Me.ChecksTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
		Me.ChecksTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
		Me.ChecksTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
		Me.ChecksTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
		Me.ChecksTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
		Me.ChecksTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
		Me.ChecksTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
		Me.ChecksTable.Size = New System.Drawing.Size(429, 232)
		Me.ChecksTable.TabIndex = 0
		'
		'Feature16Check
		'
		Me.Feature16Check.AutoSize = True
		Me.Feature16Check.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Feature16Check.Enabled = False
		Me.Feature16Check.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Feature16Check.Location = New System.Drawing.Point(217, 206)
		Me.Feature16Check.Name = "CheckBox16"
		Me.Feature16Check.Size = New System.Drawing.Size(209, 23)
		Me.Feature16Check.TabIndex = 15
		Me.Feature16Check.Text = "UNKNOWN"
		Me.Feature16Check.UseVisualStyleBackColor = True
		Me.Feature16Check.Visible = False
		'
		'Feature15Check
		'
		Me.Feature15Check.AutoSize = True
		Me.Feature15Check.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Feature15Check.Enabled = False
		Me.Feature15Check.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Feature15Check.Location = New System.Drawing.Point(3, 206)
		Me.Feature15Check.Name = "CheckBox15"
		Me.Feature15Check.Size = New System.Drawing.Size(208, 23)
		Me.Feature15Check.TabIndex = 14
		Me.Feature15Check.Text = "UNKNOWN"
		Me.Feature15Check.UseVisualStyleBackColor = True
		Me.Feature15Check.Visible = False
		'
		'Feature14Check
		'
		Me.Feature14Check.AutoSize = True
		Me.Feature14Check.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Feature14Check.Enabled = False
		Me.Feature14Check.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Feature14Check.Location = New System.Drawing.Point(217, 177)
		Me.Feature14Check.Name = "CheckBox14"
		Me.Feature14Check.Size = New System.Drawing.Size(209, 23)
		Me.Feature14Check.TabIndex = 13
		Me.Feature14Check.Text = "UNKNOWN"
		Me.Feature14Check.UseVisualStyleBackColor = True
		Me.Feature14Check.Visible = False
		'
		'Feature13Check
		'
		Me.Feature13Check.AutoSize = True
		Me.Feature13Check.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Feature13Check.Enabled = False
		Me.Feature13Check.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Feature13Check.Location = New System.Drawing.Point(3, 177)
		Me.Feature13Check.Name = "CheckBox13"
		Me.Feature13Check.Size = New System.Drawing.Size(208, 23)
		Me.Feature13Check.TabIndex = 12
		Me.Feature13Check.Text = "UNKNOWN"
		Me.Feature13Check.UseVisualStyleBackColor = True
		Me.Feature13Check.Visible = False
		'
		'Feature12Check
		'
		Me.Feature12Check.AutoSize = True
		Me.Feature12Check.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Feature12Check.Enabled = False
		Me.Feature12Check.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Feature12Check.Location = New System.Drawing.Point(217, 148)
		Me.Feature12Check.Name = "CheckBox12"
		Me.Feature12Check.Size = New System.Drawing.Size(209, 23)
		Me.Feature12Check.TabIndex = 11
		Me.Feature12Check.Text = "UNKNOWN"
		Me.Feature12Check.UseVisualStyleBackColor = True
		Me.Feature12Check.Visible = False
		'
		'Feature11Check
		'
		Me.Feature11Check.AutoSize = True
		Me.Feature11Check.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Feature11Check.Enabled = False
		Me.Feature11Check.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Feature11Check.Location = New System.Drawing.Point(3, 148)
		Me.Feature11Check.Name = "CheckBox11"
		Me.Feature11Check.Size = New System.Drawing.Size(208, 23)
		Me.Feature11Check.TabIndex = 10
		Me.Feature11Check.Text = "UNKNOWN"
		Me.Feature11Check.UseVisualStyleBackColor = True
		Me.Feature11Check.Visible = False
		'
		'Feature10Check
		'
		Me.Feature10Check.AutoSize = True
		Me.Feature10Check.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Feature10Check.Enabled = False
		Me.Feature10Check.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Feature10Check.Location = New System.Drawing.Point(217, 119)
		Me.Feature10Check.Name = "CheckBox10"
		Me.Feature10Check.Size = New System.Drawing.Size(209, 23)
		Me.Feature10Check.TabIndex = 9
		Me.Feature10Check.Text = "UNKNOWN"
		Me.Feature10Check.UseVisualStyleBackColor = True
		Me.Feature10Check.Visible = False
		'
		'Feature9Check
		'
		Me.Feature9Check.AutoSize = True
		Me.Feature9Check.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Feature9Check.Enabled = False
		Me.Feature9Check.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Feature9Check.Location = New System.Drawing.Point(3, 119)
		Me.Feature9Check.Name = "CheckBox9"
		Me.Feature9Check.Size = New System.Drawing.Size(208, 23)
		Me.Feature9Check.TabIndex = 8
		Me.Feature9Check.Text = "UNKNOWN"
		Me.Feature9Check.UseVisualStyleBackColor = True
		Me.Feature9Check.Visible = False
		'
		'Feature8Check
		'
		Me.Feature8Check.AutoSize = True
		Me.Feature8Check.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Feature8Check.Enabled = False
		Me.Feature8Check.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Feature8Check.Location = New System.Drawing.Point(217, 90)
		Me.Feature8Check.Name = "CheckBox8"
		Me.Feature8Check.Size = New System.Drawing.Size(209, 23)
		Me.Feature8Check.TabIndex = 7
		Me.Feature8Check.Text = "UNKNOWN"
		Me.Feature8Check.UseVisualStyleBackColor = True
		Me.Feature8Check.Visible = False
		'
		'Feature7Check
		'
		Me.Feature7Check.AutoSize = True
		Me.Feature7Check.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Feature7Check.Enabled = False
		Me.Feature7Check.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Feature7Check.Location = New System.Drawing.Point(3, 90)
		Me.Feature7Check.Name = "CheckBox7"
		Me.Feature7Check.Size = New System.Drawing.Size(208, 23)
		Me.Feature7Check.TabIndex = 6
		Me.Feature7Check.Text = "UNKNOWN"
		Me.Feature7Check.UseVisualStyleBackColor = True
		Me.Feature7Check.Visible = False
		'
		'Feature6Check
		'
		Me.Feature6Check.AutoSize = True
		Me.Feature6Check.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Feature6Check.Enabled = False
		Me.Feature6Check.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Feature6Check.Location = New System.Drawing.Point(217, 61)
		Me.Feature6Check.Name = "CheckBox6"
		Me.Feature6Check.Size = New System.Drawing.Size(209, 23)
		Me.Feature6Check.TabIndex = 5
		Me.Feature6Check.Text = "UNKNOWN"
		Me.Feature6Check.UseVisualStyleBackColor = True
		Me.Feature6Check.Visible = False
		'
		'Feature5Check
		'
		Me.Feature5Check.AutoSize = True
		Me.Feature5Check.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Feature5Check.Enabled = False
		Me.Feature5Check.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Feature5Check.Location = New System.Drawing.Point(3, 61)
		Me.Feature5Check.Name = "CheckBox5"
		Me.Feature5Check.Size = New System.Drawing.Size(208, 23)
		Me.Feature5Check.TabIndex = 4
		Me.Feature5Check.Text = "UNKNOWN"
		Me.Feature5Check.UseVisualStyleBackColor = True
		Me.Feature5Check.Visible = False
		'
		'Feature4Check
		'
		Me.Feature4Check.AutoSize = True
		Me.Feature4Check.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Feature4Check.Enabled = False
		Me.Feature4Check.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Feature4Check.Location = New System.Drawing.Point(217, 32)
		Me.Feature4Check.Name = "CheckBox4"
		Me.Feature4Check.Size = New System.Drawing.Size(209, 23)
		Me.Feature4Check.TabIndex = 3
		Me.Feature4Check.Text = "UNKNOWN"
		Me.Feature4Check.UseVisualStyleBackColor = True
		Me.Feature4Check.Visible = False
		'
		'Feature3Check
		'
		Me.Feature3Check.AutoSize = True
		Me.Feature3Check.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Feature3Check.Enabled = False
		Me.Feature3Check.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Feature3Check.Location = New System.Drawing.Point(3, 32)
		Me.Feature3Check.Name = "CheckBox3"
		Me.Feature3Check.Size = New System.Drawing.Size(208, 23)
		Me.Feature3Check.TabIndex = 2
		Me.Feature3Check.Text = "UNKNOWN"
		Me.Feature3Check.UseVisualStyleBackColor = True
		Me.Feature3Check.Visible = False
		'
		'Feature2Check
		'
		Me.Feature2Check.AutoSize = True
		Me.Feature2Check.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Feature2Check.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Feature2Check.Location = New System.Drawing.Point(217, 3)
		Me.Feature2Check.Name = "CheckBox2"
		Me.Feature2Check.Size = New System.Drawing.Size(209, 23)
		Me.Feature2Check.TabIndex = 1
		Me.Feature2Check.Text = "Standar 12 leads ECG"
		Me.Feature2Check.UseVisualStyleBackColor = True
		'
		'Feature1Check
		'
		Me.Feature1Check.AutoSize = True
		Me.Feature1Check.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Feature1Check.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Feature1Check.Location = New System.Drawing.Point(3, 3)
		Me.Feature1Check.Name = "CheckBox1"
		Me.Feature1Check.Size = New System.Drawing.Size(208, 23)
		Me.Feature1Check.TabIndex = 0
		Me.Feature1Check.Text = "CALIBRATION SIGNAL"
		Me.Feature1Check.UseVisualStyleBackColor = True
		'
		'KeycodeText
		'
		Me.MainLayout.SetColumnSpan(Me.KeycodeText, 3)
		Me.KeycodeText.Dock = System.Windows.Forms.DockStyle.Fill
		Me.KeycodeText.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.KeycodeText.ForeColor = System.Drawing.Color.SeaGreen
		Me.KeycodeText.Location = New System.Drawing.Point(113, 33)
		Me.KeycodeText.Name = "TextKeycode"
		Me.KeycodeText.Size = New System.Drawing.Size(325, 23)
		Me.KeycodeText.TabIndex = 4
		Me.KeycodeText.Text = "A0000-00000-00000-00000"
		'
		'AcceptButton
		'
		Me.MainLayout.SetColumnSpan(Me.AcceptButton, 2)
		Me.AcceptButton.Dock = System.Windows.Forms.DockStyle.Fill
		Me.AcceptButton.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.AcceptButton.Location = New System.Drawing.Point(113, 323)
		Me.AcceptButton.Name = "BotonAceptar"
		Me.AcceptButton.Size = New System.Drawing.Size(214, 27)
		Me.AcceptButton.TabIndex = 5
		Me.AcceptButton.Text = "ACCEPT"
		Me.AcceptButton.UseVisualStyleBackColor = True
		'
		'mainForm
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(441, 379)
		Me.Controls.Add(Me.MainLayout)
		Me.Controls.Add(Me.StatusStrip)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Name = "mainForm"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Unified Upgrades over USB - IXSAVIO"
		Me.StatusStrip.ResumeLayout(False)
		Me.StatusStrip.PerformLayout()
		Me.MainLayout.ResumeLayout(False)
		Me.MainLayout.PerformLayout()
		Me.ChecksGroup.ResumeLayout(False)
		Me.ChecksTable.ResumeLayout(False)
		Me.ChecksTable.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
	Friend WithEvents EstadoLabel As System.Windows.Forms.ToolStripStatusLabel
	Friend WithEvents MainLayout As System.Windows.Forms.TableLayoutPanel
	Friend WithEvents KeycodeLabel As System.Windows.Forms.Label
	Friend WithEvents ChecksGroup As System.Windows.Forms.GroupBox
	Friend WithEvents KeycodeText As System.Windows.Forms.TextBox
	Friend WithEvents ChecksTable As System.Windows.Forms.TableLayoutPanel
	Friend WithEvents Feature11Check As System.Windows.Forms.CheckBox
	Friend WithEvents Feature10Check As System.Windows.Forms.CheckBox
	Friend WithEvents Feature9Check As System.Windows.Forms.CheckBox
	Friend WithEvents Feature8Check As System.Windows.Forms.CheckBox
	Friend WithEvents Feature7Check As System.Windows.Forms.CheckBox
	Friend WithEvents Feature6Check As System.Windows.Forms.CheckBox
	Friend WithEvents Feature5Check As System.Windows.Forms.CheckBox
	Friend WithEvents Feature4Check As System.Windows.Forms.CheckBox
	Friend WithEvents Feature3Check As System.Windows.Forms.CheckBox
	Friend WithEvents Feature2Check As System.Windows.Forms.CheckBox
	Friend WithEvents Feature1Check As System.Windows.Forms.CheckBox
	Friend WithEvents Feature16Check As System.Windows.Forms.CheckBox
	Friend WithEvents Feature15Check As System.Windows.Forms.CheckBox
	Friend WithEvents Feature14Check As System.Windows.Forms.CheckBox
	Friend WithEvents Feature13Check As System.Windows.Forms.CheckBox
	Friend WithEvents Feature12Check As System.Windows.Forms.CheckBox
	Friend Shadows WithEvents AcceptButton As System.Windows.Forms.Button
	Friend WithEvents CodedIdText As System.Windows.Forms.TextBox
	Friend WithEvents IdLabel As System.Windows.Forms.Label

End Class
End Namespace
