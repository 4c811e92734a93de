<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSenales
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSenales))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.audit = New System.Windows.Forms.TextBox()
        Me.Minorista_actual = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnNueva = New System.Windows.Forms.Button()
        Me.btnModificar = New System.Windows.Forms.Button()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.cmbBasado = New System.Windows.Forms.ComboBox()
        Me.cmbPlantillas = New System.Windows.Forms.ComboBox()
        Me.optPlantilla1 = New System.Windows.Forms.RadioButton()
        Me.optPlantilla0 = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnGrabar = New System.Windows.Forms.Button()
        Me.btnAgregar = New System.Windows.Forms.Button()
        Me.CodAccion = New System.Windows.Forms.TextBox()
        Me.Parametro = New System.Windows.Forms.TextBox()
        Me.Evento = New System.Windows.Forms.TextBox()
        Me.txtParametro = New System.Windows.Forms.TextBox()
        Me.txtEvento = New System.Windows.Forms.TextBox()
        Me.ProgressBar = New System.Windows.Forms.ProgressBar()
        Me.Grilla = New System.Windows.Forms.DataGridView()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.Grilla, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.audit)
        Me.GroupBox1.Controls.Add(Me.Minorista_actual)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.btnNueva)
        Me.GroupBox1.Controls.Add(Me.btnModificar)
        Me.GroupBox1.Controls.Add(Me.txtNombre)
        Me.GroupBox1.Controls.Add(Me.cmbBasado)
        Me.GroupBox1.Controls.Add(Me.cmbPlantillas)
        Me.GroupBox1.Controls.Add(Me.optPlantilla1)
        Me.GroupBox1.Controls.Add(Me.optPlantilla0)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(723, 116)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Plantillas"
        '
        'audit
        '
        Me.audit.Location = New System.Drawing.Point(602, 41)
        Me.audit.Multiline = True
        Me.audit.Name = "audit"
        Me.audit.Size = New System.Drawing.Size(64, 64)
        Me.audit.TabIndex = 11
        Me.audit.Visible = False
        '
        'Minorista_actual
        '
        Me.Minorista_actual.AutoSize = True
        Me.Minorista_actual.Location = New System.Drawing.Point(563, 57)
        Me.Minorista_actual.Name = "Minorista_actual"
        Me.Minorista_actual.Size = New System.Drawing.Size(0, 13)
        Me.Minorista_actual.TabIndex = 10
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(475, 57)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Minorista Actual"
        '
        'btnNueva
        '
        Me.btnNueva.Location = New System.Drawing.Point(416, 84)
        Me.btnNueva.Name = "btnNueva"
        Me.btnNueva.Size = New System.Drawing.Size(30, 23)
        Me.btnNueva.TabIndex = 8
        Me.btnNueva.Text = "--->"
        Me.btnNueva.UseVisualStyleBackColor = True
        '
        'btnModificar
        '
        Me.btnModificar.Location = New System.Drawing.Point(416, 24)
        Me.btnModificar.Name = "btnModificar"
        Me.btnModificar.Size = New System.Drawing.Size(30, 23)
        Me.btnModificar.TabIndex = 7
        Me.btnModificar.Text = "--->"
        Me.btnModificar.UseVisualStyleBackColor = True
        '
        'txtNombre
        '
        Me.txtNombre.Location = New System.Drawing.Point(189, 57)
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(217, 20)
        Me.txtNombre.TabIndex = 6
        '
        'cmbBasado
        '
        Me.cmbBasado.FormattingEnabled = True
        Me.cmbBasado.Location = New System.Drawing.Point(189, 85)
        Me.cmbBasado.Name = "cmbBasado"
        Me.cmbBasado.Size = New System.Drawing.Size(217, 21)
        Me.cmbBasado.TabIndex = 5
        Me.cmbBasado.Text = "(basado en alguna plantilla existente?)"
        '
        'cmbPlantillas
        '
        Me.cmbPlantillas.FormattingEnabled = True
        Me.cmbPlantillas.Location = New System.Drawing.Point(189, 25)
        Me.cmbPlantillas.Name = "cmbPlantillas"
        Me.cmbPlantillas.Size = New System.Drawing.Size(217, 21)
        Me.cmbPlantillas.TabIndex = 4
        Me.cmbPlantillas.Text = "(Seleccione una plantilla existente)"
        '
        'optPlantilla1
        '
        Me.optPlantilla1.AutoSize = True
        Me.optPlantilla1.Location = New System.Drawing.Point(169, 59)
        Me.optPlantilla1.Name = "optPlantilla1"
        Me.optPlantilla1.Size = New System.Drawing.Size(14, 13)
        Me.optPlantilla1.TabIndex = 3
        Me.optPlantilla1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optPlantilla1.UseVisualStyleBackColor = True
        '
        'optPlantilla0
        '
        Me.optPlantilla0.AutoSize = True
        Me.optPlantilla0.Checked = True
        Me.optPlantilla0.Location = New System.Drawing.Point(169, 28)
        Me.optPlantilla0.Name = "optPlantilla0"
        Me.optPlantilla0.Size = New System.Drawing.Size(14, 13)
        Me.optPlantilla0.TabIndex = 2
        Me.optPlantilla0.TabStop = True
        Me.optPlantilla0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optPlantilla0.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(30, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Nueva plantilla:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(30, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(136, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Modificar plantilla existente:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnGrabar)
        Me.GroupBox2.Controls.Add(Me.btnAgregar)
        Me.GroupBox2.Controls.Add(Me.CodAccion)
        Me.GroupBox2.Controls.Add(Me.Parametro)
        Me.GroupBox2.Controls.Add(Me.Evento)
        Me.GroupBox2.Controls.Add(Me.txtParametro)
        Me.GroupBox2.Controls.Add(Me.txtEvento)
        Me.GroupBox2.Controls.Add(Me.ProgressBar)
        Me.GroupBox2.Controls.Add(Me.Grilla)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 132)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(724, 338)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Señales"
        '
        'btnGrabar
        '
        Me.btnGrabar.Location = New System.Drawing.Point(621, 302)
        Me.btnGrabar.Name = "btnGrabar"
        Me.btnGrabar.Size = New System.Drawing.Size(94, 23)
        Me.btnGrabar.TabIndex = 8
        Me.btnGrabar.Text = "Grabar"
        Me.btnGrabar.UseVisualStyleBackColor = True
        '
        'btnAgregar
        '
        Me.btnAgregar.Location = New System.Drawing.Point(521, 302)
        Me.btnAgregar.Name = "btnAgregar"
        Me.btnAgregar.Size = New System.Drawing.Size(94, 23)
        Me.btnAgregar.TabIndex = 7
        Me.btnAgregar.Text = "Agregar"
        Me.btnAgregar.UseVisualStyleBackColor = True
        '
        'CodAccion
        '
        Me.CodAccion.Location = New System.Drawing.Point(431, 304)
        Me.CodAccion.Name = "CodAccion"
        Me.CodAccion.Size = New System.Drawing.Size(71, 20)
        Me.CodAccion.TabIndex = 6
        '
        'Parametro
        '
        Me.Parametro.Location = New System.Drawing.Point(354, 304)
        Me.Parametro.Name = "Parametro"
        Me.Parametro.Size = New System.Drawing.Size(71, 20)
        Me.Parametro.TabIndex = 5
        '
        'Evento
        '
        Me.Evento.Location = New System.Drawing.Point(277, 304)
        Me.Evento.Name = "Evento"
        Me.Evento.Size = New System.Drawing.Size(71, 20)
        Me.Evento.TabIndex = 4
        '
        'txtParametro
        '
        Me.txtParametro.Location = New System.Drawing.Point(200, 304)
        Me.txtParametro.Name = "txtParametro"
        Me.txtParametro.Size = New System.Drawing.Size(71, 20)
        Me.txtParametro.TabIndex = 3
        '
        'txtEvento
        '
        Me.txtEvento.Location = New System.Drawing.Point(123, 304)
        Me.txtEvento.Name = "txtEvento"
        Me.txtEvento.Size = New System.Drawing.Size(71, 20)
        Me.txtEvento.TabIndex = 2
        '
        'ProgressBar
        '
        Me.ProgressBar.Location = New System.Drawing.Point(13, 304)
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(100, 18)
        Me.ProgressBar.TabIndex = 1
        '
        'Grilla
        '
        Me.Grilla.AllowUserToAddRows = False
        Me.Grilla.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grilla.Location = New System.Drawing.Point(13, 17)
        Me.Grilla.Name = "Grilla"
        Me.Grilla.RowHeadersVisible = False
        Me.Grilla.Size = New System.Drawing.Size(702, 281)
        Me.Grilla.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(768, 49)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Consultar"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(768, 101)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(367, 368)
        Me.TextBox1.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(885, 54)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Label4"
        '
        'frmSenales
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1159, 625)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSenales"
        Me.Text = "Administración de Señales"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.Grilla, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Minorista_actual As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnNueva As System.Windows.Forms.Button
    Friend WithEvents btnModificar As System.Windows.Forms.Button
    Friend WithEvents txtNombre As System.Windows.Forms.TextBox
    Friend WithEvents cmbBasado As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPlantillas As System.Windows.Forms.ComboBox
    Friend WithEvents optPlantilla1 As System.Windows.Forms.RadioButton
    Friend WithEvents optPlantilla0 As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnGrabar As System.Windows.Forms.Button
    Friend WithEvents btnAgregar As System.Windows.Forms.Button
    Friend WithEvents CodAccion As System.Windows.Forms.TextBox
    Friend WithEvents Parametro As System.Windows.Forms.TextBox
    Friend WithEvents Evento As System.Windows.Forms.TextBox
    Friend WithEvents txtParametro As System.Windows.Forms.TextBox
    Friend WithEvents txtEvento As System.Windows.Forms.TextBox
    Friend WithEvents ProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents Grilla As System.Windows.Forms.DataGridView
    Friend WithEvents audit As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
