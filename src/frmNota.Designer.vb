<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNota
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
	Public WithEvents btnEnviar As System.Windows.Forms.Button
	Public WithEvents txtCuerpo As System.Windows.Forms.TextBox
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
	Public WithEvents txtTitulo As System.Windows.Forms.TextBox
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents chkemergente As System.Windows.Forms.CheckBox
	Public WithEvents dtpDesde As System.Windows.Forms.DateTimePicker
	Public WithEvents txtCuenta As System.Windows.Forms.TextBox
	Public WithEvents dtpHasta As System.Windows.Forms.DateTimePicker
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.Frame4 = New System.Windows.Forms.GroupBox
        Me.txtCodNota = New System.Windows.Forms.TextBox
        Me.btnEnviar = New System.Windows.Forms.Button
        Me.txtCuerpo = New System.Windows.Forms.TextBox
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me.txtTitulo = New System.Windows.Forms.TextBox
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.hhasta = New System.Windows.Forms.DateTimePicker
        Me.Hdesde = New System.Windows.Forms.DateTimePicker
        Me.chkemergente = New System.Windows.Forms.CheckBox
        Me.dtpDesde = New System.Windows.Forms.DateTimePicker
        Me.txtCuenta = New System.Windows.Forms.TextBox
        Me.dtpHasta = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Frame1.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Frame1.Controls.Add(Me.Frame4)
        Me.Frame1.Controls.Add(Me.Frame3)
        Me.Frame1.Controls.Add(Me.Frame2)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(3, 0)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(369, 361)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Frame4.Controls.Add(Me.txtCodNota)
        Me.Frame4.Controls.Add(Me.btnEnviar)
        Me.Frame4.Controls.Add(Me.txtCuerpo)
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(8, 192)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(353, 161)
        Me.Frame4.TabIndex = 10
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Cuerpo de la Nota:"
        '
        'txtCodNota
        '
        Me.txtCodNota.Location = New System.Drawing.Point(10, 129)
        Me.txtCodNota.Name = "txtCodNota"
        Me.txtCodNota.Size = New System.Drawing.Size(101, 20)
        Me.txtCodNota.TabIndex = 13
        Me.txtCodNota.Text = "0"
        Me.txtCodNota.Visible = False
        '
        'btnEnviar
        '
        Me.btnEnviar.BackColor = System.Drawing.SystemColors.Control
        Me.btnEnviar.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnEnviar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnEnviar.Location = New System.Drawing.Point(192, 128)
        Me.btnEnviar.Name = "btnEnviar"
        Me.btnEnviar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnEnviar.Size = New System.Drawing.Size(153, 25)
        Me.btnEnviar.TabIndex = 12
        Me.btnEnviar.Tag = "sadasdasdasdasd"
        Me.btnEnviar.Text = "Grabar Nota"
        Me.btnEnviar.UseVisualStyleBackColor = False
        '
        'txtCuerpo
        '
        Me.txtCuerpo.AcceptsReturn = True
        Me.txtCuerpo.BackColor = System.Drawing.SystemColors.Window
        Me.txtCuerpo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCuerpo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtCuerpo.Location = New System.Drawing.Point(7, 18)
        Me.txtCuerpo.MaxLength = 0
        Me.txtCuerpo.Multiline = True
        Me.txtCuerpo.Name = "txtCuerpo"
        Me.txtCuerpo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCuerpo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCuerpo.Size = New System.Drawing.Size(337, 103)
        Me.txtCuerpo.TabIndex = 11
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Frame3.Controls.Add(Me.txtTitulo)
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(8, 136)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(353, 49)
        Me.Frame3.TabIndex = 8
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Titulo de la Nota:"
        '
        'txtTitulo
        '
        Me.txtTitulo.AcceptsReturn = True
        Me.txtTitulo.BackColor = System.Drawing.SystemColors.Window
        Me.txtTitulo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTitulo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtTitulo.Location = New System.Drawing.Point(7, 18)
        Me.txtTitulo.MaxLength = 35
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTitulo.Size = New System.Drawing.Size(337, 20)
        Me.txtTitulo.TabIndex = 9
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Frame2.Controls.Add(Me.hhasta)
        Me.Frame2.Controls.Add(Me.Hdesde)
        Me.Frame2.Controls.Add(Me.chkemergente)
        Me.Frame2.Controls.Add(Me.dtpDesde)
        Me.Frame2.Controls.Add(Me.txtCuenta)
        Me.Frame2.Controls.Add(Me.dtpHasta)
        Me.Frame2.Controls.Add(Me.Label2)
        Me.Frame2.Controls.Add(Me.Label1)
        Me.Frame2.Controls.Add(Me.Label3)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(8, 16)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(353, 113)
        Me.Frame2.TabIndex = 1
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Configuracion de la Nota:"
        '
        'hhasta
        '
        Me.hhasta.CustomFormat = "HH:MM"
        Me.hhasta.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.hhasta.Location = New System.Drawing.Point(294, 80)
        Me.hhasta.Name = "hhasta"
        Me.hhasta.ShowUpDown = True
        Me.hhasta.Size = New System.Drawing.Size(50, 20)
        Me.hhasta.TabIndex = 17
        '
        'Hdesde
        '
        Me.Hdesde.CustomFormat = "HH:MM"
        Me.Hdesde.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.Hdesde.Location = New System.Drawing.Point(294, 29)
        Me.Hdesde.Name = "Hdesde"
        Me.Hdesde.ShowUpDown = True
        Me.Hdesde.Size = New System.Drawing.Size(50, 20)
        Me.Hdesde.TabIndex = 16
        '
        'chkemergente
        '
        Me.chkemergente.BackColor = System.Drawing.SystemColors.Control
        Me.chkemergente.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkemergente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkemergente.Location = New System.Drawing.Point(5, 80)
        Me.chkemergente.Name = "chkemergente"
        Me.chkemergente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkemergente.Size = New System.Drawing.Size(89, 17)
        Me.chkemergente.TabIndex = 13
        Me.chkemergente.Text = "Emergente"
        Me.chkemergente.UseVisualStyleBackColor = False
        '
        'dtpDesde
        '
        Me.dtpDesde.Location = New System.Drawing.Point(103, 29)
        Me.dtpDesde.Name = "dtpDesde"
        Me.dtpDesde.Size = New System.Drawing.Size(185, 20)
        Me.dtpDesde.TabIndex = 4
        '
        'txtCuenta
        '
        Me.txtCuenta.AcceptsReturn = True
        Me.txtCuenta.BackColor = System.Drawing.SystemColors.Window
        Me.txtCuenta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCuenta.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCuenta.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtCuenta.Location = New System.Drawing.Point(5, 55)
        Me.txtCuenta.MaxLength = 0
        Me.txtCuenta.Name = "txtCuenta"
        Me.txtCuenta.ReadOnly = True
        Me.txtCuenta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCuenta.Size = New System.Drawing.Size(89, 20)
        Me.txtCuenta.TabIndex = 2
        Me.txtCuenta.TabStop = False
        '
        'dtpHasta
        '
        Me.dtpHasta.Location = New System.Drawing.Point(103, 80)
        Me.dtpHasta.Name = "dtpHasta"
        Me.dtpHasta.Size = New System.Drawing.Size(185, 20)
        Me.dtpHasta.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(102, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(149, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Nota activa HASTA:(Mañana)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(102, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(133, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Nota activa DESDE: (Hoy)"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(5, 39)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(76, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Para Cuenta:"
        '
        'frmNota
        '
        Me.AcceptButton = Me.btnEnviar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(395, 381)
        Me.Controls.Add(Me.Frame1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(4, 30)
        Me.Name = "frmNota"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "Escribir Nota para esta cuenta"
        Me.Frame1.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtCodNota As System.Windows.Forms.TextBox
    Public WithEvents hhasta As System.Windows.Forms.DateTimePicker
    Public WithEvents Hdesde As System.Windows.Forms.DateTimePicker
#End Region
End Class
