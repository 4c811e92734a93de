<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbonadosEntorno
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAbonadosEntorno))
        Me.cmbFiltro = New System.Windows.Forms.ComboBox()
        Me.Cuentas = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.fila = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Exportar_excel = New System.Windows.Forms.Button()
        Me.Consultar = New System.Windows.Forms.Button()
        Me.Minorista_actual = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.fila_habilitados = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.fila_suspendidos = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.fila_debaja = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Fila_falla = New System.Windows.Forms.TextBox()
        Me.c_habilitados = New System.Windows.Forms.CheckBox()
        Me.c_suspendidos = New System.Windows.Forms.CheckBox()
        Me.c_baja = New System.Windows.Forms.CheckBox()
        Me.c_falla = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.fila_Disponible = New System.Windows.Forms.TextBox()
        Me.c_disponible = New System.Windows.Forms.CheckBox()
        CType(Me.Cuentas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbFiltro
        '
        Me.cmbFiltro.FormattingEnabled = True
        Me.cmbFiltro.Items.AddRange(New Object() {"Todos"})
        Me.cmbFiltro.Location = New System.Drawing.Point(349, 414)
        Me.cmbFiltro.Name = "cmbFiltro"
        Me.cmbFiltro.Size = New System.Drawing.Size(166, 21)
        Me.cmbFiltro.TabIndex = 12
        Me.cmbFiltro.Text = "Todos"
        '
        'Cuentas
        '
        Me.Cuentas.AllowUserToAddRows = False
        Me.Cuentas.AllowUserToDeleteRows = False
        Me.Cuentas.AllowUserToResizeRows = False
        Me.Cuentas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Cuentas.Location = New System.Drawing.Point(1, 6)
        Me.Cuentas.Name = "Cuentas"
        Me.Cuentas.RowHeadersVisible = False
        Me.Cuentas.ShowEditingIcon = False
        Me.Cuentas.ShowRowErrors = False
        Me.Cuentas.Size = New System.Drawing.Size(797, 370)
        Me.Cuentas.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 379)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Total"
        '
        'fila
        '
        Me.fila.Location = New System.Drawing.Point(77, 376)
        Me.fila.Name = "fila"
        Me.fila.Size = New System.Drawing.Size(71, 20)
        Me.fila.TabIndex = 2
        Me.fila.Text = "cuentas"
        Me.fila.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(241, 394)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Minorista Actual"
        '
        'Exportar_excel
        '
        Me.Exportar_excel.Location = New System.Drawing.Point(533, 412)
        Me.Exportar_excel.Name = "Exportar_excel"
        Me.Exportar_excel.Size = New System.Drawing.Size(121, 23)
        Me.Exportar_excel.TabIndex = 4
        Me.Exportar_excel.Text = "Exportar a Excel"
        Me.Exportar_excel.UseVisualStyleBackColor = True
        '
        'Consultar
        '
        Me.Consultar.Location = New System.Drawing.Point(672, 411)
        Me.Consultar.Name = "Consultar"
        Me.Consultar.Size = New System.Drawing.Size(121, 23)
        Me.Consultar.TabIndex = 5
        Me.Consultar.Text = "Consultar Abonados"
        Me.Consultar.UseVisualStyleBackColor = True
        '
        'Minorista_actual
        '
        Me.Minorista_actual.AutoSize = True
        Me.Minorista_actual.Location = New System.Drawing.Point(284, 394)
        Me.Minorista_actual.Name = "Minorista_actual"
        Me.Minorista_actual.Size = New System.Drawing.Size(0, 13)
        Me.Minorista_actual.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(422, 398)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 13)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Filtro"
        '
        'fila_habilitados
        '
        Me.fila_habilitados.Location = New System.Drawing.Point(77, 395)
        Me.fila_habilitados.Name = "fila_habilitados"
        Me.fila_habilitados.Size = New System.Drawing.Size(71, 20)
        Me.fila_habilitados.TabIndex = 14
        Me.fila_habilitados.Text = "cuentas"
        Me.fila_habilitados.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 398)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 13)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Habilitados"
        '
        'fila_suspendidos
        '
        Me.fila_suspendidos.Location = New System.Drawing.Point(77, 414)
        Me.fila_suspendidos.Name = "fila_suspendidos"
        Me.fila_suspendidos.Size = New System.Drawing.Size(71, 20)
        Me.fila_suspendidos.TabIndex = 16
        Me.fila_suspendidos.Text = "cuentas"
        Me.fila_suspendidos.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 417)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(68, 13)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "Suspendidos"
        '
        'fila_debaja
        '
        Me.fila_debaja.Location = New System.Drawing.Point(77, 433)
        Me.fila_debaja.Name = "fila_debaja"
        Me.fila_debaja.Size = New System.Drawing.Size(71, 20)
        Me.fila_debaja.TabIndex = 18
        Me.fila_debaja.Text = "cuentas"
        Me.fila_debaja.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 436)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(44, 13)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "De baja"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 455)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(45, 13)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "En Falla"
        '
        'Fila_falla
        '
        Me.Fila_falla.Location = New System.Drawing.Point(77, 453)
        Me.Fila_falla.Name = "Fila_falla"
        Me.Fila_falla.Size = New System.Drawing.Size(71, 20)
        Me.Fila_falla.TabIndex = 20
        Me.Fila_falla.Text = "cuentas"
        Me.Fila_falla.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'c_habilitados
        '
        Me.c_habilitados.AutoSize = True
        Me.c_habilitados.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.c_habilitados.Checked = True
        Me.c_habilitados.CheckState = System.Windows.Forms.CheckState.Checked
        Me.c_habilitados.Location = New System.Drawing.Point(154, 398)
        Me.c_habilitados.Name = "c_habilitados"
        Me.c_habilitados.Size = New System.Drawing.Size(61, 17)
        Me.c_habilitados.TabIndex = 22
        Me.c_habilitados.Text = "Mostrar"
        Me.c_habilitados.UseVisualStyleBackColor = True
        '
        'c_suspendidos
        '
        Me.c_suspendidos.AutoSize = True
        Me.c_suspendidos.Checked = True
        Me.c_suspendidos.CheckState = System.Windows.Forms.CheckState.Checked
        Me.c_suspendidos.Location = New System.Drawing.Point(154, 417)
        Me.c_suspendidos.Name = "c_suspendidos"
        Me.c_suspendidos.Size = New System.Drawing.Size(61, 17)
        Me.c_suspendidos.TabIndex = 23
        Me.c_suspendidos.Text = "Mostrar"
        Me.c_suspendidos.UseVisualStyleBackColor = True
        '
        'c_baja
        '
        Me.c_baja.AutoSize = True
        Me.c_baja.Checked = True
        Me.c_baja.CheckState = System.Windows.Forms.CheckState.Checked
        Me.c_baja.Location = New System.Drawing.Point(154, 437)
        Me.c_baja.Name = "c_baja"
        Me.c_baja.Size = New System.Drawing.Size(61, 17)
        Me.c_baja.TabIndex = 24
        Me.c_baja.Text = "Mostrar"
        Me.c_baja.UseVisualStyleBackColor = True
        '
        'c_falla
        '
        Me.c_falla.AutoSize = True
        Me.c_falla.Checked = True
        Me.c_falla.CheckState = System.Windows.Forms.CheckState.Checked
        Me.c_falla.Location = New System.Drawing.Point(154, 456)
        Me.c_falla.Name = "c_falla"
        Me.c_falla.Size = New System.Drawing.Size(61, 17)
        Me.c_falla.TabIndex = 25
        Me.c_falla.Text = "Mostrar"
        Me.c_falla.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 473)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 13)
        Me.Label8.TabIndex = 26
        Me.Label8.Text = "Disponible"
        '
        'fila_Disponible
        '
        Me.fila_Disponible.Location = New System.Drawing.Point(77, 472)
        Me.fila_Disponible.Name = "fila_Disponible"
        Me.fila_Disponible.Size = New System.Drawing.Size(71, 20)
        Me.fila_Disponible.TabIndex = 27
        Me.fila_Disponible.Text = "cuentas"
        Me.fila_Disponible.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'c_disponible
        '
        Me.c_disponible.AutoSize = True
        Me.c_disponible.Checked = True
        Me.c_disponible.CheckState = System.Windows.Forms.CheckState.Checked
        Me.c_disponible.Location = New System.Drawing.Point(154, 475)
        Me.c_disponible.Name = "c_disponible"
        Me.c_disponible.Size = New System.Drawing.Size(61, 17)
        Me.c_disponible.TabIndex = 28
        Me.c_disponible.Text = "Mostrar"
        Me.c_disponible.UseVisualStyleBackColor = True
        '
        'frmAbonadosEntorno
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(805, 492)
        Me.Controls.Add(Me.c_disponible)
        Me.Controls.Add(Me.fila_Disponible)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.c_falla)
        Me.Controls.Add(Me.c_baja)
        Me.Controls.Add(Me.c_suspendidos)
        Me.Controls.Add(Me.c_habilitados)
        Me.Controls.Add(Me.Fila_falla)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.fila_debaja)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.fila_suspendidos)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.fila_habilitados)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmbFiltro)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Minorista_actual)
        Me.Controls.Add(Me.Consultar)
        Me.Controls.Add(Me.Exportar_excel)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.fila)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Cuentas)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAbonadosEntorno"
        Me.Text = "Consulta de cuentas"
        CType(Me.Cuentas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Cuentas As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents fila As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Exportar_excel As System.Windows.Forms.Button
    Friend WithEvents Consultar As System.Windows.Forms.Button
    Friend WithEvents Minorista_actual As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbFiltro As System.Windows.Forms.ComboBox
    Friend WithEvents fila_habilitados As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents fila_suspendidos As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents fila_debaja As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Fila_falla As System.Windows.Forms.TextBox
    Friend WithEvents c_habilitados As System.Windows.Forms.CheckBox
    Friend WithEvents c_suspendidos As System.Windows.Forms.CheckBox
    Friend WithEvents c_baja As System.Windows.Forms.CheckBox
    Friend WithEvents c_falla As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents fila_Disponible As System.Windows.Forms.TextBox
    Friend WithEvents c_disponible As System.Windows.Forms.CheckBox
End Class
