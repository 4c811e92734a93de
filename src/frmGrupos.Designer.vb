<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGrupos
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGrupos))
    Me.GroupBox1 = New System.Windows.Forms.GroupBox()
    Me.GroupBox4 = New System.Windows.Forms.GroupBox()
    Me.Minorista_actual = New System.Windows.Forms.Label()
    Me.Label7 = New System.Windows.Forms.Label()
    Me.btnActualizar = New System.Windows.Forms.Button()
    Me.cmbGrupos = New System.Windows.Forms.ComboBox()
    Me.Label6 = New System.Windows.Forms.Label()
    Me.btneliminar = New System.Windows.Forms.Button()
    Me.txtDescripcion = New System.Windows.Forms.TextBox()
    Me.lblDescripcion = New System.Windows.Forms.Label()
    Me.txtNombre = New System.Windows.Forms.TextBox()
    Me.lblNombre = New System.Windows.Forms.Label()
    Me.GroupBox5 = New System.Windows.Forms.GroupBox()
    Me.GroupBox2 = New System.Windows.Forms.GroupBox()
    Me.Button1 = New System.Windows.Forms.Button()
    Me.txtNUEVODescripcion = New System.Windows.Forms.TextBox()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.txtNUEVONombre = New System.Windows.Forms.TextBox()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.txtCodGrupo = New System.Windows.Forms.TextBox()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.GroupBox3 = New System.Windows.Forms.GroupBox()
    Me.Audit = New System.Windows.Forms.TextBox()
    Me.GroupBox1.SuspendLayout()
    Me.GroupBox4.SuspendLayout()
    Me.GroupBox2.SuspendLayout()
    Me.SuspendLayout()
    '
    'GroupBox1
    '
    Me.GroupBox1.Controls.Add(Me.GroupBox4)
    Me.GroupBox1.Controls.Add(Me.GroupBox2)
    Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(475, 425)
    Me.GroupBox1.TabIndex = 0
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "Grupos"
    '
    'GroupBox4
    '
    Me.GroupBox4.Controls.Add(Me.Minorista_actual)
    Me.GroupBox4.Controls.Add(Me.Label7)
    Me.GroupBox4.Controls.Add(Me.btnActualizar)
    Me.GroupBox4.Controls.Add(Me.cmbGrupos)
    Me.GroupBox4.Controls.Add(Me.Label6)
    Me.GroupBox4.Controls.Add(Me.btneliminar)
    Me.GroupBox4.Controls.Add(Me.txtDescripcion)
    Me.GroupBox4.Controls.Add(Me.lblDescripcion)
    Me.GroupBox4.Controls.Add(Me.txtNombre)
    Me.GroupBox4.Controls.Add(Me.lblNombre)
    Me.GroupBox4.Controls.Add(Me.GroupBox5)
    Me.GroupBox4.Location = New System.Drawing.Point(19, 220)
    Me.GroupBox4.Name = "GroupBox4"
    Me.GroupBox4.Size = New System.Drawing.Size(436, 199)
    Me.GroupBox4.TabIndex = 1
    Me.GroupBox4.TabStop = False
    Me.GroupBox4.Text = "Ver Grupo"
    '
    'Minorista_actual
    '
    Me.Minorista_actual.AutoSize = True
    Me.Minorista_actual.Location = New System.Drawing.Point(98, 169)
    Me.Minorista_actual.Name = "Minorista_actual"
    Me.Minorista_actual.Size = New System.Drawing.Size(0, 13)
    Me.Minorista_actual.TabIndex = 18
    '
    'Label7
    '
    Me.Label7.AutoSize = True
    Me.Label7.Location = New System.Drawing.Point(10, 169)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(82, 13)
    Me.Label7.TabIndex = 17
    Me.Label7.Text = "Minorista Actual"
    '
    'btnActualizar
    '
    Me.btnActualizar.Location = New System.Drawing.Point(349, 159)
    Me.btnActualizar.Name = "btnActualizar"
    Me.btnActualizar.Size = New System.Drawing.Size(75, 23)
    Me.btnActualizar.TabIndex = 16
    Me.btnActualizar.Text = "&Actualizar"
    Me.btnActualizar.UseVisualStyleBackColor = True
    '
    'cmbGrupos
    '
    Me.cmbGrupos.FormattingEnabled = True
    Me.cmbGrupos.Location = New System.Drawing.Point(19, 30)
    Me.cmbGrupos.Name = "cmbGrupos"
    Me.cmbGrupos.Size = New System.Drawing.Size(405, 21)
    Me.cmbGrupos.TabIndex = 15
    '
    'Label6
    '
    Me.Label6.AutoSize = True
    Me.Label6.Location = New System.Drawing.Point(18, 16)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(98, 13)
    Me.Label6.TabIndex = 14
    Me.Label6.Text = "Seleccionar Grupo:"
    '
    'btneliminar
    '
    Me.btneliminar.Location = New System.Drawing.Point(272, 159)
    Me.btneliminar.Name = "btneliminar"
    Me.btneliminar.Size = New System.Drawing.Size(75, 23)
    Me.btneliminar.TabIndex = 13
    Me.btneliminar.Text = "&Eliminar"
    Me.btneliminar.UseVisualStyleBackColor = True
    '
    'txtDescripcion
    '
    Me.txtDescripcion.Location = New System.Drawing.Point(17, 103)
    Me.txtDescripcion.Multiline = True
    Me.txtDescripcion.Name = "txtDescripcion"
    Me.txtDescripcion.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
    Me.txtDescripcion.Size = New System.Drawing.Size(406, 53)
    Me.txtDescripcion.TabIndex = 12
    '
    'lblDescripcion
    '
    Me.lblDescripcion.AutoSize = True
    Me.lblDescripcion.Location = New System.Drawing.Point(17, 89)
    Me.lblDescripcion.Name = "lblDescripcion"
    Me.lblDescripcion.Size = New System.Drawing.Size(66, 13)
    Me.lblDescripcion.TabIndex = 11
    Me.lblDescripcion.Text = "Descripción:"
    '
    'txtNombre
    '
    Me.txtNombre.Location = New System.Drawing.Point(18, 66)
    Me.txtNombre.Name = "txtNombre"
    Me.txtNombre.Size = New System.Drawing.Size(406, 20)
    Me.txtNombre.TabIndex = 10
    '
    'lblNombre
    '
    Me.lblNombre.AutoSize = True
    Me.lblNombre.Location = New System.Drawing.Point(17, 52)
    Me.lblNombre.Name = "lblNombre"
    Me.lblNombre.Size = New System.Drawing.Size(47, 13)
    Me.lblNombre.TabIndex = 9
    Me.lblNombre.Text = "Nombre:"
    '
    'GroupBox5
    '
    Me.GroupBox5.Location = New System.Drawing.Point(0, 212)
    Me.GroupBox5.Name = "GroupBox5"
    Me.GroupBox5.Size = New System.Drawing.Size(436, 206)
    Me.GroupBox5.TabIndex = 1
    Me.GroupBox5.TabStop = False
    Me.GroupBox5.Text = "Crear Nuevo Grupo"
    '
    'GroupBox2
    '
    Me.GroupBox2.Controls.Add(Me.Button1)
    Me.GroupBox2.Controls.Add(Me.txtNUEVODescripcion)
    Me.GroupBox2.Controls.Add(Me.Label3)
    Me.GroupBox2.Controls.Add(Me.txtNUEVONombre)
    Me.GroupBox2.Controls.Add(Me.Label2)
    Me.GroupBox2.Controls.Add(Me.txtCodGrupo)
    Me.GroupBox2.Controls.Add(Me.Label1)
    Me.GroupBox2.Controls.Add(Me.GroupBox3)
    Me.GroupBox2.Location = New System.Drawing.Point(19, 24)
    Me.GroupBox2.Name = "GroupBox2"
    Me.GroupBox2.Size = New System.Drawing.Size(436, 193)
    Me.GroupBox2.TabIndex = 0
    Me.GroupBox2.TabStop = False
    Me.GroupBox2.Text = "Crear Nuevo Grupo"
    '
    'Button1
    '
    Me.Button1.Location = New System.Drawing.Point(344, 167)
    Me.Button1.Name = "Button1"
    Me.Button1.Size = New System.Drawing.Size(75, 23)
    Me.Button1.TabIndex = 8
    Me.Button1.Text = "&Crear"
    Me.Button1.UseVisualStyleBackColor = True
    '
    'txtNUEVODescripcion
    '
    Me.txtNUEVODescripcion.Location = New System.Drawing.Point(24, 112)
    Me.txtNUEVODescripcion.Multiline = True
    Me.txtNUEVODescripcion.Name = "txtNUEVODescripcion"
    Me.txtNUEVODescripcion.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
    Me.txtNUEVODescripcion.Size = New System.Drawing.Size(406, 53)
    Me.txtNUEVODescripcion.TabIndex = 7
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.Location = New System.Drawing.Point(25, 98)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(66, 13)
    Me.Label3.TabIndex = 6
    Me.Label3.Text = "Descripción:"
    '
    'txtNUEVONombre
    '
    Me.txtNUEVONombre.Location = New System.Drawing.Point(25, 75)
    Me.txtNUEVONombre.Name = "txtNUEVONombre"
    Me.txtNUEVONombre.Size = New System.Drawing.Size(406, 20)
    Me.txtNUEVONombre.TabIndex = 5
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Location = New System.Drawing.Point(24, 61)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(47, 13)
    Me.Label2.TabIndex = 4
    Me.Label2.Text = "Nombre:"
    '
    'txtCodGrupo
    '
    Me.txtCodGrupo.Location = New System.Drawing.Point(23, 33)
    Me.txtCodGrupo.Name = "txtCodGrupo"
    Me.txtCodGrupo.Size = New System.Drawing.Size(406, 20)
    Me.txtCodGrupo.TabIndex = 3
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Location = New System.Drawing.Point(24, 17)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(90, 13)
    Me.Label1.TabIndex = 2
    Me.Label1.Text = "Código de Grupo:"
    '
    'GroupBox3
    '
    Me.GroupBox3.Location = New System.Drawing.Point(0, 212)
    Me.GroupBox3.Name = "GroupBox3"
    Me.GroupBox3.Size = New System.Drawing.Size(436, 206)
    Me.GroupBox3.TabIndex = 1
    Me.GroupBox3.TabStop = False
    Me.GroupBox3.Text = "Crear Nuevo Grupo"
    '
    'Audit
    '
    Me.Audit.Location = New System.Drawing.Point(471, 312)
    Me.Audit.Multiline = True
    Me.Audit.Name = "Audit"
    Me.Audit.Size = New System.Drawing.Size(100, 20)
    Me.Audit.TabIndex = 1
    Me.Audit.Text = "audit"
    Me.Audit.Visible = False
    '
    'frmGrupos
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(494, 446)
    Me.Controls.Add(Me.Audit)
    Me.Controls.Add(Me.GroupBox1)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Name = "frmGrupos"
    Me.Text = "Grupos"
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox4.ResumeLayout(False)
    Me.GroupBox4.PerformLayout()
    Me.GroupBox2.ResumeLayout(False)
    Me.GroupBox2.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents Audit As System.Windows.Forms.TextBox
  Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
  Friend WithEvents Minorista_actual As System.Windows.Forms.Label
  Friend WithEvents Label7 As System.Windows.Forms.Label
  Friend WithEvents btnActualizar As System.Windows.Forms.Button
  Friend WithEvents cmbGrupos As System.Windows.Forms.ComboBox
  Friend WithEvents Label6 As System.Windows.Forms.Label
  Friend WithEvents btneliminar As System.Windows.Forms.Button
  Friend WithEvents txtDescripcion As System.Windows.Forms.TextBox
  Friend WithEvents lblDescripcion As System.Windows.Forms.Label
  Friend WithEvents txtNombre As System.Windows.Forms.TextBox
  Friend WithEvents lblNombre As System.Windows.Forms.Label
  Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
  Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
  Friend WithEvents Button1 As System.Windows.Forms.Button
  Friend WithEvents txtNUEVODescripcion As System.Windows.Forms.TextBox
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents txtNUEVONombre As System.Windows.Forms.TextBox
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents txtCodGrupo As System.Windows.Forms.TextBox
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
End Class
