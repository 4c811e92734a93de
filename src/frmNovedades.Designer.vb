<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNovedades
    Inherits System.Windows.Forms.Form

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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNovedades))
        Me.faltadetest = New System.Windows.Forms.DataGridView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Hora = New System.Windows.Forms.DateTimePicker()
        Me.Fecha = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.registros = New System.Windows.Forms.TextBox()
        Me.leer = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.archivados = New System.Windows.Forms.TextBox()
        Me.gen_archivo = New System.Windows.Forms.Button()
        Me.cuenta_actual = New System.Windows.Forms.TextBox()
        Me.Cancelar = New System.Windows.Forms.Button()
        Me.txtmsg = New System.Windows.Forms.TextBox()
        Me.cmdSend = New System.Windows.Forms.Button()
        Me.seleminorista = New System.Windows.Forms.Button()
        Me.cmbMinorista = New System.Windows.Forms.ComboBox()
        Me.Audit = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.minorista_actual = New System.Windows.Forms.Label()
        CType(Me.faltadetest, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'faltadetest
        '
        Me.faltadetest.AllowUserToAddRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.faltadetest.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.faltadetest.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.faltadetest.DefaultCellStyle = DataGridViewCellStyle2
        Me.faltadetest.Location = New System.Drawing.Point(9, 5)
        Me.faltadetest.Name = "faltadetest"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.faltadetest.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.faltadetest.RowHeadersVisible = False
        Me.faltadetest.Size = New System.Drawing.Size(774, 313)
        Me.faltadetest.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Hora)
        Me.GroupBox1.Controls.Add(Me.Fecha)
        Me.GroupBox1.Location = New System.Drawing.Point(71, 324)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(194, 42)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Fecha"
        '
        'Hora
        '
        Me.Hora.CustomFormat = "HH:mm"
        Me.Hora.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Hora.Location = New System.Drawing.Point(134, 16)
        Me.Hora.Name = "Hora"
        Me.Hora.ShowUpDown = True
        Me.Hora.Size = New System.Drawing.Size(55, 20)
        Me.Hora.TabIndex = 1
        '
        'Fecha
        '
        Me.Fecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Fecha.Location = New System.Drawing.Point(4, 16)
        Me.Fecha.Name = "Fecha"
        Me.Fecha.Size = New System.Drawing.Size(124, 20)
        Me.Fecha.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.registros)
        Me.GroupBox2.Controls.Add(Me.leer)
        Me.GroupBox2.Location = New System.Drawing.Point(265, 324)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(138, 42)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Generar Datos"
        '
        'registros
        '
        Me.registros.Location = New System.Drawing.Point(80, 16)
        Me.registros.Name = "registros"
        Me.registros.Size = New System.Drawing.Size(53, 20)
        Me.registros.TabIndex = 1
        Me.registros.Text = "cantidad"
        '
        'leer
        '
        Me.leer.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.leer.Location = New System.Drawing.Point(4, 15)
        Me.leer.Name = "leer"
        Me.leer.Size = New System.Drawing.Size(75, 23)
        Me.leer.TabIndex = 0
        Me.leer.Text = "Generar"
        Me.leer.UseVisualStyleBackColor = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.archivados)
        Me.GroupBox3.Controls.Add(Me.gen_archivo)
        Me.GroupBox3.Location = New System.Drawing.Point(403, 324)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(159, 42)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Datos Archivados"
        '
        'archivados
        '
        Me.archivados.Location = New System.Drawing.Point(102, 16)
        Me.archivados.Name = "archivados"
        Me.archivados.Size = New System.Drawing.Size(53, 20)
        Me.archivados.TabIndex = 2
        Me.archivados.Text = "cantidad"
        '
        'gen_archivo
        '
        Me.gen_archivo.Location = New System.Drawing.Point(5, 15)
        Me.gen_archivo.Name = "gen_archivo"
        Me.gen_archivo.Size = New System.Drawing.Size(91, 23)
        Me.gen_archivo.TabIndex = 0
        Me.gen_archivo.Text = "Enviar  TXT"
        Me.gen_archivo.UseVisualStyleBackColor = True
        '
        'cuenta_actual
        '
        Me.cuenta_actual.Location = New System.Drawing.Point(10, 339)
        Me.cuenta_actual.Name = "cuenta_actual"
        Me.cuenta_actual.Size = New System.Drawing.Size(60, 20)
        Me.cuenta_actual.TabIndex = 4
        '
        'Cancelar
        '
        Me.Cancelar.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Cancelar.Location = New System.Drawing.Point(693, 336)
        Me.Cancelar.Name = "Cancelar"
        Me.Cancelar.Size = New System.Drawing.Size(82, 23)
        Me.Cancelar.TabIndex = 6
        Me.Cancelar.Text = "Cancela/Sale"
        Me.Cancelar.UseVisualStyleBackColor = False
        '
        'txtmsg
        '
        Me.txtmsg.Location = New System.Drawing.Point(10, 369)
        Me.txtmsg.Name = "txtmsg"
        Me.txtmsg.Size = New System.Drawing.Size(255, 20)
        Me.txtmsg.TabIndex = 7
        '
        'cmdSend
        '
        Me.cmdSend.Location = New System.Drawing.Point(268, 367)
        Me.cmdSend.Name = "cmdSend"
        Me.cmdSend.Size = New System.Drawing.Size(133, 23)
        Me.cmdSend.TabIndex = 8
        Me.cmdSend.Text = "Enviar como Excel.."
        Me.cmdSend.UseVisualStyleBackColor = True
        '
        'seleminorista
        '
        Me.seleminorista.Location = New System.Drawing.Point(406, 367)
        Me.seleminorista.Name = "seleminorista"
        Me.seleminorista.Size = New System.Drawing.Size(133, 23)
        Me.seleminorista.TabIndex = 9
        Me.seleminorista.Text = "Filtro Minorista"
        Me.seleminorista.UseVisualStyleBackColor = True
        '
        'cmbMinorista
        '
        Me.cmbMinorista.FormattingEnabled = True
        Me.cmbMinorista.Location = New System.Drawing.Point(545, 368)
        Me.cmbMinorista.Name = "cmbMinorista"
        Me.cmbMinorista.Size = New System.Drawing.Size(121, 21)
        Me.cmbMinorista.TabIndex = 10
        '
        'Audit
        '
        Me.Audit.Location = New System.Drawing.Point(680, 368)
        Me.Audit.Multiline = True
        Me.Audit.Name = "Audit"
        Me.Audit.Size = New System.Drawing.Size(94, 32)
        Me.Audit.TabIndex = 11
        Me.Audit.Text = "Audit"
        Me.Audit.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(568, 324)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 13)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Minorista Actual"
        '
        'minorista_actual
        '
        Me.minorista_actual.AutoSize = True
        Me.minorista_actual.Location = New System.Drawing.Point(568, 346)
        Me.minorista_actual.Name = "minorista_actual"
        Me.minorista_actual.Size = New System.Drawing.Size(0, 13)
        Me.minorista_actual.TabIndex = 13
        '
        'frmNovedades
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(785, 393)
        Me.Controls.Add(Me.minorista_actual)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Audit)
        Me.Controls.Add(Me.cmbMinorista)
        Me.Controls.Add(Me.seleminorista)
        Me.Controls.Add(Me.cmdSend)
        Me.Controls.Add(Me.txtmsg)
        Me.Controls.Add(Me.Cancelar)
        Me.Controls.Add(Me.cuenta_actual)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.faltadetest)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmNovedades"
        Me.Text = "Verificación de estados energentes - Informe diario de Novedades"
        CType(Me.faltadetest, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents faltadetest As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Hora As System.Windows.Forms.DateTimePicker
    Friend WithEvents Fecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents registros As System.Windows.Forms.TextBox
    Friend WithEvents leer As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents archivados As System.Windows.Forms.TextBox
    Friend WithEvents gen_archivo As System.Windows.Forms.Button
    Friend WithEvents cuenta_actual As System.Windows.Forms.TextBox
    Friend WithEvents Cancelar As System.Windows.Forms.Button
    Friend WithEvents txtmsg As System.Windows.Forms.TextBox
    Friend WithEvents cmdSend As System.Windows.Forms.Button
    Friend WithEvents seleminorista As System.Windows.Forms.Button
    Friend WithEvents cmbMinorista As System.Windows.Forms.ComboBox
    Friend WithEvents Audit As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents minorista_actual As System.Windows.Forms.Label
End Class
