Partial Class frmModifServiciosTecnicos
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmModifServiciosTecnicos))
        Me.Frame23 = New System.Windows.Forms.GroupBox()
        Me.cmbEstado = New System.Windows.Forms.ComboBox()
        Me.Txtposterga = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbMinorista = New System.Windows.Forms.ComboBox()
        Me.tabla_service = New System.Windows.Forms.DataGridView()
        Me.MENSAJES = New System.Windows.Forms.TextBox()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.cmbfiltro = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.estado = New System.Windows.Forms.TextBox()
        Me.imprime = New System.Windows.Forms.Button()
        Me.Txtultimoleido = New System.Windows.Forms.TextBox()
        Me.Txtcod_service = New System.Windows.Forms.TextBox()
        Me.cmdBorra = New System.Windows.Forms.Button()
        Me.cmdnuevoservice = New System.Windows.Forms.Button()
        Me.Cmdgrabaservice = New System.Windows.Forms.Button()
        Me.cmdmodificaservice = New System.Windows.Forms.Button()
        Me.CmdBuscaServicio = New System.Windows.Forms.Button()
        Me.cuenta_buscar = New System.Windows.Forms.TextBox()
        Me._Label20_20 = New System.Windows.Forms.Label()
        Me._Label20_14 = New System.Windows.Forms.Label()
        Me.txtobservaciones = New System.Windows.Forms.TextBox()
        Me.Txtimporte = New System.Windows.Forms.TextBox()
        Me.txtfactura = New System.Windows.Forms.TextBox()
        Me.Txtfecha_ultimo_serv = New System.Windows.Forms.TextBox()
        Me.Txtserv_tec_incluido = New System.Windows.Forms.TextBox()
        Me.Txtfecha_garantia = New System.Windows.Forms.TextBox()
        Me.Txtprioridad = New System.Windows.Forms.TextBox()
        Me.Txtzona_modo = New System.Windows.Forms.TextBox()
        Me.Txtdispositivo = New System.Windows.Forms.TextBox()
        Me.Txtcod_tipo_falla = New System.Windows.Forms.TextBox()
        Me.Txtcod_tipo_service = New System.Windows.Forms.TextBox()
        Me.txtfechaposterga = New System.Windows.Forms.TextBox()
        Me.Txtresultado = New System.Windows.Forms.TextBox()
        Me.Txthora_atendido = New System.Windows.Forms.TextBox()
        Me.Txtfecha_atendido = New System.Windows.Forms.TextBox()
        Me.Txthora_pedido = New System.Windows.Forms.TextBox()
        Me.Txtfecha_pedido = New System.Windows.Forms.TextBox()
        Me.Txtauto_solicitado = New System.Windows.Forms.TextBox()
        Me.txtfechaterminado = New System.Windows.Forms.TextBox()
        Me.TxtMateriales = New System.Windows.Forms.TextBox()
        Me.Txtmanodeobra = New System.Windows.Forms.TextBox()
        Me.Txtcod_Tecnico = New System.Windows.Forms.TextBox()
        Me.Txtmotivo_alta = New System.Windows.Forms.TextBox()
        Me.Txtmotivo_baja = New System.Windows.Forms.TextBox()
        Me.txtcod_comercial = New System.Windows.Forms.TextBox()
        Me._Label20_13 = New System.Windows.Forms.Label()
        Me._Label20_12 = New System.Windows.Forms.Label()
        Me._Label20_10 = New System.Windows.Forms.Label()
        Me._Label20_9 = New System.Windows.Forms.Label()
        Me._Label20_8 = New System.Windows.Forms.Label()
        Me._Label20_7 = New System.Windows.Forms.Label()
        Me._Label20_6 = New System.Windows.Forms.Label()
        Me._Label20_5 = New System.Windows.Forms.Label()
        Me._Label20_4 = New System.Windows.Forms.Label()
        Me._Label20_3 = New System.Windows.Forms.Label()
        Me._Label20_2 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me._Label20_0 = New System.Windows.Forms.Label()
        Me._Label20_1 = New System.Windows.Forms.Label()
        Me._Label20_11 = New System.Windows.Forms.Label()
        Me._Label20_16 = New System.Windows.Forms.Label()
        Me._Label20_17 = New System.Windows.Forms.Label()
        Me._Label20_18 = New System.Windows.Forms.Label()
        Me._Label20_19 = New System.Windows.Forms.Label()
        Me._Label20_21 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbGrupo = New System.Windows.Forms.ComboBox()
        Me.txtCodCuenta = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbTipoCuenta = New System.Windows.Forms.ComboBox()
        Me.cmbTipoAlarma = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.txtTelefono = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtApellido = New System.Windows.Forms.TextBox()
        Me.txtMail = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtDireccion = New System.Windows.Forms.TextBox()
        Me.txtLocalidad = New System.Windows.Forms.TextBox()
        Me.txtCodPostal = New System.Windows.Forms.TextBox()
        Me.txtProvincia = New System.Windows.Forms.TextBox()
        Me.txtPais = New System.Windows.Forms.TextBox()
        Me.txtcod_instalador = New System.Windows.Forms.TextBox()
        Me.txtcod_estado_service = New System.Windows.Forms.TextBox()
        Me.txtBarrio = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Minorista_actual = New System.Windows.Forms.Label()
        Me.audit = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Frame23.SuspendLayout()
        CType(Me.tabla_service, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame23
        '
        Me.Frame23.BackColor = System.Drawing.SystemColors.Control
        Me.Frame23.Controls.Add(Me.cmbEstado)
        Me.Frame23.Controls.Add(Me.Txtposterga)
        Me.Frame23.Controls.Add(Me.Label2)
        Me.Frame23.Controls.Add(Me.cmbMinorista)
        Me.Frame23.Controls.Add(Me.tabla_service)
        Me.Frame23.Controls.Add(Me.MENSAJES)
        Me.Frame23.Controls.Add(Me.Frame4)
        Me.Frame23.Controls.Add(Me.txtobservaciones)
        Me.Frame23.Controls.Add(Me.Txtimporte)
        Me.Frame23.Controls.Add(Me.txtfactura)
        Me.Frame23.Controls.Add(Me.Txtfecha_ultimo_serv)
        Me.Frame23.Controls.Add(Me.Txtserv_tec_incluido)
        Me.Frame23.Controls.Add(Me.Txtfecha_garantia)
        Me.Frame23.Controls.Add(Me.Txtprioridad)
        Me.Frame23.Controls.Add(Me.Txtzona_modo)
        Me.Frame23.Controls.Add(Me.Txtdispositivo)
        Me.Frame23.Controls.Add(Me.Txtcod_tipo_falla)
        Me.Frame23.Controls.Add(Me.Txtcod_tipo_service)
        Me.Frame23.Controls.Add(Me.txtfechaposterga)
        Me.Frame23.Controls.Add(Me.Txtresultado)
        Me.Frame23.Controls.Add(Me.Txthora_atendido)
        Me.Frame23.Controls.Add(Me.Txtfecha_atendido)
        Me.Frame23.Controls.Add(Me.Txthora_pedido)
        Me.Frame23.Controls.Add(Me.Txtfecha_pedido)
        Me.Frame23.Controls.Add(Me.Txtauto_solicitado)
        Me.Frame23.Controls.Add(Me.txtfechaterminado)
        Me.Frame23.Controls.Add(Me.TxtMateriales)
        Me.Frame23.Controls.Add(Me.Txtmanodeobra)
        Me.Frame23.Controls.Add(Me.Txtcod_Tecnico)
        Me.Frame23.Controls.Add(Me.Txtmotivo_alta)
        Me.Frame23.Controls.Add(Me.Txtmotivo_baja)
        Me.Frame23.Controls.Add(Me.txtcod_comercial)
        Me.Frame23.Controls.Add(Me._Label20_13)
        Me.Frame23.Controls.Add(Me._Label20_12)
        Me.Frame23.Controls.Add(Me._Label20_10)
        Me.Frame23.Controls.Add(Me._Label20_9)
        Me.Frame23.Controls.Add(Me._Label20_8)
        Me.Frame23.Controls.Add(Me._Label20_7)
        Me.Frame23.Controls.Add(Me._Label20_6)
        Me.Frame23.Controls.Add(Me._Label20_5)
        Me.Frame23.Controls.Add(Me._Label20_4)
        Me.Frame23.Controls.Add(Me._Label20_3)
        Me.Frame23.Controls.Add(Me._Label20_2)
        Me.Frame23.Controls.Add(Me.Label28)
        Me.Frame23.Controls.Add(Me.Label21)
        Me.Frame23.Controls.Add(Me.Label25)
        Me.Frame23.Controls.Add(Me.Label24)
        Me.Frame23.Controls.Add(Me.Label23)
        Me.Frame23.Controls.Add(Me.Label22)
        Me.Frame23.Controls.Add(Me.Label29)
        Me.Frame23.Controls.Add(Me._Label20_0)
        Me.Frame23.Controls.Add(Me._Label20_1)
        Me.Frame23.Controls.Add(Me._Label20_11)
        Me.Frame23.Controls.Add(Me._Label20_16)
        Me.Frame23.Controls.Add(Me._Label20_17)
        Me.Frame23.Controls.Add(Me._Label20_18)
        Me.Frame23.Controls.Add(Me._Label20_19)
        Me.Frame23.Controls.Add(Me._Label20_21)
        Me.Frame23.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.Frame23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame23.Location = New System.Drawing.Point(4, 7)
        Me.Frame23.Name = "Frame23"
        Me.Frame23.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame23.Size = New System.Drawing.Size(895, 390)
        Me.Frame23.TabIndex = 158
        Me.Frame23.TabStop = False
        Me.Frame23.Text = "Servicios Técnicos"
        '
        'cmbEstado
        '
        Me.cmbEstado.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbEstado.FormattingEnabled = True
        Me.cmbEstado.Location = New System.Drawing.Point(98, 348)
        Me.cmbEstado.Name = "cmbEstado"
        Me.cmbEstado.Size = New System.Drawing.Size(86, 21)
        Me.cmbEstado.TabIndex = 228
        '
        'Txtposterga
        '
        Me.Txtposterga.AcceptsReturn = True
        Me.Txtposterga.BackColor = System.Drawing.SystemColors.Window
        Me.Txtposterga.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txtposterga.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Txtposterga.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.Txtposterga.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txtposterga.Location = New System.Drawing.Point(13, 309)
        Me.Txtposterga.MaxLength = 0
        Me.Txtposterga.Name = "Txtposterga"
        Me.Txtposterga.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Txtposterga.Size = New System.Drawing.Size(73, 20)
        Me.Txtposterga.TabIndex = 172
        Me.Txtposterga.Text = "No"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(11, 293)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(71, 17)
        Me.Label2.TabIndex = 227
        Me.Label2.Text = "Postergado"
        '
        'cmbMinorista
        '
        Me.cmbMinorista.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbMinorista.FormattingEnabled = True
        Me.cmbMinorista.Location = New System.Drawing.Point(12, 27)
        Me.cmbMinorista.Name = "cmbMinorista"
        Me.cmbMinorista.Size = New System.Drawing.Size(73, 21)
        Me.cmbMinorista.TabIndex = 226
        '
        'tabla_service
        '
        Me.tabla_service.AllowUserToAddRows = False
        Me.tabla_service.AllowUserToDeleteRows = False
        Me.tabla_service.AllowUserToOrderColumns = True
        Me.tabla_service.AllowUserToResizeRows = False
        Me.tabla_service.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tabla_service.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tabla_service.Location = New System.Drawing.Point(309, 12)
        Me.tabla_service.Name = "tabla_service"
        Me.tabla_service.ReadOnly = True
        Me.tabla_service.RowHeadersVisible = False
        Me.tabla_service.RowTemplate.Height = 19
        Me.tabla_service.RowTemplate.ReadOnly = True
        Me.tabla_service.Size = New System.Drawing.Size(581, 285)
        Me.tabla_service.TabIndex = 0
        '
        'MENSAJES
        '
        Me.MENSAJES.AcceptsReturn = True
        Me.MENSAJES.BackColor = System.Drawing.SystemColors.Window
        Me.MENSAJES.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MENSAJES.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.MENSAJES.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.MENSAJES.ForeColor = System.Drawing.SystemColors.WindowText
        Me.MENSAJES.Location = New System.Drawing.Point(309, 351)
        Me.MENSAJES.MaxLength = 0
        Me.MENSAJES.Name = "MENSAJES"
        Me.MENSAJES.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MENSAJES.Size = New System.Drawing.Size(136, 20)
        Me.MENSAJES.TabIndex = 225
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.cmbfiltro)
        Me.Frame4.Controls.Add(Me.Label1)
        Me.Frame4.Controls.Add(Me.estado)
        Me.Frame4.Controls.Add(Me.imprime)
        Me.Frame4.Controls.Add(Me.Txtultimoleido)
        Me.Frame4.Controls.Add(Me.Txtcod_service)
        Me.Frame4.Controls.Add(Me.cmdBorra)
        Me.Frame4.Controls.Add(Me.cmdnuevoservice)
        Me.Frame4.Controls.Add(Me.Cmdgrabaservice)
        Me.Frame4.Controls.Add(Me.cmdmodificaservice)
        Me.Frame4.Controls.Add(Me.CmdBuscaServicio)
        Me.Frame4.Controls.Add(Me.cuenta_buscar)
        Me.Frame4.Controls.Add(Me._Label20_20)
        Me.Frame4.Controls.Add(Me._Label20_14)
        Me.Frame4.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(458, 296)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(435, 75)
        Me.Frame4.TabIndex = 214
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Buscar Cuenta y Servicio"
        '
        'cmbfiltro
        '
        Me.cmbfiltro.FormattingEnabled = True
        Me.cmbfiltro.Items.AddRange(New Object() {"NADA", "T", "P", "X", "C"})
        Me.cmbfiltro.Location = New System.Drawing.Point(106, 20)
        Me.cmbfiltro.Name = "cmbfiltro"
        Me.cmbfiltro.Size = New System.Drawing.Size(62, 21)
        Me.cmbfiltro.TabIndex = 228
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(120, 51)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 13)
        Me.Label1.TabIndex = 227
        Me.Label1.Text = "Estado"
        '
        'estado
        '
        Me.estado.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.estado.Location = New System.Drawing.Point(171, 48)
        Me.estado.Name = "estado"
        Me.estado.Size = New System.Drawing.Size(44, 20)
        Me.estado.TabIndex = 226
        Me.estado.Text = "ralrelix"
        '
        'imprime
        '
        Me.imprime.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.imprime.Location = New System.Drawing.Point(221, 46)
        Me.imprime.Name = "imprime"
        Me.imprime.Size = New System.Drawing.Size(75, 23)
        Me.imprime.TabIndex = 225
        Me.imprime.Text = "Imprime"
        Me.imprime.UseVisualStyleBackColor = False
        '
        'Txtultimoleido
        '
        Me.Txtultimoleido.AcceptsReturn = True
        Me.Txtultimoleido.BackColor = System.Drawing.SystemColors.Window
        Me.Txtultimoleido.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txtultimoleido.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Txtultimoleido.Enabled = False
        Me.Txtultimoleido.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txtultimoleido.Location = New System.Drawing.Point(51, 20)
        Me.Txtultimoleido.MaxLength = 0
        Me.Txtultimoleido.Name = "Txtultimoleido"
        Me.Txtultimoleido.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Txtultimoleido.Size = New System.Drawing.Size(49, 20)
        Me.Txtultimoleido.TabIndex = 223
        '
        'Txtcod_service
        '
        Me.Txtcod_service.AcceptsReturn = True
        Me.Txtcod_service.BackColor = System.Drawing.SystemColors.Window
        Me.Txtcod_service.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txtcod_service.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Txtcod_service.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txtcod_service.Location = New System.Drawing.Point(51, 49)
        Me.Txtcod_service.MaxLength = 0
        Me.Txtcod_service.Name = "Txtcod_service"
        Me.Txtcod_service.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Txtcod_service.Size = New System.Drawing.Size(49, 20)
        Me.Txtcod_service.TabIndex = 221
        '
        'cmdBorra
        '
        Me.cmdBorra.BackColor = System.Drawing.Color.DarkRed
        Me.cmdBorra.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBorra.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBorra.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.cmdBorra.ForeColor = System.Drawing.Color.White
        Me.cmdBorra.Location = New System.Drawing.Point(361, 41)
        Me.cmdBorra.Margin = New System.Windows.Forms.Padding(1)
        Me.cmdBorra.Name = "cmdBorra"
        Me.cmdBorra.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdBorra.Size = New System.Drawing.Size(65, 28)
        Me.cmdBorra.TabIndex = 220
        Me.cmdBorra.Text = "Borra"
        Me.cmdBorra.UseVisualStyleBackColor = False
        '
        'cmdnuevoservice
        '
        Me.cmdnuevoservice.BackColor = System.Drawing.Color.CadetBlue
        Me.cmdnuevoservice.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdnuevoservice.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdnuevoservice.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.cmdnuevoservice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdnuevoservice.Location = New System.Drawing.Point(300, 11)
        Me.cmdnuevoservice.Margin = New System.Windows.Forms.Padding(1)
        Me.cmdnuevoservice.Name = "cmdnuevoservice"
        Me.cmdnuevoservice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdnuevoservice.Size = New System.Drawing.Size(59, 27)
        Me.cmdnuevoservice.TabIndex = 219
        Me.cmdnuevoservice.Text = "Nuevo"
        Me.cmdnuevoservice.UseVisualStyleBackColor = False
        '
        'Cmdgrabaservice
        '
        Me.Cmdgrabaservice.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Cmdgrabaservice.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cmdgrabaservice.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmdgrabaservice.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.Cmdgrabaservice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cmdgrabaservice.Location = New System.Drawing.Point(361, 11)
        Me.Cmdgrabaservice.Margin = New System.Windows.Forms.Padding(1)
        Me.Cmdgrabaservice.Name = "Cmdgrabaservice"
        Me.Cmdgrabaservice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cmdgrabaservice.Size = New System.Drawing.Size(65, 27)
        Me.Cmdgrabaservice.TabIndex = 218
        Me.Cmdgrabaservice.Text = "Graba"
        Me.Cmdgrabaservice.UseVisualStyleBackColor = False
        '
        'cmdmodificaservice
        '
        Me.cmdmodificaservice.BackColor = System.Drawing.Color.Yellow
        Me.cmdmodificaservice.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdmodificaservice.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdmodificaservice.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.cmdmodificaservice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdmodificaservice.Location = New System.Drawing.Point(300, 41)
        Me.cmdmodificaservice.Margin = New System.Windows.Forms.Padding(1)
        Me.cmdmodificaservice.Name = "cmdmodificaservice"
        Me.cmdmodificaservice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdmodificaservice.Size = New System.Drawing.Size(59, 27)
        Me.cmdmodificaservice.TabIndex = 217
        Me.cmdmodificaservice.Text = "Leer"
        Me.cmdmodificaservice.UseVisualStyleBackColor = False
        '
        'CmdBuscaServicio
        '
        Me.CmdBuscaServicio.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CmdBuscaServicio.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdBuscaServicio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdBuscaServicio.Location = New System.Drawing.Point(234, 19)
        Me.CmdBuscaServicio.Name = "CmdBuscaServicio"
        Me.CmdBuscaServicio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdBuscaServicio.Size = New System.Drawing.Size(62, 25)
        Me.CmdBuscaServicio.TabIndex = 216
        Me.CmdBuscaServicio.Text = "Busca"
        Me.CmdBuscaServicio.UseVisualStyleBackColor = False
        '
        'cuenta_buscar
        '
        Me.cuenta_buscar.AcceptsReturn = True
        Me.cuenta_buscar.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.cuenta_buscar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cuenta_buscar.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.cuenta_buscar.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cuenta_buscar.Location = New System.Drawing.Point(171, 20)
        Me.cuenta_buscar.MaxLength = 0
        Me.cuenta_buscar.Name = "cuenta_buscar"
        Me.cuenta_buscar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cuenta_buscar.Size = New System.Drawing.Size(66, 20)
        Me.cuenta_buscar.TabIndex = 215
        '
        '_Label20_20
        '
        Me._Label20_20.BackColor = System.Drawing.SystemColors.Control
        Me._Label20_20.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label20_20.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label20_20.Location = New System.Drawing.Point(4, 22)
        Me._Label20_20.Name = "_Label20_20"
        Me._Label20_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label20_20.Size = New System.Drawing.Size(48, 15)
        Me._Label20_20.TabIndex = 224
        Me._Label20_20.Text = "Último"
        '
        '_Label20_14
        '
        Me._Label20_14.BackColor = System.Drawing.SystemColors.Control
        Me._Label20_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label20_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label20_14.Location = New System.Drawing.Point(9, 54)
        Me._Label20_14.Name = "_Label20_14"
        Me._Label20_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label20_14.Size = New System.Drawing.Size(45, 21)
        Me._Label20_14.TabIndex = 222
        Me._Label20_14.Text = "Cód."
        '
        'txtobservaciones
        '
        Me.txtobservaciones.AcceptsReturn = True
        Me.txtobservaciones.BackColor = System.Drawing.SystemColors.Window
        Me.txtobservaciones.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtobservaciones.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtobservaciones.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.txtobservaciones.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtobservaciones.Location = New System.Drawing.Point(309, 303)
        Me.txtobservaciones.MaxLength = 0
        Me.txtobservaciones.Multiline = True
        Me.txtobservaciones.Name = "txtobservaciones"
        Me.txtobservaciones.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtobservaciones.Size = New System.Drawing.Size(135, 42)
        Me.txtobservaciones.TabIndex = 213
        Me.txtobservaciones.Text = "Observaciones"
        '
        'Txtimporte
        '
        Me.Txtimporte.AcceptsReturn = True
        Me.Txtimporte.BackColor = System.Drawing.SystemColors.Window
        Me.Txtimporte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txtimporte.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Txtimporte.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.Txtimporte.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txtimporte.Location = New System.Drawing.Point(196, 146)
        Me.Txtimporte.MaxLength = 0
        Me.Txtimporte.Name = "Txtimporte"
        Me.Txtimporte.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Txtimporte.Size = New System.Drawing.Size(105, 20)
        Me.Txtimporte.TabIndex = 184
        Me.Txtimporte.Text = "0,00"
        Me.Txtimporte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtfactura
        '
        Me.txtfactura.AcceptsReturn = True
        Me.txtfactura.BackColor = System.Drawing.SystemColors.Window
        Me.txtfactura.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtfactura.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtfactura.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.txtfactura.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtfactura.Location = New System.Drawing.Point(195, 106)
        Me.txtfactura.MaxLength = 0
        Me.txtfactura.Name = "txtfactura"
        Me.txtfactura.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtfactura.Size = New System.Drawing.Size(105, 20)
        Me.txtfactura.TabIndex = 183
        Me.txtfactura.Text = "000-00000000"
        Me.txtfactura.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txtfecha_ultimo_serv
        '
        Me.Txtfecha_ultimo_serv.AcceptsReturn = True
        Me.Txtfecha_ultimo_serv.BackColor = System.Drawing.SystemColors.Window
        Me.Txtfecha_ultimo_serv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txtfecha_ultimo_serv.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Txtfecha_ultimo_serv.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.Txtfecha_ultimo_serv.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txtfecha_ultimo_serv.Location = New System.Drawing.Point(97, 309)
        Me.Txtfecha_ultimo_serv.MaxLength = 0
        Me.Txtfecha_ultimo_serv.Name = "Txtfecha_ultimo_serv"
        Me.Txtfecha_ultimo_serv.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Txtfecha_ultimo_serv.Size = New System.Drawing.Size(89, 20)
        Me.Txtfecha_ultimo_serv.TabIndex = 181
        Me.Txtfecha_ultimo_serv.Text = "AAAA-MM-DD"
        '
        'Txtserv_tec_incluido
        '
        Me.Txtserv_tec_incluido.AcceptsReturn = True
        Me.Txtserv_tec_incluido.BackColor = System.Drawing.SystemColors.Window
        Me.Txtserv_tec_incluido.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txtserv_tec_incluido.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Txtserv_tec_incluido.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.Txtserv_tec_incluido.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txtserv_tec_incluido.Location = New System.Drawing.Point(95, 268)
        Me.Txtserv_tec_incluido.MaxLength = 0
        Me.Txtserv_tec_incluido.Name = "Txtserv_tec_incluido"
        Me.Txtserv_tec_incluido.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Txtserv_tec_incluido.Size = New System.Drawing.Size(89, 20)
        Me.Txtserv_tec_incluido.TabIndex = 180
        Me.Txtserv_tec_incluido.Text = "No"
        '
        'Txtfecha_garantia
        '
        Me.Txtfecha_garantia.AcceptsReturn = True
        Me.Txtfecha_garantia.BackColor = System.Drawing.SystemColors.Window
        Me.Txtfecha_garantia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txtfecha_garantia.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Txtfecha_garantia.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.Txtfecha_garantia.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txtfecha_garantia.Location = New System.Drawing.Point(95, 228)
        Me.Txtfecha_garantia.MaxLength = 0
        Me.Txtfecha_garantia.Name = "Txtfecha_garantia"
        Me.Txtfecha_garantia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Txtfecha_garantia.Size = New System.Drawing.Size(89, 20)
        Me.Txtfecha_garantia.TabIndex = 179
        Me.Txtfecha_garantia.Text = "AAAA-MM-DD"
        '
        'Txtprioridad
        '
        Me.Txtprioridad.AcceptsReturn = True
        Me.Txtprioridad.BackColor = System.Drawing.SystemColors.Window
        Me.Txtprioridad.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txtprioridad.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Txtprioridad.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.Txtprioridad.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txtprioridad.Location = New System.Drawing.Point(95, 188)
        Me.Txtprioridad.MaxLength = 0
        Me.Txtprioridad.Name = "Txtprioridad"
        Me.Txtprioridad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Txtprioridad.Size = New System.Drawing.Size(89, 20)
        Me.Txtprioridad.TabIndex = 178
        Me.Txtprioridad.Text = "0"
        '
        'Txtzona_modo
        '
        Me.Txtzona_modo.AcceptsReturn = True
        Me.Txtzona_modo.BackColor = System.Drawing.SystemColors.Window
        Me.Txtzona_modo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txtzona_modo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Txtzona_modo.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.Txtzona_modo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txtzona_modo.Location = New System.Drawing.Point(95, 148)
        Me.Txtzona_modo.MaxLength = 0
        Me.Txtzona_modo.Name = "Txtzona_modo"
        Me.Txtzona_modo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Txtzona_modo.Size = New System.Drawing.Size(89, 20)
        Me.Txtzona_modo.TabIndex = 177
        Me.Txtzona_modo.Text = "0"
        '
        'Txtdispositivo
        '
        Me.Txtdispositivo.AcceptsReturn = True
        Me.Txtdispositivo.BackColor = System.Drawing.SystemColors.Window
        Me.Txtdispositivo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txtdispositivo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Txtdispositivo.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.Txtdispositivo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txtdispositivo.Location = New System.Drawing.Point(95, 108)
        Me.Txtdispositivo.MaxLength = 0
        Me.Txtdispositivo.Name = "Txtdispositivo"
        Me.Txtdispositivo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Txtdispositivo.Size = New System.Drawing.Size(89, 20)
        Me.Txtdispositivo.TabIndex = 176
        Me.Txtdispositivo.Text = "0"
        '
        'Txtcod_tipo_falla
        '
        Me.Txtcod_tipo_falla.AcceptsReturn = True
        Me.Txtcod_tipo_falla.BackColor = System.Drawing.SystemColors.Window
        Me.Txtcod_tipo_falla.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txtcod_tipo_falla.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Txtcod_tipo_falla.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.Txtcod_tipo_falla.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txtcod_tipo_falla.Location = New System.Drawing.Point(95, 68)
        Me.Txtcod_tipo_falla.MaxLength = 0
        Me.Txtcod_tipo_falla.Name = "Txtcod_tipo_falla"
        Me.Txtcod_tipo_falla.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Txtcod_tipo_falla.Size = New System.Drawing.Size(89, 20)
        Me.Txtcod_tipo_falla.TabIndex = 175
        Me.Txtcod_tipo_falla.Text = "0"
        '
        'Txtcod_tipo_service
        '
        Me.Txtcod_tipo_service.AcceptsReturn = True
        Me.Txtcod_tipo_service.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.Txtcod_tipo_service.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txtcod_tipo_service.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Txtcod_tipo_service.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.Txtcod_tipo_service.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txtcod_tipo_service.Location = New System.Drawing.Point(95, 28)
        Me.Txtcod_tipo_service.MaxLength = 0
        Me.Txtcod_tipo_service.Name = "Txtcod_tipo_service"
        Me.Txtcod_tipo_service.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Txtcod_tipo_service.Size = New System.Drawing.Size(89, 20)
        Me.Txtcod_tipo_service.TabIndex = 174
        '
        'txtfechaposterga
        '
        Me.txtfechaposterga.AcceptsReturn = True
        Me.txtfechaposterga.BackColor = System.Drawing.SystemColors.Window
        Me.txtfechaposterga.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtfechaposterga.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtfechaposterga.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.txtfechaposterga.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtfechaposterga.Location = New System.Drawing.Point(15, 348)
        Me.txtfechaposterga.MaxLength = 0
        Me.txtfechaposterga.Name = "txtfechaposterga"
        Me.txtfechaposterga.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtfechaposterga.Size = New System.Drawing.Size(73, 20)
        Me.txtfechaposterga.TabIndex = 173
        Me.txtfechaposterga.Text = "AAAA-MM-DD"
        '
        'Txtresultado
        '
        Me.Txtresultado.AcceptsReturn = True
        Me.Txtresultado.BackColor = System.Drawing.SystemColors.Window
        Me.Txtresultado.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txtresultado.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Txtresultado.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.Txtresultado.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txtresultado.Location = New System.Drawing.Point(11, 268)
        Me.Txtresultado.MaxLength = 0
        Me.Txtresultado.Name = "Txtresultado"
        Me.Txtresultado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Txtresultado.Size = New System.Drawing.Size(73, 20)
        Me.Txtresultado.TabIndex = 171
        '
        'Txthora_atendido
        '
        Me.Txthora_atendido.AcceptsReturn = True
        Me.Txthora_atendido.BackColor = System.Drawing.SystemColors.Window
        Me.Txthora_atendido.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txthora_atendido.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Txthora_atendido.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.Txthora_atendido.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txthora_atendido.Location = New System.Drawing.Point(11, 228)
        Me.Txthora_atendido.MaxLength = 0
        Me.Txthora_atendido.Name = "Txthora_atendido"
        Me.Txthora_atendido.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Txthora_atendido.Size = New System.Drawing.Size(73, 20)
        Me.Txthora_atendido.TabIndex = 170
        Me.Txthora_atendido.Text = "00:00"
        '
        'Txtfecha_atendido
        '
        Me.Txtfecha_atendido.AcceptsReturn = True
        Me.Txtfecha_atendido.BackColor = System.Drawing.SystemColors.Window
        Me.Txtfecha_atendido.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txtfecha_atendido.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Txtfecha_atendido.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.Txtfecha_atendido.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txtfecha_atendido.Location = New System.Drawing.Point(11, 188)
        Me.Txtfecha_atendido.MaxLength = 0
        Me.Txtfecha_atendido.Name = "Txtfecha_atendido"
        Me.Txtfecha_atendido.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Txtfecha_atendido.Size = New System.Drawing.Size(73, 20)
        Me.Txtfecha_atendido.TabIndex = 169
        Me.Txtfecha_atendido.Text = "AAAA-MM-DD"
        '
        'Txthora_pedido
        '
        Me.Txthora_pedido.AcceptsReturn = True
        Me.Txthora_pedido.BackColor = System.Drawing.SystemColors.Window
        Me.Txthora_pedido.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txthora_pedido.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Txthora_pedido.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.Txthora_pedido.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txthora_pedido.Location = New System.Drawing.Point(11, 148)
        Me.Txthora_pedido.MaxLength = 0
        Me.Txthora_pedido.Name = "Txthora_pedido"
        Me.Txthora_pedido.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Txthora_pedido.Size = New System.Drawing.Size(73, 20)
        Me.Txthora_pedido.TabIndex = 168
        Me.Txthora_pedido.Text = "00:00"
        '
        'Txtfecha_pedido
        '
        Me.Txtfecha_pedido.AcceptsReturn = True
        Me.Txtfecha_pedido.BackColor = System.Drawing.SystemColors.Window
        Me.Txtfecha_pedido.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txtfecha_pedido.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Txtfecha_pedido.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.Txtfecha_pedido.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txtfecha_pedido.Location = New System.Drawing.Point(11, 108)
        Me.Txtfecha_pedido.MaxLength = 0
        Me.Txtfecha_pedido.Name = "Txtfecha_pedido"
        Me.Txtfecha_pedido.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Txtfecha_pedido.Size = New System.Drawing.Size(73, 20)
        Me.Txtfecha_pedido.TabIndex = 167
        Me.Txtfecha_pedido.Text = "AAAA-MM-DD"
        '
        'Txtauto_solicitado
        '
        Me.Txtauto_solicitado.AcceptsReturn = True
        Me.Txtauto_solicitado.BackColor = System.Drawing.SystemColors.Window
        Me.Txtauto_solicitado.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txtauto_solicitado.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Txtauto_solicitado.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.Txtauto_solicitado.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txtauto_solicitado.Location = New System.Drawing.Point(11, 68)
        Me.Txtauto_solicitado.MaxLength = 0
        Me.Txtauto_solicitado.Name = "Txtauto_solicitado"
        Me.Txtauto_solicitado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Txtauto_solicitado.Size = New System.Drawing.Size(73, 20)
        Me.Txtauto_solicitado.TabIndex = 166
        Me.Txtauto_solicitado.Text = "No"
        '
        'txtfechaterminado
        '
        Me.txtfechaterminado.AcceptsReturn = True
        Me.txtfechaterminado.BackColor = System.Drawing.SystemColors.Window
        Me.txtfechaterminado.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtfechaterminado.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtfechaterminado.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.txtfechaterminado.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtfechaterminado.Location = New System.Drawing.Point(196, 68)
        Me.txtfechaterminado.MaxLength = 0
        Me.txtfechaterminado.Name = "txtfechaterminado"
        Me.txtfechaterminado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtfechaterminado.Size = New System.Drawing.Size(105, 20)
        Me.txtfechaterminado.TabIndex = 164
        Me.txtfechaterminado.Text = "AAAA-MM-DD"
        Me.txtfechaterminado.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtMateriales
        '
        Me.TxtMateriales.AcceptsReturn = True
        Me.TxtMateriales.BackColor = System.Drawing.SystemColors.Window
        Me.TxtMateriales.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtMateriales.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtMateriales.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.TxtMateriales.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtMateriales.Location = New System.Drawing.Point(195, 188)
        Me.TxtMateriales.MaxLength = 0
        Me.TxtMateriales.Name = "TxtMateriales"
        Me.TxtMateriales.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtMateriales.Size = New System.Drawing.Size(105, 20)
        Me.TxtMateriales.TabIndex = 163
        Me.TxtMateriales.Text = "ninguno"
        '
        'Txtmanodeobra
        '
        Me.Txtmanodeobra.AcceptsReturn = True
        Me.Txtmanodeobra.BackColor = System.Drawing.SystemColors.Window
        Me.Txtmanodeobra.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txtmanodeobra.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Txtmanodeobra.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.Txtmanodeobra.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txtmanodeobra.Location = New System.Drawing.Point(195, 229)
        Me.Txtmanodeobra.MaxLength = 0
        Me.Txtmanodeobra.Name = "Txtmanodeobra"
        Me.Txtmanodeobra.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Txtmanodeobra.Size = New System.Drawing.Size(105, 20)
        Me.Txtmanodeobra.TabIndex = 162
        Me.Txtmanodeobra.Text = "ninguno"
        '
        'Txtcod_Tecnico
        '
        Me.Txtcod_Tecnico.AcceptsReturn = True
        Me.Txtcod_Tecnico.BackColor = System.Drawing.SystemColors.Window
        Me.Txtcod_Tecnico.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txtcod_Tecnico.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Txtcod_Tecnico.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.Txtcod_Tecnico.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txtcod_Tecnico.Location = New System.Drawing.Point(196, 29)
        Me.Txtcod_Tecnico.MaxLength = 0
        Me.Txtcod_Tecnico.Name = "Txtcod_Tecnico"
        Me.Txtcod_Tecnico.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Txtcod_Tecnico.Size = New System.Drawing.Size(105, 20)
        Me.Txtcod_Tecnico.TabIndex = 161
        Me.Txtcod_Tecnico.Text = "ninguno"
        Me.Txtcod_Tecnico.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txtmotivo_alta
        '
        Me.Txtmotivo_alta.AcceptsReturn = True
        Me.Txtmotivo_alta.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.Txtmotivo_alta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txtmotivo_alta.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Txtmotivo_alta.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.Txtmotivo_alta.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txtmotivo_alta.Location = New System.Drawing.Point(195, 269)
        Me.Txtmotivo_alta.MaxLength = 0
        Me.Txtmotivo_alta.Name = "Txtmotivo_alta"
        Me.Txtmotivo_alta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Txtmotivo_alta.Size = New System.Drawing.Size(105, 20)
        Me.Txtmotivo_alta.TabIndex = 160
        '
        'Txtmotivo_baja
        '
        Me.Txtmotivo_baja.AcceptsReturn = True
        Me.Txtmotivo_baja.BackColor = System.Drawing.SystemColors.Window
        Me.Txtmotivo_baja.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txtmotivo_baja.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Txtmotivo_baja.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.Txtmotivo_baja.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txtmotivo_baja.Location = New System.Drawing.Point(196, 309)
        Me.Txtmotivo_baja.MaxLength = 0
        Me.Txtmotivo_baja.Name = "Txtmotivo_baja"
        Me.Txtmotivo_baja.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Txtmotivo_baja.Size = New System.Drawing.Size(105, 20)
        Me.Txtmotivo_baja.TabIndex = 159
        Me.Txtmotivo_baja.Text = "ninguno"
        '
        'txtcod_comercial
        '
        Me.txtcod_comercial.AcceptsReturn = True
        Me.txtcod_comercial.BackColor = System.Drawing.SystemColors.Window
        Me.txtcod_comercial.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtcod_comercial.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtcod_comercial.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.txtcod_comercial.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtcod_comercial.Location = New System.Drawing.Point(197, 349)
        Me.txtcod_comercial.MaxLength = 0
        Me.txtcod_comercial.Name = "txtcod_comercial"
        Me.txtcod_comercial.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtcod_comercial.Size = New System.Drawing.Size(105, 20)
        Me.txtcod_comercial.TabIndex = 158
        '
        '_Label20_13
        '
        Me._Label20_13.BackColor = System.Drawing.SystemColors.Control
        Me._Label20_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label20_13.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me._Label20_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label20_13.Location = New System.Drawing.Point(196, 131)
        Me._Label20_13.Name = "_Label20_13"
        Me._Label20_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label20_13.Size = New System.Drawing.Size(105, 38)
        Me._Label20_13.TabIndex = 211
        Me._Label20_13.Text = "Importe"
        '
        '_Label20_12
        '
        Me._Label20_12.BackColor = System.Drawing.SystemColors.Control
        Me._Label20_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label20_12.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me._Label20_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label20_12.Location = New System.Drawing.Point(195, 91)
        Me._Label20_12.Name = "_Label20_12"
        Me._Label20_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label20_12.Size = New System.Drawing.Size(105, 17)
        Me._Label20_12.TabIndex = 210
        Me._Label20_12.Text = "Factura"
        '
        '_Label20_10
        '
        Me._Label20_10.BackColor = System.Drawing.SystemColors.Control
        Me._Label20_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label20_10.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me._Label20_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label20_10.Location = New System.Drawing.Point(97, 332)
        Me._Label20_10.Name = "_Label20_10"
        Me._Label20_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label20_10.Size = New System.Drawing.Size(89, 17)
        Me._Label20_10.TabIndex = 209
        Me._Label20_10.Text = "Cód.Estado"
        '
        '_Label20_9
        '
        Me._Label20_9.BackColor = System.Drawing.SystemColors.Control
        Me._Label20_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label20_9.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label20_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label20_9.Location = New System.Drawing.Point(94, 291)
        Me._Label20_9.Name = "_Label20_9"
        Me._Label20_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label20_9.Size = New System.Drawing.Size(105, 17)
        Me._Label20_9.TabIndex = 208
        Me._Label20_9.Text = "Fecha ultimo serv"
        '
        '_Label20_8
        '
        Me._Label20_8.BackColor = System.Drawing.SystemColors.Control
        Me._Label20_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label20_8.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label20_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label20_8.Location = New System.Drawing.Point(95, 252)
        Me._Label20_8.Name = "_Label20_8"
        Me._Label20_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label20_8.Size = New System.Drawing.Size(89, 17)
        Me._Label20_8.TabIndex = 207
        Me._Label20_8.Text = "Serv téc incluido"
        '
        '_Label20_7
        '
        Me._Label20_7.BackColor = System.Drawing.SystemColors.Control
        Me._Label20_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label20_7.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label20_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label20_7.Location = New System.Drawing.Point(95, 212)
        Me._Label20_7.Name = "_Label20_7"
        Me._Label20_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label20_7.Size = New System.Drawing.Size(89, 17)
        Me._Label20_7.TabIndex = 206
        Me._Label20_7.Text = "Fecha garantia"
        '
        '_Label20_6
        '
        Me._Label20_6.BackColor = System.Drawing.SystemColors.Control
        Me._Label20_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label20_6.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me._Label20_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label20_6.Location = New System.Drawing.Point(95, 172)
        Me._Label20_6.Name = "_Label20_6"
        Me._Label20_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label20_6.Size = New System.Drawing.Size(73, 17)
        Me._Label20_6.TabIndex = 205
        Me._Label20_6.Text = "Prioridad"
        '
        '_Label20_5
        '
        Me._Label20_5.BackColor = System.Drawing.SystemColors.Control
        Me._Label20_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label20_5.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me._Label20_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label20_5.Location = New System.Drawing.Point(95, 132)
        Me._Label20_5.Name = "_Label20_5"
        Me._Label20_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label20_5.Size = New System.Drawing.Size(89, 17)
        Me._Label20_5.TabIndex = 204
        Me._Label20_5.Text = "Zona / modo"
        '
        '_Label20_4
        '
        Me._Label20_4.BackColor = System.Drawing.SystemColors.Control
        Me._Label20_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label20_4.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me._Label20_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label20_4.Location = New System.Drawing.Point(95, 92)
        Me._Label20_4.Name = "_Label20_4"
        Me._Label20_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label20_4.Size = New System.Drawing.Size(105, 17)
        Me._Label20_4.TabIndex = 203
        Me._Label20_4.Text = "Dispositvo"
        '
        '_Label20_3
        '
        Me._Label20_3.BackColor = System.Drawing.SystemColors.Control
        Me._Label20_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label20_3.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me._Label20_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label20_3.Location = New System.Drawing.Point(95, 52)
        Me._Label20_3.Name = "_Label20_3"
        Me._Label20_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label20_3.Size = New System.Drawing.Size(105, 17)
        Me._Label20_3.TabIndex = 202
        Me._Label20_3.Text = "Código Tipo falla"
        '
        '_Label20_2
        '
        Me._Label20_2.BackColor = System.Drawing.SystemColors.Control
        Me._Label20_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label20_2.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me._Label20_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label20_2.Location = New System.Drawing.Point(95, 12)
        Me._Label20_2.Name = "_Label20_2"
        Me._Label20_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label20_2.Size = New System.Drawing.Size(99, 17)
        Me._Label20_2.TabIndex = 201
        Me._Label20_2.Text = "Código Tipo Servicio"
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.SystemColors.Control
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(12, 332)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(89, 13)
        Me.Label28.TabIndex = 200
        Me.Label28.Text = "Fecha posterga"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(11, 252)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(65, 17)
        Me.Label21.TabIndex = 198
        Me.Label21.Text = "Resultado"
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.SystemColors.Control
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(11, 212)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(73, 17)
        Me.Label25.TabIndex = 197
        Me.Label25.Text = "Hora atenc."
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.SystemColors.Control
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(11, 172)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(81, 17)
        Me.Label24.TabIndex = 196
        Me.Label24.Text = "Fecha atencion"
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.SystemColors.Control
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(11, 132)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(65, 17)
        Me.Label23.TabIndex = 195
        Me.Label23.Text = "Hora pedido"
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.SystemColors.Control
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(11, 92)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(81, 17)
        Me.Label22.TabIndex = 194
        Me.Label22.Text = "Fecha pedido"
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.SystemColors.Control
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(11, 52)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(73, 17)
        Me.Label29.TabIndex = 193
        Me.Label29.Text = "Gen. serv Auto"
        '
        '_Label20_0
        '
        Me._Label20_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label20_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label20_0.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me._Label20_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label20_0.Location = New System.Drawing.Point(11, 12)
        Me._Label20_0.Name = "_Label20_0"
        Me._Label20_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label20_0.Size = New System.Drawing.Size(68, 17)
        Me._Label20_0.TabIndex = 192
        Me._Label20_0.Text = "Cód.Instal."
        '
        '_Label20_1
        '
        Me._Label20_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label20_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label20_1.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me._Label20_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label20_1.Location = New System.Drawing.Point(196, 52)
        Me._Label20_1.Name = "_Label20_1"
        Me._Label20_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label20_1.Size = New System.Drawing.Size(105, 17)
        Me._Label20_1.TabIndex = 191
        Me._Label20_1.Text = "Fecha terminado"
        '
        '_Label20_11
        '
        Me._Label20_11.BackColor = System.Drawing.SystemColors.Control
        Me._Label20_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label20_11.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me._Label20_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label20_11.Location = New System.Drawing.Point(195, 171)
        Me._Label20_11.Name = "_Label20_11"
        Me._Label20_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label20_11.Size = New System.Drawing.Size(105, 17)
        Me._Label20_11.TabIndex = 190
        Me._Label20_11.Text = "Materiales"
        '
        '_Label20_16
        '
        Me._Label20_16.BackColor = System.Drawing.SystemColors.Control
        Me._Label20_16.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label20_16.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me._Label20_16.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label20_16.Location = New System.Drawing.Point(195, 212)
        Me._Label20_16.Name = "_Label20_16"
        Me._Label20_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label20_16.Size = New System.Drawing.Size(105, 17)
        Me._Label20_16.TabIndex = 189
        Me._Label20_16.Text = "Mano de obra"
        '
        '_Label20_17
        '
        Me._Label20_17.BackColor = System.Drawing.SystemColors.Control
        Me._Label20_17.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label20_17.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me._Label20_17.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label20_17.Location = New System.Drawing.Point(196, 13)
        Me._Label20_17.Name = "_Label20_17"
        Me._Label20_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label20_17.Size = New System.Drawing.Size(105, 17)
        Me._Label20_17.TabIndex = 188
        Me._Label20_17.Text = "Tecnico Actuante"
        '
        '_Label20_18
        '
        Me._Label20_18.BackColor = System.Drawing.SystemColors.Control
        Me._Label20_18.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label20_18.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me._Label20_18.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label20_18.Location = New System.Drawing.Point(195, 252)
        Me._Label20_18.Name = "_Label20_18"
        Me._Label20_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label20_18.Size = New System.Drawing.Size(105, 17)
        Me._Label20_18.TabIndex = 187
        Me._Label20_18.Text = "Motivo alta"
        '
        '_Label20_19
        '
        Me._Label20_19.BackColor = System.Drawing.SystemColors.Control
        Me._Label20_19.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label20_19.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me._Label20_19.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label20_19.Location = New System.Drawing.Point(196, 293)
        Me._Label20_19.Name = "_Label20_19"
        Me._Label20_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label20_19.Size = New System.Drawing.Size(105, 17)
        Me._Label20_19.TabIndex = 186
        Me._Label20_19.Text = "Motivo baja"
        '
        '_Label20_21
        '
        Me._Label20_21.BackColor = System.Drawing.SystemColors.Control
        Me._Label20_21.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label20_21.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label20_21.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label20_21.Location = New System.Drawing.Point(197, 333)
        Me._Label20_21.Name = "_Label20_21"
        Me._Label20_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label20_21.Size = New System.Drawing.Size(105, 17)
        Me._Label20_21.TabIndex = 185
        Me._Label20_21.Text = "Contacto Comercial"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Abonado"
        '
        'cmbGrupo
        '
        Me.cmbGrupo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbGrupo.FormattingEnabled = True
        Me.cmbGrupo.Location = New System.Drawing.Point(9, 29)
        Me.cmbGrupo.Name = "cmbGrupo"
        Me.cmbGrupo.Size = New System.Drawing.Size(86, 21)
        Me.cmbGrupo.TabIndex = 229
        '
        'txtCodCuenta
        '
        Me.txtCodCuenta.AcceptsReturn = True
        Me.txtCodCuenta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCodCuenta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCodCuenta.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCodCuenta.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.txtCodCuenta.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCodCuenta.Location = New System.Drawing.Point(101, 30)
        Me.txtCodCuenta.MaxLength = 0
        Me.txtCodCuenta.Name = "txtCodCuenta"
        Me.txtCodCuenta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCodCuenta.Size = New System.Drawing.Size(81, 20)
        Me.txtCodCuenta.TabIndex = 230
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(7, 60)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 13)
        Me.Label4.TabIndex = 231
        Me.Label4.Text = "Tipo cuenta"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 86)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 13)
        Me.Label5.TabIndex = 232
        Me.Label5.Text = "Tipo Alarma"
        '
        'cmbTipoCuenta
        '
        Me.cmbTipoCuenta.BackColor = System.Drawing.Color.White
        Me.cmbTipoCuenta.FormattingEnabled = True
        Me.cmbTipoCuenta.Location = New System.Drawing.Point(77, 57)
        Me.cmbTipoCuenta.Name = "cmbTipoCuenta"
        Me.cmbTipoCuenta.Size = New System.Drawing.Size(105, 21)
        Me.cmbTipoCuenta.TabIndex = 233
        '
        'cmbTipoAlarma
        '
        Me.cmbTipoAlarma.BackColor = System.Drawing.Color.White
        Me.cmbTipoAlarma.FormattingEnabled = True
        Me.cmbTipoAlarma.Location = New System.Drawing.Point(77, 83)
        Me.cmbTipoAlarma.Name = "cmbTipoAlarma"
        Me.cmbTipoAlarma.Size = New System.Drawing.Size(105, 21)
        Me.cmbTipoAlarma.TabIndex = 234
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 109)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(44, 13)
        Me.Label6.TabIndex = 235
        Me.Label6.Text = "Nombre"
        '
        'txtNombre
        '
        Me.txtNombre.AcceptsReturn = True
        Me.txtNombre.BackColor = System.Drawing.Color.White
        Me.txtNombre.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNombre.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNombre.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.txtNombre.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNombre.Location = New System.Drawing.Point(11, 123)
        Me.txtNombre.MaxLength = 0
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNombre.Size = New System.Drawing.Size(81, 20)
        Me.txtNombre.TabIndex = 236
        '
        'txtTelefono
        '
        Me.txtTelefono.AcceptsReturn = True
        Me.txtTelefono.BackColor = System.Drawing.Color.White
        Me.txtTelefono.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTelefono.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTelefono.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.txtTelefono.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTelefono.Location = New System.Drawing.Point(101, 123)
        Me.txtTelefono.MaxLength = 0
        Me.txtTelefono.Name = "txtTelefono"
        Me.txtTelefono.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTelefono.Size = New System.Drawing.Size(81, 20)
        Me.txtTelefono.TabIndex = 237
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(99, 110)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(49, 13)
        Me.Label7.TabIndex = 238
        Me.Label7.Text = "Telefono"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(9, 148)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(44, 13)
        Me.Label9.TabIndex = 239
        Me.Label9.Text = "Apellido"
        '
        'txtApellido
        '
        Me.txtApellido.AcceptsReturn = True
        Me.txtApellido.BackColor = System.Drawing.Color.White
        Me.txtApellido.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtApellido.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtApellido.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.txtApellido.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtApellido.Location = New System.Drawing.Point(12, 161)
        Me.txtApellido.MaxLength = 0
        Me.txtApellido.Name = "txtApellido"
        Me.txtApellido.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtApellido.Size = New System.Drawing.Size(81, 20)
        Me.txtApellido.TabIndex = 240
        '
        'txtMail
        '
        Me.txtMail.AcceptsReturn = True
        Me.txtMail.BackColor = System.Drawing.Color.White
        Me.txtMail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMail.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMail.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.txtMail.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMail.Location = New System.Drawing.Point(102, 161)
        Me.txtMail.MaxLength = 0
        Me.txtMail.Name = "txtMail"
        Me.txtMail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMail.Size = New System.Drawing.Size(81, 20)
        Me.txtMail.TabIndex = 241
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(100, 148)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(32, 13)
        Me.Label8.TabIndex = 242
        Me.Label8.Text = "Email"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(10, 183)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(52, 13)
        Me.Label10.TabIndex = 243
        Me.Label10.Text = "Direccion"
        '
        'txtDireccion
        '
        Me.txtDireccion.AcceptsReturn = True
        Me.txtDireccion.BackColor = System.Drawing.Color.White
        Me.txtDireccion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDireccion.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDireccion.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.txtDireccion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDireccion.Location = New System.Drawing.Point(13, 196)
        Me.txtDireccion.MaxLength = 0
        Me.txtDireccion.Multiline = True
        Me.txtDireccion.Name = "txtDireccion"
        Me.txtDireccion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDireccion.Size = New System.Drawing.Size(170, 53)
        Me.txtDireccion.TabIndex = 244
        '
        'txtLocalidad
        '
        Me.txtLocalidad.AcceptsReturn = True
        Me.txtLocalidad.BackColor = System.Drawing.Color.White
        Me.txtLocalidad.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLocalidad.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLocalidad.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.txtLocalidad.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLocalidad.Location = New System.Drawing.Point(13, 252)
        Me.txtLocalidad.MaxLength = 0
        Me.txtLocalidad.Name = "txtLocalidad"
        Me.txtLocalidad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLocalidad.Size = New System.Drawing.Size(81, 20)
        Me.txtLocalidad.TabIndex = 245
        '
        'txtCodPostal
        '
        Me.txtCodPostal.AcceptsReturn = True
        Me.txtCodPostal.BackColor = System.Drawing.Color.White
        Me.txtCodPostal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCodPostal.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCodPostal.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.txtCodPostal.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCodPostal.Location = New System.Drawing.Point(102, 252)
        Me.txtCodPostal.MaxLength = 0
        Me.txtCodPostal.Name = "txtCodPostal"
        Me.txtCodPostal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCodPostal.Size = New System.Drawing.Size(81, 20)
        Me.txtCodPostal.TabIndex = 246
        '
        'txtProvincia
        '
        Me.txtProvincia.AcceptsReturn = True
        Me.txtProvincia.BackColor = System.Drawing.Color.White
        Me.txtProvincia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProvincia.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtProvincia.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.txtProvincia.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtProvincia.Location = New System.Drawing.Point(13, 275)
        Me.txtProvincia.MaxLength = 0
        Me.txtProvincia.Name = "txtProvincia"
        Me.txtProvincia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtProvincia.Size = New System.Drawing.Size(81, 20)
        Me.txtProvincia.TabIndex = 247
        '
        'txtPais
        '
        Me.txtPais.AcceptsReturn = True
        Me.txtPais.BackColor = System.Drawing.Color.White
        Me.txtPais.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPais.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPais.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.txtPais.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPais.Location = New System.Drawing.Point(102, 275)
        Me.txtPais.MaxLength = 0
        Me.txtPais.Name = "txtPais"
        Me.txtPais.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPais.Size = New System.Drawing.Size(81, 20)
        Me.txtPais.TabIndex = 248
        '
        'txtcod_instalador
        '
        Me.txtcod_instalador.AcceptsReturn = True
        Me.txtcod_instalador.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.txtcod_instalador.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtcod_instalador.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtcod_instalador.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.txtcod_instalador.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtcod_instalador.Location = New System.Drawing.Point(13, 298)
        Me.txtcod_instalador.MaxLength = 0
        Me.txtcod_instalador.Name = "txtcod_instalador"
        Me.txtcod_instalador.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtcod_instalador.Size = New System.Drawing.Size(81, 20)
        Me.txtcod_instalador.TabIndex = 249
        '
        'txtcod_estado_service
        '
        Me.txtcod_estado_service.AcceptsReturn = True
        Me.txtcod_estado_service.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.txtcod_estado_service.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtcod_estado_service.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtcod_estado_service.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.txtcod_estado_service.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtcod_estado_service.Location = New System.Drawing.Point(14, 321)
        Me.txtcod_estado_service.MaxLength = 0
        Me.txtcod_estado_service.Name = "txtcod_estado_service"
        Me.txtcod_estado_service.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtcod_estado_service.Size = New System.Drawing.Size(48, 20)
        Me.txtcod_estado_service.TabIndex = 250
        '
        'txtBarrio
        '
        Me.txtBarrio.AcceptsReturn = True
        Me.txtBarrio.BackColor = System.Drawing.Color.White
        Me.txtBarrio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBarrio.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBarrio.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.txtBarrio.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBarrio.Location = New System.Drawing.Point(14, 360)
        Me.txtBarrio.MaxLength = 0
        Me.txtBarrio.Name = "txtBarrio"
        Me.txtBarrio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBarrio.Size = New System.Drawing.Size(81, 20)
        Me.txtBarrio.TabIndex = 251
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(12, 347)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(34, 13)
        Me.Label11.TabIndex = 252
        Me.Label11.Text = "Barrio"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Minorista_actual)
        Me.GroupBox2.Controls.Add(Me.audit)
        Me.GroupBox2.Location = New System.Drawing.Point(103, 308)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(84, 82)
        Me.GroupBox2.TabIndex = 253
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Min Actual"
        '
        'Minorista_actual
        '
        Me.Minorista_actual.AutoSize = True
        Me.Minorista_actual.Location = New System.Drawing.Point(9, 20)
        Me.Minorista_actual.Name = "Minorista_actual"
        Me.Minorista_actual.Size = New System.Drawing.Size(82, 13)
        Me.Minorista_actual.TabIndex = 0
        Me.Minorista_actual.Text = "Minorista Actual"
        '
        'audit
        '
        Me.audit.Location = New System.Drawing.Point(12, 56)
        Me.audit.Name = "audit"
        Me.audit.Size = New System.Drawing.Size(58, 20)
        Me.audit.TabIndex = 227
        Me.audit.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.txtBarrio)
        Me.GroupBox1.Controls.Add(Me.txtcod_estado_service)
        Me.GroupBox1.Controls.Add(Me.txtcod_instalador)
        Me.GroupBox1.Controls.Add(Me.txtPais)
        Me.GroupBox1.Controls.Add(Me.txtProvincia)
        Me.GroupBox1.Controls.Add(Me.txtCodPostal)
        Me.GroupBox1.Controls.Add(Me.txtLocalidad)
        Me.GroupBox1.Controls.Add(Me.txtDireccion)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtMail)
        Me.GroupBox1.Controls.Add(Me.txtApellido)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtTelefono)
        Me.GroupBox1.Controls.Add(Me.txtNombre)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.cmbTipoAlarma)
        Me.GroupBox1.Controls.Add(Me.cmbTipoCuenta)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtCodCuenta)
        Me.GroupBox1.Controls.Add(Me.cmbGrupo)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(900, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(188, 391)
        Me.GroupBox1.TabIndex = 228
        Me.GroupBox1.TabStop = False
        '
        'frmModifServiciosTecnicos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1114, 398)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Frame23)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmModifServiciosTecnicos"
        Me.Text = "Administración de Servicios Técnicos"
        Me.Frame23.ResumeLayout(False)
        Me.Frame23.PerformLayout()
        CType(Me.tabla_service, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Public WithEvents Frame23 As System.Windows.Forms.GroupBox
    Public WithEvents tabla_service As System.Windows.Forms.DataGridView
    Public WithEvents MENSAJES As System.Windows.Forms.TextBox
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents Txtultimoleido As System.Windows.Forms.TextBox
    Public WithEvents Txtcod_service As System.Windows.Forms.TextBox
    Public WithEvents cmdBorra As System.Windows.Forms.Button
    Public WithEvents cmdnuevoservice As System.Windows.Forms.Button
    Public WithEvents Cmdgrabaservice As System.Windows.Forms.Button
    Public WithEvents cmdmodificaservice As System.Windows.Forms.Button
    Public WithEvents CmdBuscaServicio As System.Windows.Forms.Button
    Public WithEvents cuenta_buscar As System.Windows.Forms.TextBox
    Public WithEvents _Label20_20 As System.Windows.Forms.Label
    Public WithEvents _Label20_14 As System.Windows.Forms.Label
    Public WithEvents txtobservaciones As System.Windows.Forms.TextBox
    Public WithEvents Txtimporte As System.Windows.Forms.TextBox
    Public WithEvents txtfactura As System.Windows.Forms.TextBox
    Public WithEvents Txtfecha_ultimo_serv As System.Windows.Forms.TextBox
    Public WithEvents Txtserv_tec_incluido As System.Windows.Forms.TextBox
    Public WithEvents Txtfecha_garantia As System.Windows.Forms.TextBox
    Public WithEvents Txtprioridad As System.Windows.Forms.TextBox
    Public WithEvents Txtzona_modo As System.Windows.Forms.TextBox
    Public WithEvents Txtdispositivo As System.Windows.Forms.TextBox
    Public WithEvents Txtcod_tipo_falla As System.Windows.Forms.TextBox
    Public WithEvents Txtcod_tipo_service As System.Windows.Forms.TextBox
    Public WithEvents txtfechaposterga As System.Windows.Forms.TextBox
    Public WithEvents Txtposterga As System.Windows.Forms.TextBox
    Public WithEvents Txtresultado As System.Windows.Forms.TextBox
    Public WithEvents Txthora_atendido As System.Windows.Forms.TextBox
    Public WithEvents Txtfecha_atendido As System.Windows.Forms.TextBox
    Public WithEvents Txthora_pedido As System.Windows.Forms.TextBox
    Public WithEvents Txtfecha_pedido As System.Windows.Forms.TextBox
    Public WithEvents Txtauto_solicitado As System.Windows.Forms.TextBox
    Public WithEvents txtfechaterminado As System.Windows.Forms.TextBox
    Public WithEvents TxtMateriales As System.Windows.Forms.TextBox
    Public WithEvents Txtmanodeobra As System.Windows.Forms.TextBox
    Public WithEvents Txtcod_Tecnico As System.Windows.Forms.TextBox
    Public WithEvents Txtmotivo_alta As System.Windows.Forms.TextBox
    Public WithEvents Txtmotivo_baja As System.Windows.Forms.TextBox
    Public WithEvents txtcod_comercial As System.Windows.Forms.TextBox
    Public WithEvents _Label20_13 As System.Windows.Forms.Label
    Public WithEvents _Label20_12 As System.Windows.Forms.Label
    Public WithEvents _Label20_10 As System.Windows.Forms.Label
    Public WithEvents _Label20_9 As System.Windows.Forms.Label
    Public WithEvents _Label20_8 As System.Windows.Forms.Label
    Public WithEvents _Label20_7 As System.Windows.Forms.Label
    Public WithEvents _Label20_6 As System.Windows.Forms.Label
    Public WithEvents _Label20_5 As System.Windows.Forms.Label
    Public WithEvents _Label20_4 As System.Windows.Forms.Label
    Public WithEvents _Label20_3 As System.Windows.Forms.Label
    Public WithEvents _Label20_2 As System.Windows.Forms.Label
    Public WithEvents Label28 As System.Windows.Forms.Label
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents Label25 As System.Windows.Forms.Label
    Public WithEvents Label24 As System.Windows.Forms.Label
    Public WithEvents Label23 As System.Windows.Forms.Label
    Public WithEvents Label22 As System.Windows.Forms.Label
    Public WithEvents Label29 As System.Windows.Forms.Label
    Public WithEvents _Label20_0 As System.Windows.Forms.Label
    Public WithEvents _Label20_1 As System.Windows.Forms.Label
    Public WithEvents _Label20_11 As System.Windows.Forms.Label
    Public WithEvents _Label20_16 As System.Windows.Forms.Label
    Public WithEvents _Label20_17 As System.Windows.Forms.Label
    Public WithEvents _Label20_18 As System.Windows.Forms.Label
    Public WithEvents _Label20_19 As System.Windows.Forms.Label
    Public WithEvents _Label20_21 As System.Windows.Forms.Label
    Friend WithEvents cmbMinorista As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents estado As System.Windows.Forms.TextBox
    Friend WithEvents imprime As System.Windows.Forms.Button
    Friend WithEvents cmbEstado As System.Windows.Forms.ComboBox
    Public WithEvents Label2 As System.Windows.Forms.Label
End Class
