<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBusqueda
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents Frame5 As System.Windows.Forms.GroupBox
	Public WithEvents Criterio7 As System.Windows.Forms.RadioButton
	Public WithEvents Criterio6 As System.Windows.Forms.RadioButton
	Public WithEvents Criterio5 As System.Windows.Forms.RadioButton
	Public WithEvents Criterio4 As System.Windows.Forms.RadioButton
	Public WithEvents Criterio3 As System.Windows.Forms.RadioButton
	Public WithEvents Criterio0 As System.Windows.Forms.RadioButton
	Public WithEvents Criterio1 As System.Windows.Forms.RadioButton
	Public WithEvents Criterio2 As System.Windows.Forms.RadioButton
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents txtBuscar As System.Windows.Forms.TextBox
	Public WithEvents lbl As System.Windows.Forms.Label
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBusqueda))
        Me.Frame5 = New System.Windows.Forms.GroupBox
        Me.tablaResultados = New System.Windows.Forms.DataGridView
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me.Criterio7 = New System.Windows.Forms.RadioButton
        Me.Criterio6 = New System.Windows.Forms.RadioButton
        Me.Criterio5 = New System.Windows.Forms.RadioButton
        Me.Criterio4 = New System.Windows.Forms.RadioButton
        Me.Criterio3 = New System.Windows.Forms.RadioButton
        Me.Criterio0 = New System.Windows.Forms.RadioButton
        Me.Criterio1 = New System.Windows.Forms.RadioButton
        Me.Criterio2 = New System.Windows.Forms.RadioButton
        Me.Frame4 = New System.Windows.Forms.GroupBox
        Me.txtBuscar = New System.Windows.Forms.TextBox
        Me.lbl = New System.Windows.Forms.Label
        Me.timerBusqueda = New System.Windows.Forms.Timer(Me.components)
        Me.Frame5.SuspendLayout()
        CType(Me.tablaResultados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame2.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.tablaResultados)
        Me.Frame5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Frame5.Location = New System.Drawing.Point(5, 167)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(540, 321)
        Me.Frame5.TabIndex = 9
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Resultados de la búsqueda"
        '
        'tablaResultados
        '
        Me.tablaResultados.AllowUserToAddRows = False
        Me.tablaResultados.AllowUserToDeleteRows = False
        Me.tablaResultados.AllowUserToResizeColumns = False
        Me.tablaResultados.AllowUserToResizeRows = False
        Me.tablaResultados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tablaResultados.Location = New System.Drawing.Point(8, 16)
        Me.tablaResultados.Name = "tablaResultados"
        Me.tablaResultados.ReadOnly = True
        Me.tablaResultados.RowHeadersVisible = False
        Me.tablaResultados.Size = New System.Drawing.Size(529, 297)
        Me.tablaResultados.TabIndex = 5
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.Frame3)
        Me.Frame2.Controls.Add(Me.Frame4)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(5, 0)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(540, 172)
        Me.Frame2.TabIndex = 0
        Me.Frame2.TabStop = False
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.Criterio7)
        Me.Frame3.Controls.Add(Me.Criterio6)
        Me.Frame3.Controls.Add(Me.Criterio5)
        Me.Frame3.Controls.Add(Me.Criterio4)
        Me.Frame3.Controls.Add(Me.Criterio3)
        Me.Frame3.Controls.Add(Me.Criterio0)
        Me.Frame3.Controls.Add(Me.Criterio1)
        Me.Frame3.Controls.Add(Me.Criterio2)
        Me.Frame3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Frame3.Location = New System.Drawing.Point(279, 10)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(251, 158)
        Me.Frame3.TabIndex = 8
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Criterio"
        '
        'Criterio7
        '
        Me.Criterio7.BackColor = System.Drawing.SystemColors.Control
        Me.Criterio7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Criterio7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Criterio7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Criterio7.Location = New System.Drawing.Point(8, 136)
        Me.Criterio7.Name = "Criterio7"
        Me.Criterio7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Criterio7.Size = New System.Drawing.Size(230, 19)
        Me.Criterio7.TabIndex = 14
        Me.Criterio7.TabStop = True
        Me.Criterio7.Text = "Contacto (nro. telef o nombre)"
        Me.Criterio7.UseVisualStyleBackColor = False
        '
        'Criterio6
        '
        Me.Criterio6.BackColor = System.Drawing.SystemColors.Control
        Me.Criterio6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Criterio6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Criterio6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Criterio6.Location = New System.Drawing.Point(8, 120)
        Me.Criterio6.Name = "Criterio6"
        Me.Criterio6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Criterio6.Size = New System.Drawing.Size(113, 16)
        Me.Criterio6.TabIndex = 13
        Me.Criterio6.TabStop = True
        Me.Criterio6.Text = "Localidad"
        Me.Criterio6.UseVisualStyleBackColor = False
        '
        'Criterio5
        '
        Me.Criterio5.BackColor = System.Drawing.SystemColors.Control
        Me.Criterio5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Criterio5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Criterio5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Criterio5.Location = New System.Drawing.Point(8, 104)
        Me.Criterio5.Name = "Criterio5"
        Me.Criterio5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Criterio5.Size = New System.Drawing.Size(113, 16)
        Me.Criterio5.TabIndex = 12
        Me.Criterio5.TabStop = True
        Me.Criterio5.Text = "Minorista"
        Me.Criterio5.UseVisualStyleBackColor = False
        '
        'Criterio4
        '
        Me.Criterio4.BackColor = System.Drawing.SystemColors.Control
        Me.Criterio4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Criterio4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Criterio4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Criterio4.Location = New System.Drawing.Point(8, 87)
        Me.Criterio4.Name = "Criterio4"
        Me.Criterio4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Criterio4.Size = New System.Drawing.Size(113, 16)
        Me.Criterio4.TabIndex = 11
        Me.Criterio4.TabStop = True
        Me.Criterio4.Text = "Telefonos"
        Me.Criterio4.UseVisualStyleBackColor = False
        '
        'Criterio3
        '
        Me.Criterio3.BackColor = System.Drawing.SystemColors.Control
        Me.Criterio3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Criterio3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Criterio3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Criterio3.Location = New System.Drawing.Point(8, 72)
        Me.Criterio3.Name = "Criterio3"
        Me.Criterio3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Criterio3.Size = New System.Drawing.Size(113, 16)
        Me.Criterio3.TabIndex = 10
        Me.Criterio3.TabStop = True
        Me.Criterio3.Text = "Clave"
        Me.Criterio3.UseVisualStyleBackColor = False
        '
        'Criterio0
        '
        Me.Criterio0.BackColor = System.Drawing.SystemColors.Control
        Me.Criterio0.Checked = True
        Me.Criterio0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Criterio0.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Criterio0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Criterio0.Location = New System.Drawing.Point(8, 20)
        Me.Criterio0.Name = "Criterio0"
        Me.Criterio0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Criterio0.Size = New System.Drawing.Size(127, 18)
        Me.Criterio0.TabIndex = 2
        Me.Criterio0.TabStop = True
        Me.Criterio0.Text = "Grupo-Cuenta"
        Me.Criterio0.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Criterio0.UseVisualStyleBackColor = False
        '
        'Criterio1
        '
        Me.Criterio1.BackColor = System.Drawing.SystemColors.Control
        Me.Criterio1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Criterio1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Criterio1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Criterio1.Location = New System.Drawing.Point(8, 38)
        Me.Criterio1.Name = "Criterio1"
        Me.Criterio1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Criterio1.Size = New System.Drawing.Size(113, 18)
        Me.Criterio1.TabIndex = 3
        Me.Criterio1.TabStop = True
        Me.Criterio1.Text = "Apellido"
        Me.Criterio1.UseVisualStyleBackColor = False
        '
        'Criterio2
        '
        Me.Criterio2.BackColor = System.Drawing.SystemColors.Control
        Me.Criterio2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Criterio2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Criterio2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Criterio2.Location = New System.Drawing.Point(8, 56)
        Me.Criterio2.Name = "Criterio2"
        Me.Criterio2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Criterio2.Size = New System.Drawing.Size(113, 16)
        Me.Criterio2.TabIndex = 4
        Me.Criterio2.TabStop = True
        Me.Criterio2.Text = "Domicilio"
        Me.Criterio2.UseVisualStyleBackColor = False
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.txtBuscar)
        Me.Frame4.Controls.Add(Me.lbl)
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(8, 10)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(265, 158)
        Me.Frame4.TabIndex = 6
        Me.Frame4.TabStop = False
        '
        'txtBuscar
        '
        Me.txtBuscar.AcceptsReturn = True
        Me.txtBuscar.BackColor = System.Drawing.SystemColors.Window
        Me.txtBuscar.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBuscar.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBuscar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtBuscar.Location = New System.Drawing.Point(8, 36)
        Me.txtBuscar.MaxLength = 0
        Me.txtBuscar.Name = "txtBuscar"
        Me.txtBuscar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBuscar.Size = New System.Drawing.Size(249, 21)
        Me.txtBuscar.TabIndex = 1
        '
        'lbl
        '
        Me.lbl.AutoSize = True
        Me.lbl.BackColor = System.Drawing.Color.Transparent
        Me.lbl.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbl.Location = New System.Drawing.Point(8, 20)
        Me.lbl.Name = "lbl"
        Me.lbl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl.Size = New System.Drawing.Size(97, 13)
        Me.lbl.TabIndex = 7
        Me.lbl.Text = "Grupo-Cuenta"
        '
        'timerBusqueda
        '
        Me.timerBusqueda.Interval = 500
        '
        'frmBusqueda
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(557, 493)
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.Frame2)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(384, 351)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBusqueda"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Búsqueda de cuenta"
        Me.Frame5.ResumeLayout(False)
        CType(Me.tablaResultados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame2.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tablaResultados As System.Windows.Forms.DataGridView
    Public WithEvents timerBusqueda As System.Windows.Forms.Timer
#End Region 
End Class
