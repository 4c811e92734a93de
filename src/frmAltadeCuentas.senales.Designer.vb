Partial Class frmAltadeCuentas

  'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
  'Se puede modificar usando el Diseñador de Windows Forms.  
  'No lo modifique con el editor de código.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponentSenales()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAltadeCuentas))
    Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    grupo33.Controls.Add(Me.Label72)
    grupo33.Controls.Add(Me.Label71)
    grupo33.Controls.Add(Me.btnAddFila)
    Me.grupo33.Location = New System.Drawing.Point(9, 372)
    Me.grupo33.Name = "grupo33"
    Me.grupo33.Size = New System.Drawing.Size(832, 166)
    Me.grupo33.TabIndex = 129
    Me.grupo33.TabStop = False
    Me.grupo33.Text = "Señal Personalizada"
    '
    'cmbTipoParametro
    '
    Me.cmbTipoParametro.FormattingEnabled = True
    Me.cmbTipoParametro.Location = New System.Drawing.Point(589, 48)
    Me.cmbTipoParametro.Name = "cmbTipoParametro"
    Me.cmbTipoParametro.Size = New System.Drawing.Size(188, 21)
    Me.cmbTipoParametro.TabIndex = 150
    '
    'Label40
    '
    Me.Label40.AutoSize = True
    Me.Label40.Location = New System.Drawing.Point(516, 51)
    Me.Label40.Name = "Label40"
    Me.Label40.Size = New System.Drawing.Size(75, 13)
    Me.Label40.TabIndex = 149
    Me.Label40.Text = "El parámetro..."
    '
    'rest_senales_acciones
    '
    Me.rest_senales_acciones.FormattingEnabled = True
    Me.rest_senales_acciones.Location = New System.Drawing.Point(494, 77)
    Me.rest_senales_acciones.Name = "rest_senales_acciones"
    Me.rest_senales_acciones.Size = New System.Drawing.Size(283, 21)
    Me.rest_senales_acciones.TabIndex = 145
    '
    'Label107
    '
    Me.Label107.AutoSize = True
    Me.Label107.Location = New System.Drawing.Point(346, 84)
    Me.Label107.Name = "Label107"
    Me.Label107.Size = New System.Drawing.Size(142, 13)
    Me.Label107.TabIndex = 148
    Me.Label107.Text = "Acción de Restablecimiento:"
    '
    'txt_sen_descripcion
    '
    Me.txt_sen_descripcion.Location = New System.Drawing.Point(88, 133)
    Me.txt_sen_descripcion.Name = "txt_sen_descripcion"
    Me.txt_sen_descripcion.Size = New System.Drawing.Size(480, 20)
    Me.txt_sen_descripcion.TabIndex = 147
    '
    'senales_acciones
    '
    Me.senales_acciones.FormattingEnabled = True
    Me.senales_acciones.Location = New System.Drawing.Point(299, 47)
    Me.senales_acciones.Name = "senales_acciones"
    Me.senales_acciones.Size = New System.Drawing.Size(206, 21)
    Me.senales_acciones.TabIndex = 142
    '
    'Label54
    '
    Me.Label54.AutoSize = True
    Me.Label54.Location = New System.Drawing.Point(212, 108)
    Me.Label54.Name = "Label54"
    Me.Label54.Size = New System.Drawing.Size(138, 13)
    Me.Label54.TabIndex = 145
    Me.Label54.Text = "minutos ( con 0 no controla)"
    '
    'txt_sen_trestablec
    '
    Me.txt_sen_trestablec.Location = New System.Drawing.Point(160, 104)
    Me.txt_sen_trestablec.Name = "txt_sen_trestablec"
    Me.txt_sen_trestablec.Size = New System.Drawing.Size(50, 20)
    Me.txt_sen_trestablec.TabIndex = 146
    '
    'txt_sen_parrest
    '
    Me.txt_sen_parrest.Location = New System.Drawing.Point(272, 78)
    Me.txt_sen_parrest.Name = "txt_sen_parrest"
    Me.txt_sen_parrest.Size = New System.Drawing.Size(50, 20)
    Me.txt_sen_parrest.TabIndex = 144
    '
    'txt_sen_parametro
    '
    Me.txt_sen_parametro.Location = New System.Drawing.Point(190, 47)
    Me.txt_sen_parametro.Name = "txt_sen_parametro"
    Me.txt_sen_parametro.ReadOnly = True
    Me.txt_sen_parametro.Size = New System.Drawing.Size(50, 20)
    Me.txt_sen_parametro.TabIndex = 141
    '
    'txt_sen_codrest
    '
    Me.txt_sen_codrest.Location = New System.Drawing.Point(116, 77)
    Me.txt_sen_codrest.Name = "txt_sen_codrest"
    Me.txt_sen_codrest.Size = New System.Drawing.Size(50, 20)
    Me.txt_sen_codrest.TabIndex = 143
    '
    'txt_sen_codigo
    '
    Me.txt_sen_codigo.Location = New System.Drawing.Point(74, 48)
    Me.txt_sen_codigo.Name = "txt_sen_codigo"
    Me.txt_sen_codigo.ReadOnly = True
    Me.txt_sen_codigo.Size = New System.Drawing.Size(50, 20)
    Me.txt_sen_codigo.TabIndex = 140
    '
    'chksms_senales
    '
    Me.chksms_senales.AutoSize = True
    Me.chksms_senales.Location = New System.Drawing.Point(375, 19)
    Me.chksms_senales.Name = "chksms_senales"
    Me.chksms_senales.Size = New System.Drawing.Size(49, 17)
    Me.chksms_senales.TabIndex = 139
    Me.chksms_senales.Text = "SMS"
    Me.chksms_senales.UseVisualStyleBackColor = True
    '
    'chkemail
    '
    Me.chkemail.AutoSize = True
    Me.chkemail.Location = New System.Drawing.Point(285, 19)
    Me.chkemail.Name = "chkemail"
    Me.chkemail.Size = New System.Drawing.Size(54, 17)
    Me.chkemail.TabIndex = 138
    Me.chkemail.Text = "E-mail"
    Me.chkemail.UseVisualStyleBackColor = True
    '
    'chkaccionar
    '
    Me.chkaccionar.AutoSize = True
    Me.chkaccionar.Location = New System.Drawing.Point(191, 19)
    Me.chkaccionar.Name = "chkaccionar"
    Me.chkaccionar.Size = New System.Drawing.Size(68, 17)
    Me.chkaccionar.TabIndex = 137
    Me.chkaccionar.Text = "Accionar"
    Me.chkaccionar.UseVisualStyleBackColor = True
    '
    'Label81
    '
    Me.Label81.AutoSize = True
    Me.Label81.Location = New System.Drawing.Point(21, 108)
    Me.Label81.Name = "Label81"
    Me.Label81.Size = New System.Drawing.Size(139, 13)
    Me.Label81.TabIndex = 136
    Me.Label81.Text = "Tiempo de restablecimiento:"
    '
    'Label80
    '
    Me.Label80.AutoSize = True
    Me.Label80.Location = New System.Drawing.Point(178, 81)
    Me.Label80.Name = "Label80"
    Me.Label80.Size = New System.Drawing.Size(90, 13)
    Me.Label80.TabIndex = 135
    Me.Label80.Text = "Par Restablecim.:"
    '
    'Label79
    '
    Me.Label79.AutoSize = True
    Me.Label79.Location = New System.Drawing.Point(22, 81)
    Me.Label79.Name = "Label79"
    Me.Label79.Size = New System.Drawing.Size(96, 13)
    Me.Label79.TabIndex = 134
    Me.Label79.Text = "Cod. Restablecim.:"
    '
    'Label78
    '
    Me.Label78.AutoSize = True
    Me.Label78.Location = New System.Drawing.Point(22, 134)
    Me.Label78.Name = "Label78"
    Me.Label78.Size = New System.Drawing.Size(66, 13)
    Me.Label78.TabIndex = 133
    Me.Label78.Text = "Descripción:"
    '
    'Label73
    '
    Me.Label73.AutoSize = True
    Me.Label73.Location = New System.Drawing.Point(254, 50)
    Me.Label73.Name = "Label73"
    Me.Label73.Size = New System.Drawing.Size(43, 13)
    Me.Label73.TabIndex = 132
    Me.Label73.Text = "Acción:"
    '
    'Label72
    '
    Me.Label72.AutoSize = True
    Me.Label72.Location = New System.Drawing.Point(134, 51)
    Me.Label72.Name = "Label72"
    Me.Label72.Size = New System.Drawing.Size(58, 13)
    Me.Label72.TabIndex = 131
    Me.Label72.Text = "Parámetro:"
    '
    'Label71
    '
    Me.Label71.AutoSize = True
    Me.Label71.Location = New System.Drawing.Point(22, 52)
    Me.Label71.Name = "Label71"
    Me.Label71.Size = New System.Drawing.Size(43, 13)
    Me.Label71.TabIndex = 130
    Me.Label71.Text = "Código:"
    '
    'btnAddFila
    '
    Me.btnAddFila.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
    Me.btnAddFila.Location = New System.Drawing.Point(589, 130)
    Me.btnAddFila.Name = "btnAddFila"
    Me.btnAddFila.Size = New System.Drawing.Size(188, 25)
    Me.btnAddFila.TabIndex = 148
    Me.btnAddFila.Text = "Agregar / Grabar Señal"
    Me.btnAddFila.UseVisualStyleBackColor = False
    '
    'btn_borra_senal
    '
    Me.btn_borra_senal.Location = New System.Drawing.Point(703, 343)
    Me.btn_borra_senal.Name = "btn_borra_senal"
    Me.btn_borra_senal.Size = New System.Drawing.Size(137, 23)
    Me.btn_borra_senal.TabIndex = 106
    Me.btn_borra_senal.Text = "Deshabilitar seleccionada"
    Me.btn_borra_senal.UseVisualStyleBackColor = True
    '
    'Grilla_senales
    '
    Me.Grilla_senales.AllowUserToAddRows = False
    Me.Grilla_senales.AllowUserToDeleteRows = False
    DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.Grilla_senales.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
    Me.Grilla_senales.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
    DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
    Me.Grilla_senales.DefaultCellStyle = DataGridViewCellStyle2
    Me.Grilla_senales.Location = New System.Drawing.Point(9, 34)
    Me.Grilla_senales.Name = "Grilla_senales"
    DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.Grilla_senales.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
    Me.Grilla_senales.RowHeadersVisible = False
    Me.Grilla_senales.Size = New System.Drawing.Size(832, 302)
    Me.Grilla_senales.TabIndex = 102
    '
    'cmbPlantillas
    '
    Me.cmbPlantillas.FormattingEnabled = True
    Me.cmbPlantillas.Location = New System.Drawing.Point(117, 7)
    Me.cmbPlantillas.Name = "cmbPlantillas"
    Me.cmbPlantillas.Size = New System.Drawing.Size(282, 21)
    Me.cmbPlantillas.TabIndex = 100
    Me.cmbPlantillas.Text = "No utiliza plantilla de grupo."
    '
    'Label59
    '
    Me.Label59.AutoSize = True
    Me.Label59.Location = New System.Drawing.Point(6, 11)
    Me.Label59.Name = "Label59"
    Me.Label59.Size = New System.Drawing.Size(113, 13)
    Me.Label59.TabIndex = 91
    Me.Label59.Text = "Utilizar plantilla Grupal:"
    '
    'Plano_ubicacion
    '
    Me.Plano_ubicacion.BackColor = System.Drawing.Color.LightSteelBlue
    Me.Plano_ubicacion.Controls.Add(Me.Button4)
    Me.Plano_ubicacion.Controls.Add(Me.Button3)
    Me.Plano_ubicacion.Controls.Add(Me.PictureBox1)
    Me.Plano_ubicacion.Controls.Add(Me.Plano_zonas)
    Me.Plano_ubicacion.Controls.Add(Me.Label75)
    Me.Plano_ubicacion.Controls.Add(Me.Label74)
    Me.Plano_ubicacion.Controls.Add(Me.txtInstaladorComentario)
    Me.Plano_ubicacion.Controls.Add(Me.Label65)
    Me.Plano_ubicacion.Controls.Add(Me.dtInstaladorHora)
    Me.Plano_ubicacion.Controls.Add(Me.dtInstaladorFecha)
    Me.Plano_ubicacion.Controls.Add(Me.cmbInstalador)
    Me.Plano_ubicacion.Controls.Add(Me.cmbInstaladorEmpresa)
    Me.Plano_ubicacion.Controls.Add(Me.Label64)
    Me.Plano_ubicacion.Controls.Add(Me.Label63)
    Me.Plano_ubicacion.Controls.Add(Me.Label62)
    Me.Plano_ubicacion.Controls.Add(Me.Label61)
    Me.Plano_ubicacion.Location = New System.Drawing.Point(4, 22)
    Me.Plano_ubicacion.Name = "Plano_ubicacion"
    Me.Plano_ubicacion.Size = New System.Drawing.Size(855, 669)
    Me.Plano_ubicacion.TabIndex = 5
    Me.Plano_ubicacion.Text = "INSTALACION"
    '
    'Button4
    '
    Me.Button4.Location = New System.Drawing.Point(777, 263)
    Me.Button4.Name = "Button4"
    Me.Button4.Size = New System.Drawing.Size(75, 23)
    Me.Button4.TabIndex = 120
    Me.Button4.Text = "Cargar..."
    Me.Button4.UseVisualStyleBackColor = True
    '
    'Button3
    '
    Me.Button3.Location = New System.Drawing.Point(344, 263)
    Me.Button3.Name = "Button3"
    Me.Button3.Size = New System.Drawing.Size(75, 23)
    Me.Button3.TabIndex = 119
    Me.Button3.Text = "Cargar..."
    Me.Button3.UseVisualStyleBackColor = True
    '
    'PictureBox1
    '
    Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
    Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.PictureBox1.Location = New System.Drawing.Point(425, 263)
    Me.PictureBox1.Name = "PictureBox1"
    Me.PictureBox1.Size = New System.Drawing.Size(427, 401)
    Me.PictureBox1.TabIndex = 118
    Me.PictureBox1.TabStop = False
    '
    'Plano_zonas
    '
    Me.Plano_zonas.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
    Me.Plano_zonas.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Plano_zonas.Location = New System.Drawing.Point(9, 263)
    Me.Plano_zonas.Name = "Plano_zonas"
    Me.Plano_zonas.Size = New System.Drawing.Size(410, 401)
    Me.Plano_zonas.TabIndex = 117
    Me.Plano_zonas.TabStop = False
    '
    'Label75
    '
    Me.Label75.AutoSize = True
    Me.Label75.Location = New System.Drawing.Point(425, 247)
    Me.Label75.Name = "Label75"
    Me.Label75.Size = New System.Drawing.Size(103, 13)
    Me.Label75.TabIndex = 116
    Me.Label75.Text = "Plano de Ubicación:"
    '
    'Label74
    '
    Me.Label74.AutoSize = True
    Me.Label74.Location = New System.Drawing.Point(9, 247)
    Me.Label74.Name = "Label74"
    Me.Label74.Size = New System.Drawing.Size(85, 13)
    Me.Label74.TabIndex = 115
    Me.Label74.Text = "Plano de Zonas:"
    '
    'txtInstaladorComentario
    '
    Me.txtInstaladorComentario.Location = New System.Drawing.Point(9, 71)
    Me.txtInstaladorComentario.Multiline = True
    Me.txtInstaladorComentario.Name = "txtInstaladorComentario"
    Me.txtInstaladorComentario.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
    Me.txtInstaladorComentario.Size = New System.Drawing.Size(833, 173)
    Me.txtInstaladorComentario.TabIndex = 114
    '
    'Label65
    '
    Me.Label65.AutoSize = True
    Me.Label65.Location = New System.Drawing.Point(9, 55)
    Me.Label65.Name = "Label65"
    Me.Label65.Size = New System.Drawing.Size(68, 13)
    Me.Label65.TabIndex = 113
    Me.Label65.Text = "Comentarios:"
    '
    'dtInstaladorHora
    '
    Me.dtInstaladorHora.CustomFormat = "MM/dd/yyyy"
    Me.dtInstaladorHora.Format = System.Windows.Forms.DateTimePickerFormat.Time
    Me.dtInstaladorHora.Location = New System.Drawing.Point(586, 27)
    Me.dtInstaladorHora.Name = "dtInstaladorHora"
    Me.dtInstaladorHora.ShowUpDown = True
    Me.dtInstaladorHora.Size = New System.Drawing.Size(94, 20)
    Me.dtInstaladorHora.TabIndex = 112
    Me.dtInstaladorHora.Value = New Date(2012, 1, 6, 0, 0, 0, 0)
    '
    'dtInstaladorFecha
    '
    Me.dtInstaladorFecha.CustomFormat = "MM/dd/yyyy"
    Me.dtInstaladorFecha.Format = System.Windows.Forms.DateTimePickerFormat.Custom
    Me.dtInstaladorFecha.Location = New System.Drawing.Point(458, 27)
    Me.dtInstaladorFecha.Name = "dtInstaladorFecha"
    Me.dtInstaladorFecha.Size = New System.Drawing.Size(122, 20)
    Me.dtInstaladorFecha.TabIndex = 111
    Me.dtInstaladorFecha.Value = New Date(2012, 1, 6, 0, 0, 0, 0)
    '
    'cmbInstalador
    '
    Me.cmbInstalador.FormattingEnabled = True
    Me.cmbInstalador.Location = New System.Drawing.Point(217, 27)
    Me.cmbInstalador.Name = "cmbInstalador"
    Me.cmbInstalador.Size = New System.Drawing.Size(235, 21)
    Me.cmbInstalador.TabIndex = 102
    '
    'cmbInstaladorEmpresa
    '
    Me.cmbInstaladorEmpresa.FormattingEnabled = True
    Me.cmbInstaladorEmpresa.Location = New System.Drawing.Point(9, 27)
    Me.cmbInstaladorEmpresa.Name = "cmbInstaladorEmpresa"
    Me.cmbInstaladorEmpresa.Size = New System.Drawing.Size(202, 21)
    Me.cmbInstaladorEmpresa.TabIndex = 101
    '
    'Label64
    '
    Me.Label64.AutoSize = True
    Me.Label64.Location = New System.Drawing.Point(583, 11)
    Me.Label64.Name = "Label64"
    Me.Label64.Size = New System.Drawing.Size(33, 13)
    Me.Label64.TabIndex = 95
    Me.Label64.Text = "Hora:"
    '
    'Label63
    '
    Me.Label63.AutoSize = True
    Me.Label63.Location = New System.Drawing.Point(455, 11)
    Me.Label63.Name = "Label63"
    Me.Label63.Size = New System.Drawing.Size(40, 13)
    Me.Label63.TabIndex = 94
    Me.Label63.Text = "Fecha:"
    '
    'Label62
    '
    Me.Label62.AutoSize = True
    Me.Label62.Location = New System.Drawing.Point(214, 11)
    Me.Label62.Name = "Label62"
    Me.Label62.Size = New System.Drawing.Size(56, 13)
    Me.Label62.TabIndex = 93
    Me.Label62.Text = "Instalador:"
    '
    'Label61
    '
    Me.Label61.AutoSize = True
    Me.Label61.Location = New System.Drawing.Point(9, 11)
    Me.Label61.Name = "Label61"
    Me.Label61.Size = New System.Drawing.Size(51, 13)
    Me.Label61.TabIndex = 92
    Me.Label61.Text = "Empresa:"
    '
    'TabPage6
    '
    Me.TabPage6.BackColor = System.Drawing.Color.LightSteelBlue
    Me.TabPage6.Controls.Add(Me.TextBox23)
    Me.TabPage6.Controls.Add(Me.Label108)
    Me.TabPage6.Controls.Add(Me.Label109)
    Me.TabPage6.Controls.Add(Me.TextBox2)
    Me.TabPage6.Controls.Add(Me.TextBox22)
    Me.TabPage6.Controls.Add(Me.muestra_horarios)
    Me.TabPage6.Controls.Add(Me.horas_text)
    Me.TabPage6.Controls.Add(Me.hasta_text)
    Me.TabPage6.Controls.Add(Me.Button14)
    Me.TabPage6.Controls.Add(Me.Button13)
    Me.TabPage6.Controls.Add(Me.btn_borra_definitiva_dias)
    Me.TabPage6.Controls.Add(Me.hasta)
    Me.TabPage6.Controls.Add(Me.GroupBox8)
    Me.TabPage6.Controls.Add(Me.CheckBox1)
    Me.TabPage6.Controls.Add(Me.btncancelarhorarios)
    Me.TabPage6.Controls.Add(Me.Button10)
    Me.TabPage6.Controls.Add(Me.Label100)
    Me.TabPage6.Controls.Add(Me.Label101)
    Me.TabPage6.Controls.Add(Me.Label102)
    Me.TabPage6.Controls.Add(Me.Label103)
    Me.TabPage6.Controls.Add(Me.TextBox18)
    Me.TabPage6.Controls.Add(Me.TextBox19)
    Me.TabPage6.Controls.Add(Me.TextBox20)
    Me.TabPage6.Controls.Add(Me.TextBox21)
    Me.TabPage6.Controls.Add(Me.btnDelHorarioHP)
    Me.TabPage6.Controls.Add(Me.tablaHP)
    Me.TabPage6.Controls.Add(Me.btnAgregarHorarioHP)
    Me.TabPage6.Controls.Add(Me.txtToleranciaHP)
    Me.TabPage6.Controls.Add(Me.dtdesdeHP)
    Me.TabPage6.Controls.Add(Me.cmbDiaHP)
    Me.TabPage6.Controls.Add(Me.Label69)
    Me.TabPage6.Controls.Add(Me.Label68)
    Me.TabPage6.Controls.Add(Me.Label67)
    Me.TabPage6.Controls.Add(Me.Label66)
    Me.TabPage6.Location = New System.Drawing.Point(4, 22)
    Me.TabPage6.Name = "TabPage6"
    Me.TabPage6.Size = New System.Drawing.Size(855, 669)
    Me.TabPage6.TabIndex = 6
    Me.TabPage6.Text = "HORARIOS PERMITIDOS"
    '
    'TextBox23
    '
    Me.TextBox23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
    Me.TextBox23.Location = New System.Drawing.Point(8, 456)
    Me.TextBox23.Name = "TextBox23"
    Me.TextBox23.Size = New System.Drawing.Size(839, 20)
    Me.TextBox23.TabIndex = 189
    Me.TextBox23.Text = resources.GetString("TextBox23.Text")
    '
    'Label108
    '
    Me.Label108.AutoSize = True
    Me.Label108.Location = New System.Drawing.Point(117, 649)
    Me.Label108.Name = "Label108"
    Me.Label108.Size = New System.Drawing.Size(34, 13)
    Me.Label108.TabIndex = 188
    Me.Label108.Text = "Cierre"
    '
    'Label109
    '
    Me.Label109.AutoSize = True
    Me.Label109.Location = New System.Drawing.Point(57, 649)
    Me.Label109.Name = "Label109"
    Me.Label109.Size = New System.Drawing.Size(47, 13)
    Me.Label109.TabIndex = 187
    Me.Label109.Text = "Apertura"
    '
    'TextBox2
    '
    Me.TextBox2.BackColor = System.Drawing.Color.Brown
    Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.TextBox2.Location = New System.Drawing.Point(106, 646)
    Me.TextBox2.Name = "TextBox2"
    Me.TextBox2.Size = New System.Drawing.Size(10, 20)
    Me.TextBox2.TabIndex = 186
    '
    'TextBox22
    '
    Me.TextBox22.BackColor = System.Drawing.Color.DeepSkyBlue
    Me.TextBox22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.TextBox22.Location = New System.Drawing.Point(47, 646)
    Me.TextBox22.Name = "TextBox22"
    Me.TextBox22.Size = New System.Drawing.Size(10, 20)
    Me.TextBox22.TabIndex = 185
    '
    'muestra_horarios
    '
    Me.muestra_horarios.AllowUserToAddRows = False
    Me.muestra_horarios.AllowUserToDeleteRows = False
    Me.muestra_horarios.AllowUserToResizeColumns = False
    Me.muestra_horarios.AllowUserToResizeRows = False
    Me.muestra_horarios.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
    Me.muestra_horarios.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.RaisedHorizontal
    DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.muestra_horarios.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
    Me.muestra_horarios.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.muestra_horarios.ColumnHeadersVisible = False
    DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
    DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
    Me.muestra_horarios.DefaultCellStyle = DataGridViewCellStyle9
    Me.muestra_horarios.Location = New System.Drawing.Point(7, 456)
    Me.muestra_horarios.MultiSelect = False
    Me.muestra_horarios.Name = "muestra_horarios"
    Me.muestra_horarios.ReadOnly = True
    Me.muestra_horarios.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
    DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.muestra_horarios.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
    Me.muestra_horarios.RowHeadersVisible = False
    Me.muestra_horarios.ScrollBars = System.Windows.Forms.ScrollBars.None
    Me.muestra_horarios.ShowCellErrors = False
    Me.muestra_horarios.Size = New System.Drawing.Size(842, 188)
    Me.muestra_horarios.TabIndex = 183
    '
    'horas_text
    '
    Me.horas_text.Location = New System.Drawing.Point(192, 52)
    Me.horas_text.Name = "horas_text"
    Me.horas_text.Size = New System.Drawing.Size(64, 20)
    Me.horas_text.TabIndex = 182
    Me.horas_text.Text = "0"
    Me.horas_text.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'hasta_text
    '
    Me.hasta_text.Location = New System.Drawing.Point(292, 51)
    Me.hasta_text.Name = "hasta_text"
    Me.hasta_text.ReadOnly = True
    Me.hasta_text.Size = New System.Drawing.Size(100, 20)
    Me.hasta_text.TabIndex = 181
    '
    'Button14
    '
    Me.Button14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Button14.Location = New System.Drawing.Point(258, 55)
    Me.Button14.Name = "Button14"
    Me.Button14.Size = New System.Drawing.Size(30, 20)
    Me.Button14.TabIndex = 180
    Me.Button14.Text = "-"
    Me.Button14.TextAlign = System.Drawing.ContentAlignment.TopCenter
    Me.Button14.UseVisualStyleBackColor = True
    '
    'Button13
    '
    Me.Button13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Button13.Location = New System.Drawing.Point(258, 36)
    Me.Button13.Name = "Button13"
    Me.Button13.Size = New System.Drawing.Size(30, 20)
    Me.Button13.TabIndex = 179
    Me.Button13.Text = "+"
    Me.Button13.UseVisualStyleBackColor = True
    '
    'btn_borra_definitiva_dias
    '
    Me.btn_borra_definitiva_dias.BackColor = System.Drawing.Color.Red
    Me.btn_borra_definitiva_dias.ForeColor = System.Drawing.Color.White
    Me.btn_borra_definitiva_dias.Location = New System.Drawing.Point(19, 430)
    Me.btn_borra_definitiva_dias.Name = "btn_borra_definitiva_dias"
    Me.btn_borra_definitiva_dias.Size = New System.Drawing.Size(140, 23)
    Me.btn_borra_definitiva_dias.TabIndex = 178
    Me.btn_borra_definitiva_dias.Text = "Borrar dias deshabilitados"
    Me.btn_borra_definitiva_dias.UseVisualStyleBackColor = False
    '
    'hasta
    '
    Me.hasta.AutoSize = True
    Me.hasta.Location = New System.Drawing.Point(289, 35)
    Me.hasta.Name = "hasta"
    Me.hasta.Size = New System.Drawing.Size(38, 13)
    Me.hasta.TabIndex = 177
    Me.hasta.Text = "Hasta:"
    '
    'GroupBox8
    '
    Me.GroupBox8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.GroupBox8.Controls.Add(Me.CheckBox4)
    Me.GroupBox8.Controls.Add(Me.CheckBox3)
    Me.GroupBox8.Controls.Add(Me.CheckBox2)
    Me.GroupBox8.Location = New System.Drawing.Point(474, 12)
    Me.GroupBox8.Name = "GroupBox8"
    Me.GroupBox8.Size = New System.Drawing.Size(138, 63)
    Me.GroupBox8.TabIndex = 175
    Me.GroupBox8.TabStop = False
    Me.GroupBox8.Text = "Forma de operar"
    '
    'CheckBox4
    '
    Me.CheckBox4.AutoSize = True
    Me.CheckBox4.Location = New System.Drawing.Point(43, 45)
    Me.CheckBox4.Name = "CheckBox4"
    Me.CheckBox4.Size = New System.Drawing.Size(84, 17)
    Me.CheckBox4.TabIndex = 180
    Me.CheckBox4.Text = "Enviar Email"
    Me.CheckBox4.UseVisualStyleBackColor = True
    '
    'CheckBox3
    '
    Me.CheckBox3.AutoSize = True
    Me.CheckBox3.Location = New System.Drawing.Point(43, 30)
    Me.CheckBox3.Name = "CheckBox3"
    Me.CheckBox3.Size = New System.Drawing.Size(82, 17)
    Me.CheckBox3.TabIndex = 179
    Me.CheckBox3.Text = "Enviar SMS"
    Me.CheckBox3.UseVisualStyleBackColor = True
    '
    'CheckBox2
    '
    Me.CheckBox2.AutoSize = True
    Me.CheckBox2.Location = New System.Drawing.Point(43, 15)
    Me.CheckBox2.Name = "CheckBox2"
    Me.CheckBox2.Size = New System.Drawing.Size(68, 17)
    Me.CheckBox2.TabIndex = 178
    Me.CheckBox2.Text = "Accionar"
    Me.CheckBox2.UseVisualStyleBackColor = True
    '
    'CheckBox1
    '
    Me.CheckBox1.AutoSize = True
    Me.CheckBox1.Location = New System.Drawing.Point(27, 12)
    Me.CheckBox1.Name = "CheckBox1"
    Me.CheckBox1.Size = New System.Drawing.Size(198, 17)
    Me.CheckBox1.TabIndex = 174
    Me.CheckBox1.Text = "CONTROL HORARIO HABILITADO"
    Me.CheckBox1.UseVisualStyleBackColor = True
    '
    'btncancelarhorarios
    '
    Me.btncancelarhorarios.BackColor = System.Drawing.Color.Silver
    Me.btncancelarhorarios.Location = New System.Drawing.Point(636, 23)
    Me.btncancelarhorarios.Name = "btncancelarhorarios"
    Me.btncancelarhorarios.Size = New System.Drawing.Size(126, 23)
    Me.btncancelarhorarios.TabIndex = 173
    Me.btncancelarhorarios.Text = "Ca&ncelar Edición"
    Me.btncancelarhorarios.UseVisualStyleBackColor = False
    '
    'Button10
    '
    Me.Button10.Location = New System.Drawing.Point(609, 433)
    Me.Button10.Name = "Button10"
    Me.Button10.Size = New System.Drawing.Size(75, 23)
    Me.Button10.TabIndex = 172
    Me.Button10.Text = "Nuevo..."
    Me.Button10.UseVisualStyleBackColor = True
    '
    'Label100
    '
    Me.Label100.AutoSize = True
    Me.Label100.Location = New System.Drawing.Point(432, 438)
    Me.Label100.Name = "Label100"
    Me.Label100.Size = New System.Drawing.Size(65, 13)
    Me.Label100.TabIndex = 171
    Me.Label100.Text = "Sin Cambios"
    '
    'Label101
    '
    Me.Label101.AutoSize = True
    Me.Label101.Location = New System.Drawing.Point(344, 438)
    Me.Label101.Name = "Label101"
    Me.Label101.Size = New System.Drawing.Size(59, 13)
    Me.Label101.TabIndex = 170
    Me.Label101.Text = "Modificado"
    '
    'Label102
    '
    Me.Label102.AutoSize = True
    Me.Label102.Location = New System.Drawing.Point(253, 437)
    Me.Label102.Name = "Label102"
    Me.Label102.Size = New System.Drawing.Size(71, 13)
    Me.Label102.TabIndex = 169
    Me.Label102.Text = "Deshabilitado"
    '
    'Label103
    '
    Me.Label103.AutoSize = True
    Me.Label103.Location = New System.Drawing.Point(193, 436)
    Me.Label103.Name = "Label103"
    Me.Label103.Size = New System.Drawing.Size(39, 13)
    Me.Label103.TabIndex = 168
    Me.Label103.Text = "Nuevo"
    '
    'TextBox18
    '
    Me.TextBox18.BackColor = System.Drawing.Color.Blue
    Me.TextBox18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.TextBox18.Location = New System.Drawing.Point(421, 433)
    Me.TextBox18.Name = "TextBox18"
    Me.TextBox18.Size = New System.Drawing.Size(10, 20)
    Me.TextBox18.TabIndex = 167
    '
    'TextBox19
    '
    Me.TextBox19.BackColor = System.Drawing.Color.Yellow
    Me.TextBox19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.TextBox19.Location = New System.Drawing.Point(332, 433)
    Me.TextBox19.Name = "TextBox19"
    Me.TextBox19.Size = New System.Drawing.Size(10, 20)
    Me.TextBox19.TabIndex = 166
    '
    'TextBox20
    '
    Me.TextBox20.BackColor = System.Drawing.Color.Red
    Me.TextBox20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.TextBox20.Location = New System.Drawing.Point(242, 432)
    Me.TextBox20.Name = "TextBox20"
    Me.TextBox20.Size = New System.Drawing.Size(10, 20)
    Me.TextBox20.TabIndex = 165
    '
    'TextBox21
    '
    Me.TextBox21.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
    Me.TextBox21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.TextBox21.Location = New System.Drawing.Point(183, 432)
    Me.TextBox21.Name = "TextBox21"
    Me.TextBox21.Size = New System.Drawing.Size(10, 20)
    Me.TextBox21.TabIndex = 164
    '
    'btnDelHorarioHP
    '
    Me.btnDelHorarioHP.Location = New System.Drawing.Point(686, 432)
    Me.btnDelHorarioHP.Name = "btnDelHorarioHP"
    Me.btnDelHorarioHP.Size = New System.Drawing.Size(146, 25)
    Me.btnDelHorarioHP.TabIndex = 116
    Me.btnDelHorarioHP.Text = "&Deshabilitar seleccionados"
    Me.btnDelHorarioHP.UseVisualStyleBackColor = True
    '
    'tablaHP
    '
    Me.tablaHP.AllowUserToAddRows = False
    Me.tablaHP.AllowUserToDeleteRows = False
    DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.tablaHP.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
    Me.tablaHP.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
    DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
    Me.tablaHP.DefaultCellStyle = DataGridViewCellStyle3
    Me.tablaHP.Location = New System.Drawing.Point(7, 81)
    Me.tablaHP.Name = "tablaHP"
    DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.tablaHP.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
    Me.tablaHP.RowHeadersVisible = False
    Me.tablaHP.Size = New System.Drawing.Size(842, 345)
    Me.tablaHP.TabIndex = 115
    '
    'btnAgregarHorarioHP
    '
    Me.btnAgregarHorarioHP.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.btnAgregarHorarioHP.Location = New System.Drawing.Point(636, 48)
    Me.btnAgregarHorarioHP.Name = "btnAgregarHorarioHP"
    Me.btnAgregarHorarioHP.Size = New System.Drawing.Size(126, 23)
    Me.btnAgregarHorarioHP.TabIndex = 114
    Me.btnAgregarHorarioHP.Text = "G&uardar Horario"
    Me.btnAgregarHorarioHP.UseVisualStyleBackColor = False
    '
    'txtToleranciaHP
    '
    Me.txtToleranciaHP.Location = New System.Drawing.Point(396, 51)
    Me.txtToleranciaHP.Name = "txtToleranciaHP"
    Me.txtToleranciaHP.Size = New System.Drawing.Size(56, 20)
    Me.txtToleranciaHP.TabIndex = 113
    Me.txtToleranciaHP.Text = "15"
    '
    'dtdesdeHP
    '
    Me.dtdesdeHP.CustomFormat = "HH:mm"
    Me.dtdesdeHP.Format = System.Windows.Forms.DateTimePickerFormat.Custom
    Me.dtdesdeHP.Location = New System.Drawing.Point(134, 52)
    Me.dtdesdeHP.Name = "dtdesdeHP"
    Me.dtdesdeHP.ShowUpDown = True
    Me.dtdesdeHP.Size = New System.Drawing.Size(54, 20)
    Me.dtdesdeHP.TabIndex = 111
    Me.dtdesdeHP.Value = New Date(2012, 1, 6, 0, 0, 0, 0)
    '
    'cmbDiaHP
    '
    Me.cmbDiaHP.FormattingEnabled = True
    Me.cmbDiaHP.Items.AddRange(New Object() {"Lu-Vi", "Sa,Do", "Lu-Do", "Do", "Lu", "Ma", "Mi", "Ju", "Vi", "Sa", "Feriado", "Dia especial"})
    Me.cmbDiaHP.Location = New System.Drawing.Point(45, 51)
    Me.cmbDiaHP.Name = "cmbDiaHP"
    Me.cmbDiaHP.Size = New System.Drawing.Size(65, 21)
    Me.cmbDiaHP.TabIndex = 108
    Me.cmbDiaHP.Text = "Lu"
    '
    'Label69
    '
    Me.Label69.AutoSize = True
    Me.Label69.Location = New System.Drawing.Point(390, 35)
    Me.Label69.Name = "Label69"
    Me.Label69.Size = New System.Drawing.Size(60, 13)
    Me.Label69.TabIndex = 96
    Me.Label69.Text = "Tolerancia:"
    '
    'Label68
    '
    Me.Label68.AutoSize = True
    Me.Label68.Location = New System.Drawing.Point(192, 36)
    Me.Label68.Name = "Label68"
    Me.Label68.Size = New System.Drawing.Size(38, 13)
    Me.Label68.TabIndex = 95
    Me.Label68.Text = "Horas:"
    '
    'Label67
    '
    Me.Label67.AutoSize = True
    Me.Label67.Location = New System.Drawing.Point(133, 35)
    Me.Label67.Name = "Label67"
    Me.Label67.Size = New System.Drawing.Size(41, 13)
    Me.Label67.TabIndex = 94
    Me.Label67.Text = "Desde:"
    '
    'Label66
    '
    Me.Label66.AutoSize = True
    Me.Label66.Location = New System.Drawing.Point(42, 35)
    Me.Label66.Name = "Label66"
    Me.Label66.Size = New System.Drawing.Size(26, 13)
    Me.Label66.TabIndex = 93
    Me.Label66.Text = "Dia:"
    '
    'btnSalir
    '
    Me.btnSalir.Location = New System.Drawing.Point(863, 422)
    Me.btnSalir.Name = "btnSalir"
    Me.btnSalir.Size = New System.Drawing.Size(75, 23)
    Me.btnSalir.TabIndex = 6
    Me.btnSalir.Text = "&Salir -->"
    Me.btnSalir.UseVisualStyleBackColor = True
    '
    'btnCancelar
    '
    Me.btnCancelar.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
    Me.btnCancelar.Location = New System.Drawing.Point(865, 378)
    Me.btnCancelar.Name = "btnCancelar"
    Me.btnCancelar.Size = New System.Drawing.Size(75, 23)
    Me.btnCancelar.TabIndex = 5
    Me.btnCancelar.Text = "&Cancelar"
    Me.btnCancelar.UseVisualStyleBackColor = False
    '
    'btnGuardarCuenta
    '
    Me.btnGuardarCuenta.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
    Me.btnGuardarCuenta.Location = New System.Drawing.Point(865, 334)
    Me.btnGuardarCuenta.Name = "btnGuardarCuenta"
    Me.btnGuardarCuenta.Size = New System.Drawing.Size(75, 23)
    Me.btnGuardarCuenta.TabIndex = 4
    Me.btnGuardarCuenta.Text = "&Grabar"
    Me.btnGuardarCuenta.UseVisualStyleBackColor = False
    '
    'Label76
    '
    Me.Label76.AutoSize = True
    Me.Label76.Location = New System.Drawing.Point(863, 62)
    Me.Label76.Name = "Label76"
    Me.Label76.Size = New System.Drawing.Size(82, 13)
    Me.Label76.TabIndex = 7
    Me.Label76.Text = "Minorista Actual"
    '
    'minorista_actual
    '
    Me.minorista_actual.AutoSize = True
    Me.minorista_actual.Location = New System.Drawing.Point(863, 85)
    Me.minorista_actual.Name = "minorista_actual"
    Me.minorista_actual.Size = New System.Drawing.Size(82, 13)
    Me.minorista_actual.TabIndex = 8
    Me.minorista_actual.Text = "Minorista Actual"
    '
    'tmpHorarios
    '
    Me.tmpHorarios.AllowUserToAddRows = False
    Me.tmpHorarios.AllowUserToDeleteRows = False
    Me.tmpHorarios.AllowUserToResizeColumns = False
    Me.tmpHorarios.AllowUserToResizeRows = False
    DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.tmpHorarios.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
    Me.tmpHorarios.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Window
    DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
    Me.tmpHorarios.DefaultCellStyle = DataGridViewCellStyle13
    Me.tmpHorarios.Location = New System.Drawing.Point(867, 161)
    Me.tmpHorarios.Name = "tmpHorarios"
    DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.tmpHorarios.RowHeadersDefaultCellStyle = DataGridViewCellStyle14
    Me.tmpHorarios.Size = New System.Drawing.Size(73, 100)
    Me.tmpHorarios.TabIndex = 9
    Me.tmpHorarios.Visible = False
    '
    'ContextMenuStrip1
    '
    Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
    Me.ContextMenuStrip1.Size = New System.Drawing.Size(61, 4)
    '
    'Timer_confirmacion_sms
    '
    Me.Timer_confirmacion_sms.Interval = 2000
    '
    'Button15
    '
    Me.Button15.Location = New System.Drawing.Point(861, 3)
    Me.Button15.Name = "Button15"
    Me.Button15.Size = New System.Drawing.Size(92, 23)
    Me.Button15.TabIndex = 185
    Me.Button15.Text = "Base"
    Me.Button15.UseVisualStyleBackColor = False
    Me.Button15.Visible = False
    '
    'frmAltadeCuentas
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(954, 699)
    Me.Controls.Add(Me.tmpHorarios)
    Me.Controls.Add(Me.minorista_actual)
    Me.Controls.Add(Me.Button15)
    Me.Controls.Add(Me.Label76)
    Me.Controls.Add(Me.btnSalir)
    Me.Controls.Add(Me.btnCancelar)
    Me.Controls.Add(Me.btnGuardarCuenta)
    Me.Controls.Add(Me.sstab2)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Name = "frmAltadeCuentas"
    Me.Text = "Alta y Modificación de cuentas"
    Me.sstab2.ResumeLayout(False)
    Me.SSTab1.ResumeLayout(False)
    Me.Panel1.ResumeLayout(False)
    Me.Panel1.PerformLayout()
    Me.GroupBox2.ResumeLayout(False)
    Me.GroupBox2.PerformLayout()
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    CType(Me.tablanotas, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GroupBox3.ResumeLayout(False)
    Me.GroupBox3.PerformLayout()
    CType(Me.tablaComentariosHistorico, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.historico, System.ComponentModel.ISupportInitialize).EndInit()
    Me.TabPage2.ResumeLayout(False)
    Me.TabPage2.PerformLayout()
    Me.GroupBox7.ResumeLayout(False)
    Me.GroupBox7.PerformLayout()
    CType(Me.tablaContactos, System.ComponentModel.ISupportInitialize).EndInit()
    Me.TabPage1.ResumeLayout(False)
    Me.TabPage1.PerformLayout()
    CType(Me.tablaZonas, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GroupBox9.ResumeLayout(False)
    Me.GroupBox9.PerformLayout()
    Me.Panel2.ResumeLayout(False)
    Me.Panel2.PerformLayout()
    Me.GroupBox4.ResumeLayout(False)
    Me.GroupBox4.PerformLayout()
    Me.TabPage3.ResumeLayout(False)
    Me.TabPage3.PerformLayout()
    CType(Me.muestra_horarios_usuarios, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.tablaUsuarios, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Panel3.ResumeLayout(False)
    Me.Panel3.PerformLayout()
    CType(Me.tablaHorarios, System.ComponentModel.ISupportInitialize).EndInit()
    Me.TabPage4.ResumeLayout(False)
    Me.TabPage4.PerformLayout()
    Me.GroupBox6.ResumeLayout(False)
    Me.GroupBox6.PerformLayout()
    CType(Me.Grilla_prueba_senal, System.ComponentModel.ISupportInitialize).EndInit()
    Me.grupo33.ResumeLayout(False)
    Me.grupo33.PerformLayout()
    CType(Me.Grilla_senales, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Plano_ubicacion.ResumeLayout(False)
    Me.Plano_ubicacion.PerformLayout()
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Plano_zonas, System.ComponentModel.ISupportInitialize).EndInit()
    Me.TabPage6.ResumeLayout(False)
    Me.TabPage6.PerformLayout()
    CType(Me.muestra_horarios, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GroupBox8.ResumeLayout(False)
    Me.GroupBox8.PerformLayout()
    CType(Me.tablaHP, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.tmpHorarios, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub

End Class
