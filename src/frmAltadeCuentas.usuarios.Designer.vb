Partial Class frmAltadeCuentas

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentUsuarios()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAltadeCuentas))
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        '
        'RadTormenta
        '
        Me.RadTormenta.TabStop = True
        Me.RadTormenta.Text = "TORMENTA (durante una tormenta envia SMS caso contrario se procede)"
        Me.RadTormenta.UseVisualStyleBackColor = True
        '
        'radNormal
        '
        Me.radNormal.AutoSize = True
        Me.radNormal.Location = New System.Drawing.Point(24, 12)
        Me.radNormal.Name = "radNormal"
        Me.radNormal.Size = New System.Drawing.Size(172, 17)
        Me.radNormal.TabIndex = 99
        Me.radNormal.TabStop = True
        Me.radNormal.Text = "NORMAL (se procede siempre)"
        Me.radNormal.UseVisualStyleBackColor = True
        '
        'btnEliminarZona
        '
        Me.btnEliminarZona.Location = New System.Drawing.Point(692, 643)
        Me.btnEliminarZona.Name = "btnEliminarZona"
        Me.btnEliminarZona.Size = New System.Drawing.Size(151, 21)
        Me.btnEliminarZona.TabIndex = 95
        Me.btnEliminarZona.Text = "&Deshabilitar seleccionada"
        Me.btnEliminarZona.UseVisualStyleBackColor = True
        '
        'btnGuardarZona
        '
        Me.btnGuardarZona.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnGuardarZona.Location = New System.Drawing.Point(682, 178)
        Me.btnGuardarZona.Name = "btnGuardarZona"
        Me.btnGuardarZona.Size = New System.Drawing.Size(142, 28)
        Me.btnGuardarZona.TabIndex = 93
        Me.btnGuardarZona.Text = "G&uardar Zona"
        Me.btnGuardarZona.UseVisualStyleBackColor = False
        '
        'btnCancelarZona
        '
        Me.btnCancelarZona.BackColor = System.Drawing.Color.Silver
        Me.btnCancelarZona.Location = New System.Drawing.Point(508, 178)
        Me.btnCancelarZona.Name = "btnCancelarZona"
        Me.btnCancelarZona.Size = New System.Drawing.Size(141, 28)
        Me.btnCancelarZona.TabIndex = 92
        Me.btnCancelarZona.Text = "Ca&ncelar Edición"
        Me.btnCancelarZona.UseVisualStyleBackColor = False
        '
        'txtDescripcionZona
        '
        Me.txtDescripcionZona.BackColor = System.Drawing.Color.White
        Me.txtDescripcionZona.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDescripcionZona.Location = New System.Drawing.Point(22, 178)
        Me.txtDescripcionZona.Multiline = True
        Me.txtDescripcionZona.Name = "txtDescripcionZona"
        Me.txtDescripcionZona.Size = New System.Drawing.Size(450, 28)
        Me.txtDescripcionZona.TabIndex = 91
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(19, 163)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(63, 13)
        Me.Label44.TabIndex = 90
        Me.Label44.Text = "Descripción"
        '
        'txtNombreZona
        '
        Me.txtNombreZona.BackColor = System.Drawing.Color.White
        Me.txtNombreZona.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNombreZona.Location = New System.Drawing.Point(109, 26)
        Me.txtNombreZona.Name = "txtNombreZona"
        Me.txtNombreZona.Size = New System.Drawing.Size(185, 20)
        Me.txtNombreZona.TabIndex = 89
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(106, 10)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(44, 13)
        Me.Label43.TabIndex = 88
        Me.Label43.Text = "Nombre"
        '
        'txtNroZona
        '
        Me.txtNroZona.BackColor = System.Drawing.Color.White
        Me.txtNroZona.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNroZona.Location = New System.Drawing.Point(21, 26)
        Me.txtNroZona.Name = "txtNroZona"
        Me.txtNroZona.Size = New System.Drawing.Size(82, 20)
        Me.txtNroZona.TabIndex = 87
        Me.txtNroZona.Text = "1"
        Me.txtNroZona.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(18, 10)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(65, 13)
        Me.Label42.TabIndex = 86
        Me.Label42.Text = "Nro de zona"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TabPage3.Controls.Add(Me.Button19)
        Me.TabPage3.Controls.Add(Me.Button9)
        Me.TabPage3.Controls.Add(Me.Label33)
        Me.TabPage3.Controls.Add(Me.isis_bpm_usuario)
        Me.TabPage3.Controls.Add(Me.isis_imei)
        Me.TabPage3.Controls.Add(Me.Label7)
        Me.TabPage3.Controls.Add(Me.Label111)
        Me.TabPage3.Controls.Add(Me.TextBox24)
        Me.TabPage3.Controls.Add(Me.muestra_horarios_usuarios)
        Me.TabPage3.Controls.Add(Me.btn_borra_definitiva_usuarios)
        Me.TabPage3.Controls.Add(Me.CmbControlHorario)
        Me.TabPage3.Controls.Add(Me.Label105)
        Me.TabPage3.Controls.Add(Me.Button8)
        Me.TabPage3.Controls.Add(Me.Label96)
        Me.TabPage3.Controls.Add(Me.Label97)
        Me.TabPage3.Controls.Add(Me.Label98)
        Me.TabPage3.Controls.Add(Me.Label99)
        Me.TabPage3.Controls.Add(Me.TextBox14)
        Me.TabPage3.Controls.Add(Me.TextBox15)
        Me.TabPage3.Controls.Add(Me.TextBox16)
        Me.TabPage3.Controls.Add(Me.TextBox17)
        Me.TabPage3.Controls.Add(Me.cHKisis)
        Me.TabPage3.Controls.Add(Me.Label56)
        Me.TabPage3.Controls.Add(Me.isis_clave)
        Me.TabPage3.Controls.Add(Me.isis_tiempo)
        Me.TabPage3.Controls.Add(Me.isis_sms)
        Me.TabPage3.Controls.Add(Me.Label57)
        Me.TabPage3.Controls.Add(Me.Bvenida)
        Me.TabPage3.Controls.Add(Me.Label77)
        Me.TabPage3.Controls.Add(Me.isis_celular)
        Me.TabPage3.Controls.Add(Me.Label58)
        Me.TabPage3.Controls.Add(Me.btnGuardarUsuario)
        Me.TabPage3.Controls.Add(Me.btnCancelarUsuario)
        Me.TabPage3.Controls.Add(Me.btnEliminarUsuario)
        Me.TabPage3.Controls.Add(Me.tablaUsuarios)
        Me.TabPage3.Controls.Add(Me.Panel3)
        Me.TabPage3.Controls.Add(Me.cmbVigente)
        Me.TabPage3.Controls.Add(Me.txtClaveUsuario)
        Me.TabPage3.Controls.Add(Me.txtApellidoUsuario)
        Me.TabPage3.Controls.Add(Me.txtNombreUsuario)
        Me.TabPage3.Controls.Add(Me.Label49)
        Me.TabPage3.Controls.Add(Me.Label48)
        Me.TabPage3.Controls.Add(Me.Label47)
        Me.TabPage3.Controls.Add(Me.Label46)
        Me.TabPage3.Controls.Add(Me.txtUsuarioNro)
        Me.TabPage3.Controls.Add(Me.Label45)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(855, 669)
        Me.TabPage3.TabIndex = 3
        Me.TabPage3.Text = "USUARIOS"
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(670, 241)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(175, 21)
        Me.Button19.TabIndex = 198
        Me.Button19.Text = "Genera Nuevo Código Activación"
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(670, 264)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(175, 21)
        Me.Button9.TabIndex = 197
        Me.Button9.Text = "Enviar x SMS Nuevo Codigo Act."
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(1, 215)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(97, 13)
        Me.Label33.TabIndex = 195
        Me.Label33.Text = "Usuario BPM/ISIS:"
        '
        'isis_bpm_usuario
        '
        Me.isis_bpm_usuario.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.isis_bpm_usuario.Location = New System.Drawing.Point(99, 211)
        Me.isis_bpm_usuario.Name = "isis_bpm_usuario"
        Me.isis_bpm_usuario.Size = New System.Drawing.Size(143, 20)
        Me.isis_bpm_usuario.TabIndex = 196
        '
        'isis_imei
        '
        Me.isis_imei.BackColor = System.Drawing.SystemColors.Control
        Me.isis_imei.Location = New System.Drawing.Point(187, 238)
        Me.isis_imei.Name = "isis_imei"
        Me.isis_imei.ReadOnly = True
        Me.isis_imei.Size = New System.Drawing.Size(172, 20)
        Me.isis_imei.TabIndex = 194
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(151, 241)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(32, 13)
        Me.Label7.TabIndex = 193
        Me.Label7.Text = "IMEI:"
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Location = New System.Drawing.Point(243, 189)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(178, 13)
        Me.Label111.TabIndex = 192
        Me.Label111.Text = "(se aceptan numeros y sepadarores)"
        '
        'TextBox24
        '
        Me.TextBox24.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TextBox24.Location = New System.Drawing.Point(6, 492)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(839, 20)
        Me.TextBox24.TabIndex = 191
        Me.TextBox24.Text = resources.GetString("TextBox24.Text")
        '
        'muestra_horarios_usuarios
        '
        Me.muestra_horarios_usuarios.AllowUserToAddRows = False
        Me.muestra_horarios_usuarios.AllowUserToDeleteRows = False
        Me.muestra_horarios_usuarios.AllowUserToResizeColumns = False
        Me.muestra_horarios_usuarios.AllowUserToResizeRows = False
        Me.muestra_horarios_usuarios.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.muestra_horarios_usuarios.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.RaisedHorizontal
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle32.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle32.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle32.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.muestra_horarios_usuarios.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle32
        Me.muestra_horarios_usuarios.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.muestra_horarios_usuarios.ColumnHeadersVisible = False
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle33.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle33.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle33.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle33.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.muestra_horarios_usuarios.DefaultCellStyle = DataGridViewCellStyle33
        Me.muestra_horarios_usuarios.Location = New System.Drawing.Point(5, 491)
        Me.muestra_horarios_usuarios.MultiSelect = False
        Me.muestra_horarios_usuarios.Name = "muestra_horarios_usuarios"
        Me.muestra_horarios_usuarios.ReadOnly = True
        Me.muestra_horarios_usuarios.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle34.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle34.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle34.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle34.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle34.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.muestra_horarios_usuarios.RowHeadersDefaultCellStyle = DataGridViewCellStyle34
        Me.muestra_horarios_usuarios.RowHeadersVisible = False
        Me.muestra_horarios_usuarios.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.muestra_horarios_usuarios.ShowCellErrors = False
        Me.muestra_horarios_usuarios.Size = New System.Drawing.Size(842, 176)
        Me.muestra_horarios_usuarios.TabIndex = 190
        '
        'btn_borra_definitiva_usuarios
        '
        Me.btn_borra_definitiva_usuarios.BackColor = System.Drawing.Color.Red
        Me.btn_borra_definitiva_usuarios.ForeColor = System.Drawing.Color.White
        Me.btn_borra_definitiva_usuarios.Location = New System.Drawing.Point(5, 462)
        Me.btn_borra_definitiva_usuarios.Name = "btn_borra_definitiva_usuarios"
        Me.btn_borra_definitiva_usuarios.Size = New System.Drawing.Size(187, 23)
        Me.btn_borra_definitiva_usuarios.TabIndex = 179
        Me.btn_borra_definitiva_usuarios.Text = "Borrar usuarios deshabilitados"
        Me.btn_borra_definitiva_usuarios.UseVisualStyleBackColor = False
        '
        'CmbControlHorario
        '
        Me.CmbControlHorario.FormattingEnabled = True
        Me.CmbControlHorario.Items.AddRange(New Object() {"Super Usuario", "General", "Individual", "Controlado"})
        Me.CmbControlHorario.Location = New System.Drawing.Point(96, 111)
        Me.CmbControlHorario.Name = "CmbControlHorario"
        Me.CmbControlHorario.Size = New System.Drawing.Size(96, 21)
        Me.CmbControlHorario.TabIndex = 166
        Me.CmbControlHorario.Text = "General"
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Location = New System.Drawing.Point(10, 114)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(80, 13)
        Me.Label105.TabIndex = 165
        Me.Label105.Text = "Control Horario:"
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(568, 466)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(75, 23)
        Me.Button8.TabIndex = 164
        Me.Button8.Text = "Nuevo..."
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Location = New System.Drawing.Point(463, 471)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(65, 13)
        Me.Label96.TabIndex = 163
        Me.Label96.Text = "Sin Cambios"
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(375, 471)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(59, 13)
        Me.Label97.TabIndex = 162
        Me.Label97.Text = "Modificado"
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(284, 470)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(71, 13)
        Me.Label98.TabIndex = 161
        Me.Label98.Text = "Deshabilitado"
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Location = New System.Drawing.Point(224, 469)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(39, 13)
        Me.Label99.TabIndex = 160
        Me.Label99.Text = "Nuevo"
        '
        'TextBox14
        '
        Me.TextBox14.BackColor = System.Drawing.Color.Blue
        Me.TextBox14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox14.Location = New System.Drawing.Point(452, 466)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(10, 20)
        Me.TextBox14.TabIndex = 159
        '
        'TextBox15
        '
        Me.TextBox15.BackColor = System.Drawing.Color.Yellow
        Me.TextBox15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox15.Location = New System.Drawing.Point(363, 466)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(10, 20)
        Me.TextBox15.TabIndex = 158
        '
        'TextBox16
        '
        Me.TextBox16.BackColor = System.Drawing.Color.Red
        Me.TextBox16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox16.Location = New System.Drawing.Point(273, 465)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(10, 20)
        Me.TextBox16.TabIndex = 157
        '
        'TextBox17
        '
        Me.TextBox17.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TextBox17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox17.Location = New System.Drawing.Point(214, 465)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(10, 20)
        Me.TextBox17.TabIndex = 156
        '
        'cHKisis
        '
        Me.cHKisis.AutoSize = True
        Me.cHKisis.Location = New System.Drawing.Point(88, 165)
        Me.cHKisis.Name = "cHKisis"
        Me.cHKisis.Size = New System.Drawing.Size(130, 17)
        Me.cHKisis.TabIndex = 120
        Me.cHKisis.Text = "ISIS / BPM Habilitado"
        Me.cHKisis.UseVisualStyleBackColor = True
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(260, 216)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(79, 13)
        Me.Label56.TabIndex = 109
        Me.Label56.Text = "PIN BPM/ISIS:"
        '
        'isis_clave
        '
        Me.isis_clave.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.isis_clave.Location = New System.Drawing.Point(343, 212)
        Me.isis_clave.Name = "isis_clave"
        Me.isis_clave.Size = New System.Drawing.Size(133, 20)
        Me.isis_clave.TabIndex = 114
        '
        'isis_tiempo
        '
        Me.isis_tiempo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.isis_tiempo.Location = New System.Drawing.Point(99, 238)
        Me.isis_tiempo.Name = "isis_tiempo"
        Me.isis_tiempo.Size = New System.Drawing.Size(47, 20)
        Me.isis_tiempo.TabIndex = 115
        '
        'isis_sms
        '
        Me.isis_sms.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.isis_sms.Location = New System.Drawing.Point(99, 264)
        Me.isis_sms.Name = "isis_sms"
        Me.isis_sms.Size = New System.Drawing.Size(409, 20)
        Me.isis_sms.TabIndex = 116
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label57.Location = New System.Drawing.Point(0, 240)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(98, 13)
        Me.Label57.TabIndex = 110
        Me.Label57.Text = "Tiempo de Ingreso:"
        '
        'Bvenida
        '
        Me.Bvenida.Location = New System.Drawing.Point(532, 264)
        Me.Bvenida.Name = "Bvenida"
        Me.Bvenida.Size = New System.Drawing.Size(132, 21)
        Me.Bvenida.TabIndex = 112
        Me.Bvenida.Text = "Enviar SMS Bienvenida"
        Me.Bvenida.UseVisualStyleBackColor = True
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(3, 189)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(93, 13)
        Me.Label77.TabIndex = 116
        Me.Label77.Text = "Celular BPM/ISIS:"
        '
        'isis_celular
        '
        Me.isis_celular.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.isis_celular.Location = New System.Drawing.Point(99, 186)
        Me.isis_celular.Name = "isis_celular"
        Me.isis_celular.Size = New System.Drawing.Size(143, 20)
        Me.isis_celular.TabIndex = 113
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label58.Location = New System.Drawing.Point(37, 267)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(63, 13)
        Me.Label58.TabIndex = 111
        Me.Label58.Text = "Texto SMS:"
        '
        'btnGuardarUsuario
        '
        Me.btnGuardarUsuario.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnGuardarUsuario.Location = New System.Drawing.Point(718, 190)
        Me.btnGuardarUsuario.Name = "btnGuardarUsuario"
        Me.btnGuardarUsuario.Size = New System.Drawing.Size(124, 23)
        Me.btnGuardarUsuario.TabIndex = 111
        Me.btnGuardarUsuario.Text = "G&uardar Usuario"
        Me.btnGuardarUsuario.UseVisualStyleBackColor = False
        '
        'btnCancelarUsuario
        '
        Me.btnCancelarUsuario.BackColor = System.Drawing.Color.Silver
        Me.btnCancelarUsuario.Location = New System.Drawing.Point(588, 190)
        Me.btnCancelarUsuario.Name = "btnCancelarUsuario"
        Me.btnCancelarUsuario.Size = New System.Drawing.Size(124, 23)
        Me.btnCancelarUsuario.TabIndex = 110
        Me.btnCancelarUsuario.Text = "Ca&ncelar Edición"
        Me.btnCancelarUsuario.UseVisualStyleBackColor = False
        '
        'btnEliminarUsuario
        '
        Me.btnEliminarUsuario.Location = New System.Drawing.Point(659, 466)
        Me.btnEliminarUsuario.Name = "btnEliminarUsuario"
        Me.btnEliminarUsuario.Size = New System.Drawing.Size(183, 23)
        Me.btnEliminarUsuario.TabIndex = 109
        Me.btnEliminarUsuario.Text = "&Deshabilitar seleccionado"
        Me.btnEliminarUsuario.UseVisualStyleBackColor = True
        '
        'tablaUsuarios
        '
        Me.tablaUsuarios.AllowUserToAddRows = False
        Me.tablaUsuarios.AllowUserToDeleteRows = False
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle35.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle35.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle35.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle35.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle35.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.tablaUsuarios.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle35
        Me.tablaUsuarios.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle36.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle36.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle36.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle36.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle36.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.tablaUsuarios.DefaultCellStyle = DataGridViewCellStyle36
        Me.tablaUsuarios.Location = New System.Drawing.Point(8, 291)
        Me.tablaUsuarios.Name = "tablaUsuarios"
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle37.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle37.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle37.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle37.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle37.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.tablaUsuarios.RowHeadersDefaultCellStyle = DataGridViewCellStyle37
        Me.tablaUsuarios.RowHeadersVisible = False
        Me.tablaUsuarios.Size = New System.Drawing.Size(837, 173)
        Me.tablaUsuarios.TabIndex = 108
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightBlue
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.TextBox26)
        Me.Panel3.Controls.Add(Me.TextBox25)
        Me.Panel3.Controls.Add(Me.Button16)
        Me.Panel3.Controls.Add(Me.Button17)
        Me.Panel3.Controls.Add(Me.Label104)
        Me.Panel3.Controls.Add(Me.TAPA_HORARIOS)
        Me.Panel3.Controls.Add(Me.Label106)
        Me.Panel3.Controls.Add(Me.cmb_tipo_usuario)
        Me.Panel3.Controls.Add(Me.btnDelHorario)
        Me.Panel3.Controls.Add(Me.tablaHorarios)
        Me.Panel3.Controls.Add(Me.Button1)
        Me.Panel3.Controls.Add(Me.txtTolerancia)
        Me.Panel3.Controls.Add(Me.dtentrada)
        Me.Panel3.Controls.Add(Me.cmbDia)
        Me.Panel3.Controls.Add(Me.Label53)
        Me.Panel3.Controls.Add(Me.Label52)
        Me.Panel3.Controls.Add(Me.Label51)
        Me.Panel3.Controls.Add(Me.Label50)
        Me.Panel3.Location = New System.Drawing.Point(224, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(618, 136)
        Me.Panel3.TabIndex = 106
        '
        'TextBox26
        '
        Me.TextBox26.Location = New System.Drawing.Point(69, 88)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.ReadOnly = True
        Me.TextBox26.Size = New System.Drawing.Size(64, 20)
        Me.TextBox26.TabIndex = 186
        '
        'TextBox25
        '
        Me.TextBox25.Location = New System.Drawing.Point(69, 58)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(43, 20)
        Me.TextBox25.TabIndex = 185
        Me.TextBox25.Text = "1.00"
        Me.TextBox25.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button16
        '
        Me.Button16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button16.Location = New System.Drawing.Point(113, 68)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(20, 20)
        Me.Button16.TabIndex = 184
        Me.Button16.Text = "-"
        Me.Button16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button17.Location = New System.Drawing.Point(113, 49)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(20, 20)
        Me.Button17.TabIndex = 183
        Me.Button17.Text = "+"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Location = New System.Drawing.Point(25, 59)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(38, 13)
        Me.Label104.TabIndex = 119
        Me.Label104.Text = "Horas:"
        '
        'TAPA_HORARIOS
        '
        Me.TAPA_HORARIOS.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TAPA_HORARIOS.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TAPA_HORARIOS.Location = New System.Drawing.Point(168, 45)
        Me.TAPA_HORARIOS.Multiline = True
        Me.TAPA_HORARIOS.Name = "TAPA_HORARIOS"
        Me.TAPA_HORARIOS.Size = New System.Drawing.Size(400, 69)
        Me.TAPA_HORARIOS.TabIndex = 118
        Me.TAPA_HORARIOS.Text = "ESTE USUARIO USA LOS HORARIOS DEL COMERCIO"
        Me.TAPA_HORARIOS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TAPA_HORARIOS.Visible = False
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Location = New System.Drawing.Point(379, 11)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(82, 13)
        Me.Label106.TabIndex = 117
        Me.Label106.Text = "Tipo de Usuario"
        '
        'cmb_tipo_usuario
        '
        Me.cmb_tipo_usuario.FormattingEnabled = True
        Me.cmb_tipo_usuario.Location = New System.Drawing.Point(465, 7)
        Me.cmb_tipo_usuario.Name = "cmb_tipo_usuario"
        Me.cmb_tipo_usuario.Size = New System.Drawing.Size(121, 21)
        Me.cmb_tipo_usuario.TabIndex = 116
        '
        'btnDelHorario
        '
        Me.btnDelHorario.Location = New System.Drawing.Point(592, 31)
        Me.btnDelHorario.Name = "btnDelHorario"
        Me.btnDelHorario.Size = New System.Drawing.Size(21, 22)
        Me.btnDelHorario.TabIndex = 115
        Me.btnDelHorario.Text = "X"
        Me.btnDelHorario.UseVisualStyleBackColor = True
        '
        'tablaHorarios
        '
        Me.tablaHorarios.AllowUserToAddRows = False
        Me.tablaHorarios.AllowUserToDeleteRows = False
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.tablaHorarios.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.tablaHorarios.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.tablaHorarios.DefaultCellStyle = DataGridViewCellStyle20
        Me.tablaHorarios.Location = New System.Drawing.Point(153, 33)
        Me.tablaHorarios.Name = "tablaHorarios"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.tablaHorarios.RowHeadersDefaultCellStyle = DataGridViewCellStyle21
        Me.tablaHorarios.RowHeadersVisible = False
        Me.tablaHorarios.Size = New System.Drawing.Size(433, 95)
        Me.tablaHorarios.TabIndex = 114
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(135, 32)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(15, 94)
        Me.Button1.TabIndex = 113
        Me.Button1.Text = ">"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'txtTolerancia
        '
        Me.txtTolerancia.BackColor = System.Drawing.Color.White
        Me.txtTolerancia.Location = New System.Drawing.Point(69, 112)
        Me.txtTolerancia.Name = "txtTolerancia"
        Me.txtTolerancia.Size = New System.Drawing.Size(64, 20)
        Me.txtTolerancia.TabIndex = 112
        Me.txtTolerancia.Text = "15"
        Me.txtTolerancia.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dtentrada
        '
        Me.dtentrada.CustomFormat = "HH:mm"
        Me.dtentrada.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtentrada.Location = New System.Drawing.Point(67, 28)
        Me.dtentrada.Name = "dtentrada"
        Me.dtentrada.ShowUpDown = True
        Me.dtentrada.Size = New System.Drawing.Size(66, 20)
        Me.dtentrada.TabIndex = 110
        Me.dtentrada.Value = New Date(2012, 1, 6, 0, 0, 0, 0)
        '
        'cmbDia
        '
        Me.cmbDia.FormattingEnabled = True
        Me.cmbDia.Items.AddRange(New Object() {"Lu-Vi", "Sa,Do", "Lu-Do", "Do", "Lu", "Ma", "Mi", "Ju", "Vi", "Sa"})
        Me.cmbDia.Location = New System.Drawing.Point(67, 2)
        Me.cmbDia.Name = "cmbDia"
        Me.cmbDia.Size = New System.Drawing.Size(63, 21)
        Me.cmbDia.TabIndex = 107
        Me.cmbDia.Text = "Lu"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(6, 115)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(60, 13)
        Me.Label53.TabIndex = 109
        Me.Label53.Text = "Tolerancia:"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(25, 90)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(38, 13)
        Me.Label52.TabIndex = 108
        Me.Label52.Text = "Hasta:"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(15, 30)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(47, 13)
        Me.Label51.TabIndex = 107
        Me.Label51.Text = "Entrada:"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(34, 7)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(26, 13)
        Me.Label50.TabIndex = 106
        Me.Label50.Text = "Dia:"
        '
        'cmbVigente
        '
        Me.cmbVigente.FormattingEnabled = True
        Me.cmbVigente.Items.AddRange(New Object() {"SI", "NO"})
        Me.cmbVigente.Location = New System.Drawing.Point(97, 87)
        Me.cmbVigente.Name = "cmbVigente"
        Me.cmbVigente.Size = New System.Drawing.Size(39, 21)
        Me.cmbVigente.TabIndex = 99
        Me.cmbVigente.Text = "SI"
        '
        'txtClaveUsuario
        '
        Me.txtClaveUsuario.BackColor = System.Drawing.Color.White
        Me.txtClaveUsuario.Location = New System.Drawing.Point(96, 136)
        Me.txtClaveUsuario.Name = "txtClaveUsuario"
        Me.txtClaveUsuario.Size = New System.Drawing.Size(109, 20)
        Me.txtClaveUsuario.TabIndex = 98
        '
        'txtApellidoUsuario
        '
        Me.txtApellidoUsuario.BackColor = System.Drawing.Color.White
        Me.txtApellidoUsuario.Location = New System.Drawing.Point(96, 63)
        Me.txtApellidoUsuario.Name = "txtApellidoUsuario"
        Me.txtApellidoUsuario.Size = New System.Drawing.Size(109, 20)
        Me.txtApellidoUsuario.TabIndex = 97
        '
        'txtNombreUsuario
        '
        Me.txtNombreUsuario.BackColor = System.Drawing.Color.White
        Me.txtNombreUsuario.Location = New System.Drawing.Point(96, 39)
        Me.txtNombreUsuario.Name = "txtNombreUsuario"
        Me.txtNombreUsuario.Size = New System.Drawing.Size(109, 20)
        Me.txtNombreUsuario.TabIndex = 96
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(54, 139)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(37, 13)
        Me.Label49.TabIndex = 95
        Me.Label49.Text = "Clave:"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(45, 87)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(46, 13)
        Me.Label48.TabIndex = 94
        Me.Label48.Text = "Vigente:"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(45, 65)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(47, 13)
        Me.Label47.TabIndex = 93
        Me.Label47.Text = "Apellido:"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(45, 40)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(47, 13)
        Me.Label46.TabIndex = 92
        Me.Label46.Text = "Nombre:"
        '
        'txtUsuarioNro
        '
        Me.txtUsuarioNro.BackColor = System.Drawing.Color.White
        Me.txtUsuarioNro.Location = New System.Drawing.Point(96, 15)
        Me.txtUsuarioNro.Name = "txtUsuarioNro"
        Me.txtUsuarioNro.Size = New System.Drawing.Size(50, 20)
        Me.txtUsuarioNro.TabIndex = 91
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(11, 14)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(81, 13)
        Me.Label45.TabIndex = 90
        Me.Label45.Text = "Nro de Usuario:"
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TabPage4.Controls.Add(Me.btn_borra_definitiva_senales)
        Me.TabPage4.Controls.Add(Me.Label85)
        Me.TabPage4.Controls.Add(Me.Label84)
        Me.TabPage4.Controls.Add(Me.Label83)
        Me.TabPage4.Controls.Add(Me.Label82)
        Me.TabPage4.Controls.Add(Me.btnNuevo)
        Me.TabPage4.Controls.Add(Me.TextBox5)
        Me.TabPage4.Controls.Add(Me.TextBox4)
        Me.TabPage4.Controls.Add(Me.TextBox3)
        Me.TabPage4.Controls.Add(Me.TextBox1)
        Me.TabPage4.Controls.Add(Me.GroupBox6)
        Me.TabPage4.Controls.Add(Me.grupo33)
        Me.TabPage4.Controls.Add(Me.btn_borra_senal)
        Me.TabPage4.Controls.Add(Me.Grilla_senales)
        Me.TabPage4.Controls.Add(Me.cmbPlantillas)
        Me.TabPage4.Controls.Add(Me.Label59)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(855, 669)
        Me.TabPage4.TabIndex = 4
        Me.TabPage4.Text = "SEÑALES"
        '
        'btn_borra_definitiva_senales
        '
        Me.btn_borra_definitiva_senales.BackColor = System.Drawing.Color.Red
        Me.btn_borra_definitiva_senales.ForeColor = System.Drawing.Color.White
        Me.btn_borra_definitiva_senales.Location = New System.Drawing.Point(10, 342)
        Me.btn_borra_definitiva_senales.Name = "btn_borra_definitiva_senales"
        Me.btn_borra_definitiva_senales.Size = New System.Drawing.Size(165, 23)
        Me.btn_borra_definitiva_senales.TabIndex = 179
        Me.btn_borra_definitiva_senales.Text = "Borrar señales deshabilitadas"
        Me.btn_borra_definitiva_senales.UseVisualStyleBackColor = False
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(485, 348)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(65, 13)
        Me.Label85.TabIndex = 139
        Me.Label85.Text = "Sin Cambios"
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(397, 348)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(59, 13)
        Me.Label84.TabIndex = 138
        Me.Label84.Text = "Modificado"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(298, 347)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(71, 13)
        Me.Label83.TabIndex = 137
        Me.Label83.Text = "Deshabilitado"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(234, 346)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(39, 13)
        Me.Label82.TabIndex = 136
        Me.Label82.Text = "Nuevo"
        '
        'btnNuevo
        '
        Me.btnNuevo.Location = New System.Drawing.Point(561, 342)
        Me.btnNuevo.Name = "btnNuevo"
        Me.btnNuevo.Size = New System.Drawing.Size(119, 23)
        Me.btnNuevo.TabIndex = 135
        Me.btnNuevo.Text = "Nuevo..."
        Me.btnNuevo.UseVisualStyleBackColor = True
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.Color.White
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox5.Location = New System.Drawing.Point(474, 343)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(10, 20)
        Me.TextBox5.TabIndex = 134
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.Color.Yellow
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox4.Location = New System.Drawing.Point(385, 343)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(10, 20)
        Me.TextBox4.TabIndex = 133
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.Color.Red
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox3.Location = New System.Drawing.Point(287, 342)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(10, 20)
        Me.TextBox3.TabIndex = 132
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Location = New System.Drawing.Point(224, 342)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(10, 20)
        Me.TextBox1.TabIndex = 131
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupBox6.Controls.Add(Me.encontrado)
        Me.GroupBox6.Controls.Add(Me.btn_probar_senal)
        Me.GroupBox6.Controls.Add(Me.Grilla_prueba_senal)
        Me.GroupBox6.Controls.Add(Me.txt_sen_probparametro)
        Me.GroupBox6.Controls.Add(Me.txt_sen_pruebacod)
        Me.GroupBox6.Controls.Add(Me.Label55)
        Me.GroupBox6.Controls.Add(Me.Label60)
        Me.GroupBox6.Location = New System.Drawing.Point(10, 544)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(832, 120)
        Me.GroupBox6.TabIndex = 130
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Probador de señales"
        '
        'encontrado
        '
        Me.encontrado.AutoSize = True
        Me.encontrado.Location = New System.Drawing.Point(440, 15)
        Me.encontrado.Name = "encontrado"
        Me.encontrado.Size = New System.Drawing.Size(0, 13)
        Me.encontrado.TabIndex = 149
        '
        'btn_probar_senal
        '
        Me.btn_probar_senal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btn_probar_senal.Location = New System.Drawing.Point(327, 11)
        Me.btn_probar_senal.Name = "btn_probar_senal"
        Me.btn_probar_senal.Size = New System.Drawing.Size(95, 23)
        Me.btn_probar_senal.TabIndex = 147
        Me.btn_probar_senal.Text = "Probar Señal"
        Me.btn_probar_senal.UseVisualStyleBackColor = False
        '
        'Grilla_prueba_senal
        '
        Me.Grilla_prueba_senal.AllowUserToAddRows = False
        Me.Grilla_prueba_senal.AllowUserToDeleteRows = False
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grilla_prueba_senal.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle22
        Me.Grilla_prueba_senal.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grilla_prueba_senal.DefaultCellStyle = DataGridViewCellStyle23
        Me.Grilla_prueba_senal.Location = New System.Drawing.Point(6, 38)
        Me.Grilla_prueba_senal.Name = "Grilla_prueba_senal"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grilla_prueba_senal.RowHeadersDefaultCellStyle = DataGridViewCellStyle24
        Me.Grilla_prueba_senal.RowHeadersVisible = False
        Me.Grilla_prueba_senal.Size = New System.Drawing.Size(820, 76)
        Me.Grilla_prueba_senal.TabIndex = 148
        '
        'txt_sen_probparametro
        '
        Me.txt_sen_probparametro.Location = New System.Drawing.Point(271, 12)
        Me.txt_sen_probparametro.Name = "txt_sen_probparametro"
        Me.txt_sen_probparametro.Size = New System.Drawing.Size(50, 20)
        Me.txt_sen_probparametro.TabIndex = 146
        '
        'txt_sen_pruebacod
        '
        Me.txt_sen_pruebacod.Location = New System.Drawing.Point(151, 12)
        Me.txt_sen_pruebacod.Name = "txt_sen_pruebacod"
        Me.txt_sen_pruebacod.Size = New System.Drawing.Size(50, 20)
        Me.txt_sen_pruebacod.TabIndex = 145
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(214, 16)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(58, 13)
        Me.Label55.TabIndex = 144
        Me.Label55.Text = "Parámetro:"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(106, 16)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(43, 13)
        Me.Label60.TabIndex = 143
        Me.Label60.Text = "Código:"
        '
        'grupo33
        '
        Me.grupo33.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.grupo33.Controls.Add(Me.cmbTipoParametro)
        Me.grupo33.Controls.Add(Me.Label40)
        Me.grupo33.Controls.Add(Me.rest_senales_acciones)
        Me.grupo33.Controls.Add(Me.Label107)
        Me.grupo33.Controls.Add(Me.txt_sen_descripcion)
        Me.grupo33.Controls.Add(Me.senales_acciones)
        Me.grupo33.Controls.Add(Me.Label54)
        Me.grupo33.Controls.Add(Me.txt_sen_trestablec)
        Me.grupo33.Controls.Add(Me.txt_sen_parrest)
        Me.grupo33.Controls.Add(Me.txt_sen_parametro)
        Me.grupo33.Controls.Add(Me.txt_sen_codrest)
        Me.grupo33.Controls.Add(Me.txt_sen_codigo)
        Me.grupo33.Controls.Add(Me.chksms_senales)
        Me.grupo33.Controls.Add(Me.chkemail)
        Me.grupo33.Controls.Add(Me.chkaccionar)
        Me.grupo33.Controls.Add(Me.Label81)
        Me.grupo33.Controls.Add(Me.Label80)
        Me.grupo33.Controls.Add(Me.Label79)
        Me.grupo33.Controls.Add(Me.Label78)
        Me.grupo33.Controls.Add(Me.Label73)
    End Sub

End Class
