Partial Class frmAltadeCuentas
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.sstab2 = New System.Windows.Forms.TabControl()
        Me.SSTab1 = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.btnBusqueda = New System.Windows.Forms.Button()
        Me.txtCodCuenta = New System.Windows.Forms.TextBox()
        Me.cmbGrupo = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.FechaBaja = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.FechaAlta = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnMostrarEnMapa = New System.Windows.Forms.Button()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txtLatLon = New System.Windows.Forms.TextBox()
        Me.txtCodGrupoAnterior = New System.Windows.Forms.TextBox()
        Me.txtCodCuentaAnterior = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbPOLI = New System.Windows.Forms.ComboBox()
        Me.txtclaveOP = New System.Windows.Forms.TextBox()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.txtconfiabilidad2 = New System.Windows.Forms.TextBox()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.chkNroTelCambiado = New System.Windows.Forms.CheckBox()
        Me.chkDriverCambiado = New System.Windows.Forms.CheckBox()
        Me.chk_cualquierSenalEsTest = New System.Windows.Forms.CheckBox()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.btnEditaNota = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.tablanotas = New System.Windows.Forms.DataGridView()
        Me.btnBorraNota = New System.Windows.Forms.Button()
        Me.btnNuevaNota = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.txtConfiabilidad = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtSenalesmax = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.cmbSalida = New System.Windows.Forms.ComboBox()
        Me.cmbMinorista = New System.Windows.Forms.ComboBox()
        Me.cmbReportes = New System.Windows.Forms.ComboBox()
        Me.txtNotas = New System.Windows.Forms.TextBox()
        Me.txtTest2 = New System.Windows.Forms.TextBox()
        Me.txtTest1 = New System.Windows.Forms.TextBox()
        Me.txtClave = New System.Windows.Forms.TextBox()
        Me.txtMail = New System.Windows.Forms.TextBox()
        Me.txtTelefono = New System.Windows.Forms.TextBox()
        Me.txtArea = New System.Windows.Forms.TextBox()
        Me.Clave_Baja = New System.Windows.Forms.TextBox()
        Me.cmbEstado = New System.Windows.Forms.ComboBox()
        Me.txtProvincia = New System.Windows.Forms.TextBox()
        Me.txtCodPostal = New System.Windows.Forms.TextBox()
        Me.txtLocalidad = New System.Windows.Forms.TextBox()
        Me.txtBarrio = New System.Windows.Forms.TextBox()
        Me.txtDireccion = New System.Windows.Forms.TextBox()
        Me.txtApellido = New System.Windows.Forms.TextBox()
        Me.cmbTipoAlarma = New System.Windows.Forms.ComboBox()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.cmbTipoCuenta = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.txtComentarioHistorico = New System.Windows.Forms.TextBox()
        Me.tablaComentariosHistorico = New System.Windows.Forms.DataGridView()
        Me.historico = New System.Windows.Forms.DataGridView()
        Me.DTPicker = New System.Windows.Forms.DateTimePicker()
        Me.btnHistoricoAnterior = New System.Windows.Forms.Button()
        Me.btnHistoricoSiguiente = New System.Windows.Forms.Button()
        Me.rotulo_historico = New System.Windows.Forms.Label()
        Me.Audit = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.chk_tecnico = New System.Windows.Forms.CheckBox()
        Me.chk_general = New System.Windows.Forms.CheckBox()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.chk_emergencia = New System.Windows.Forms.CheckBox()
        Me.confirmacion_sms = New System.Windows.Forms.Label()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.chk_llamar_contactos = New System.Windows.Forms.CheckBox()
        Me.chk_email = New System.Windows.Forms.CheckBox()
        Me.chk_sms_contactos = New System.Windows.Forms.CheckBox()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.txtultimamodificacionContacto = New System.Windows.Forms.TextBox()
        Me.LABEL_CONTACTO_EMERGENCIA = New System.Windows.Forms.Label()
        Me.btn_borra_definitiva_contactos = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.btnBorrarContacto = New System.Windows.Forms.Button()
        Me.tablaContactos = New System.Windows.Forms.DataGridView()
        Me.btnGuardarContacto = New System.Windows.Forms.Button()
        Me.btnCancelarContacto = New System.Windows.Forms.Button()
        Me.txtClaveContacto = New System.Windows.Forms.TextBox()
        Me.txtDireccionContacto = New System.Windows.Forms.TextBox()
        Me.txtTelefonoContacto = New System.Windows.Forms.TextBox()
        Me.txtApellidoContacto = New System.Windows.Forms.TextBox()
        Me.txtNombreContacto = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtOrden = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.tablaZonas = New System.Windows.Forms.DataGridView()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.RadEXTERNA = New System.Windows.Forms.RadioButton()
        Me.RadINTERNA = New System.Windows.Forms.RadioButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.txtContrasenaCamarasZonas = New System.Windows.Forms.TextBox()
        Me.txtUsuarioCamarasZonas = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtWebCamarasZonas = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtCamaraZona = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.btn_borra_definitiva_zonas = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.radNoProcede = New System.Windows.Forms.RadioButton()
        Me.radSMS = New System.Windows.Forms.RadioButton()
        Me.RadTormenta = New System.Windows.Forms.RadioButton()
        Me.radNormal = New System.Windows.Forms.RadioButton()
        Me.btnEliminarZona = New System.Windows.Forms.Button()
        Me.btnGuardarZona = New System.Windows.Forms.Button()
        Me.btnCancelarZona = New System.Windows.Forms.Button()
        Me.txtDescripcionZona = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.txtNombreZona = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtNroZona = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.isis_bpm_usuario = New System.Windows.Forms.TextBox()
        Me.isis_imei = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.muestra_horarios_usuarios = New System.Windows.Forms.DataGridView()
        Me.btn_borra_definitiva_usuarios = New System.Windows.Forms.Button()
        Me.CmbControlHorario = New System.Windows.Forms.ComboBox()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.cHKisis = New System.Windows.Forms.CheckBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.isis_clave = New System.Windows.Forms.TextBox()
        Me.isis_tiempo = New System.Windows.Forms.TextBox()
        Me.isis_sms = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Bvenida = New System.Windows.Forms.Button()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.isis_celular = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.btnGuardarUsuario = New System.Windows.Forms.Button()
        Me.btnCancelarUsuario = New System.Windows.Forms.Button()
        Me.btnEliminarUsuario = New System.Windows.Forms.Button()
        Me.tablaUsuarios = New System.Windows.Forms.DataGridView()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.TAPA_HORARIOS = New System.Windows.Forms.TextBox()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.cmb_tipo_usuario = New System.Windows.Forms.ComboBox()
        Me.btnDelHorario = New System.Windows.Forms.Button()
        Me.tablaHorarios = New System.Windows.Forms.DataGridView()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.txtTolerancia = New System.Windows.Forms.TextBox()
        Me.dtentrada = New System.Windows.Forms.DateTimePicker()
        Me.cmbDia = New System.Windows.Forms.ComboBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.cmbVigente = New System.Windows.Forms.ComboBox()
        Me.txtClaveUsuario = New System.Windows.Forms.TextBox()
        Me.txtApellidoUsuario = New System.Windows.Forms.TextBox()
        Me.txtNombreUsuario = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.txtUsuarioNro = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.btn_borra_definitiva_senales = New System.Windows.Forms.Button()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.btnNuevo = New System.Windows.Forms.Button()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.encontrado = New System.Windows.Forms.Label()
        Me.btn_probar_senal = New System.Windows.Forms.Button()
        Me.Grilla_prueba_senal = New System.Windows.Forms.DataGridView()
        Me.txt_sen_probparametro = New System.Windows.Forms.TextBox()
        Me.txt_sen_pruebacod = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.grupo33 = New System.Windows.Forms.GroupBox()
        Me.cmbTipoParametro = New System.Windows.Forms.ComboBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.rest_senales_acciones = New System.Windows.Forms.ComboBox()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.txt_sen_descripcion = New System.Windows.Forms.TextBox()
        Me.senales_acciones = New System.Windows.Forms.ComboBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.txt_sen_trestablec = New System.Windows.Forms.TextBox()
        Me.txt_sen_parrest = New System.Windows.Forms.TextBox()
        Me.txt_sen_parametro = New System.Windows.Forms.TextBox()
        Me.txt_sen_codrest = New System.Windows.Forms.TextBox()
        Me.txt_sen_codigo = New System.Windows.Forms.TextBox()
        Me.chksms_senales = New System.Windows.Forms.CheckBox()
        Me.chkemail = New System.Windows.Forms.CheckBox()
        Me.chkaccionar = New System.Windows.Forms.CheckBox()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.btnAddFila = New System.Windows.Forms.Button()
        Me.btn_borra_senal = New System.Windows.Forms.Button()
        Me.Grilla_senales = New System.Windows.Forms.DataGridView()
        Me.cmbPlantillas = New System.Windows.Forms.ComboBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Plano_ubicacion = New System.Windows.Forms.TabPage()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Plano_zonas = New System.Windows.Forms.PictureBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.txtInstaladorComentario = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.dtInstaladorHora = New System.Windows.Forms.DateTimePicker()
        Me.dtInstaladorFecha = New System.Windows.Forms.DateTimePicker()
        Me.cmbInstalador = New System.Windows.Forms.ComboBox()
        Me.cmbInstaladorEmpresa = New System.Windows.Forms.ComboBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.muestra_horarios = New System.Windows.Forms.DataGridView()
        Me.horas_text = New System.Windows.Forms.TextBox()
        Me.hasta_text = New System.Windows.Forms.TextBox()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.btn_borra_definitiva_dias = New System.Windows.Forms.Button()
        Me.hasta = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.btncancelarhorarios = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.btnDelHorarioHP = New System.Windows.Forms.Button()
        Me.tablaHP = New System.Windows.Forms.DataGridView()
        Me.btnAgregarHorarioHP = New System.Windows.Forms.Button()
        Me.txtToleranciaHP = New System.Windows.Forms.TextBox()
        Me.dtdesdeHP = New System.Windows.Forms.DateTimePicker()
        Me.cmbDiaHP = New System.Windows.Forms.ComboBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.btnSalir = New System.Windows.Forms.Button()
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.btnGuardarCuenta = New System.Windows.Forms.Button()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.minorista_actual = New System.Windows.Forms.Label()
        Me.tmpHorarios = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Timer_confirmacion_sms = New System.Windows.Forms.Timer(Me.components)
        Me.Button15 = New System.Windows.Forms.Button()
        Me.sstab2.SuspendLayout()
        Me.SSTab1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.tablanotas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.tablaComentariosHistorico, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.historico, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.tablaContactos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        CType(Me.tablaZonas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox9.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.muestra_horarios_usuarios, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tablaUsuarios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.tablaHorarios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.Grilla_prueba_senal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grupo33.SuspendLayout()
        CType(Me.Grilla_senales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Plano_ubicacion.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Plano_zonas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        CType(Me.muestra_horarios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        CType(Me.tablaHP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tmpHorarios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'sstab2
        '
        Me.sstab2.Controls.Add(Me.SSTab1)
        Me.sstab2.Controls.Add(Me.TabPage2)
        Me.sstab2.Controls.Add(Me.TabPage1)
        Me.sstab2.Controls.Add(Me.TabPage3)
        Me.sstab2.Controls.Add(Me.TabPage4)
        Me.sstab2.Controls.Add(Me.Plano_ubicacion)
        Me.sstab2.Controls.Add(Me.TabPage6)
        Me.sstab2.Location = New System.Drawing.Point(-2, 1)
        Me.sstab2.Name = "sstab2"
        Me.sstab2.SelectedIndex = 0
        Me.sstab2.Size = New System.Drawing.Size(863, 695)
        Me.sstab2.TabIndex = 0
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me.Panel1)
        Me.SSTab1.Location = New System.Drawing.Point(4, 22)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.Padding = New System.Windows.Forms.Padding(3)
        Me.SSTab1.Size = New System.Drawing.Size(855, 669)
        Me.SSTab1.TabIndex = 0
        Me.SSTab1.Text = "ABONADO"
        Me.SSTab1.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.Audit)
        Me.Panel1.Location = New System.Drawing.Point(-1, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(848, 660)
        Me.Panel1.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Button18)
        Me.GroupBox2.Controls.Add(Me.Button11)
        Me.GroupBox2.Controls.Add(Me.btnBusqueda)
        Me.GroupBox2.Controls.Add(Me.txtCodCuenta)
        Me.GroupBox2.Controls.Add(Me.cmbGrupo)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.FechaBaja)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.FechaAlta)
        Me.GroupBox2.Location = New System.Drawing.Point(4, -5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(841, 35)
        Me.GroupBox2.TabIndex = 39
        Me.GroupBox2.TabStop = False
        '
        'Button18
        '
        Me.Button18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button18.ForeColor = System.Drawing.Color.Red
        Me.Button18.Location = New System.Drawing.Point(571, 9)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(110, 22)
        Me.Button18.TabIndex = 142
        Me.Button18.Text = "Actualiza Fecha"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(318, 9)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(33, 22)
        Me.Button11.TabIndex = 93
        Me.Button11.Text = "OK"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'btnBusqueda
        '
        Me.btnBusqueda.Location = New System.Drawing.Point(352, 9)
        Me.btnBusqueda.Name = "btnBusqueda"
        Me.btnBusqueda.Size = New System.Drawing.Size(75, 23)
        Me.btnBusqueda.TabIndex = 92
        Me.btnBusqueda.Text = "Buscar..."
        Me.btnBusqueda.UseVisualStyleBackColor = True
        '
        'txtCodCuenta
        '
        Me.txtCodCuenta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCodCuenta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodCuenta.Location = New System.Drawing.Point(227, 10)
        Me.txtCodCuenta.Name = "txtCodCuenta"
        Me.txtCodCuenta.Size = New System.Drawing.Size(87, 20)
        Me.txtCodCuenta.TabIndex = 91
        '
        'cmbGrupo
        '
        Me.cmbGrupo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbGrupo.Enabled = False
        Me.cmbGrupo.FormattingEnabled = True
        Me.cmbGrupo.Location = New System.Drawing.Point(135, 9)
        Me.cmbGrupo.Name = "cmbGrupo"
        Me.cmbGrupo.Size = New System.Drawing.Size(88, 21)
        Me.cmbGrupo.TabIndex = 90
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(122, 15)
        Me.Label1.TabIndex = 89
        Me.Label1.Text = "GRUPO / CUENTA"
        '
        'FechaBaja
        '
        Me.FechaBaja.AutoSize = True
        Me.FechaBaja.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FechaBaja.Location = New System.Drawing.Point(760, 14)
        Me.FechaBaja.Name = "FechaBaja"
        Me.FechaBaja.Size = New System.Drawing.Size(71, 13)
        Me.FechaBaja.TabIndex = 141
        Me.FechaBaja.Text = "0000-00-00"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(427, 13)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(76, 13)
        Me.Label14.TabIndex = 100
        Me.Label14.Text = "Fecha de Alta:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(682, 13)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(79, 13)
        Me.Label16.TabIndex = 102
        Me.Label16.Text = "Fecha de Baja:"
        '
        'FechaAlta
        '
        Me.FechaAlta.AutoSize = True
        Me.FechaAlta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FechaAlta.ForeColor = System.Drawing.Color.Red
        Me.FechaAlta.Location = New System.Drawing.Point(499, 13)
        Me.FechaAlta.Name = "FechaAlta"
        Me.FechaAlta.Size = New System.Drawing.Size(71, 13)
        Me.FechaAlta.TabIndex = 140
        Me.FechaAlta.Text = "0000-00-00"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnMostrarEnMapa)
        Me.GroupBox1.Controls.Add(Me.Label41)
        Me.GroupBox1.Controls.Add(Me.txtLatLon)
        Me.GroupBox1.Controls.Add(Me.txtCodGrupoAnterior)
        Me.GroupBox1.Controls.Add(Me.txtCodCuentaAnterior)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.cmbPOLI)
        Me.GroupBox1.Controls.Add(Me.txtclaveOP)
        Me.GroupBox1.Controls.Add(Me.Label110)
        Me.GroupBox1.Controls.Add(Me.txtconfiabilidad2)
        Me.GroupBox1.Controls.Add(Me.Label86)
        Me.GroupBox1.Controls.Add(Me.chkNroTelCambiado)
        Me.GroupBox1.Controls.Add(Me.chkDriverCambiado)
        Me.GroupBox1.Controls.Add(Me.chk_cualquierSenalEsTest)
        Me.GroupBox1.Controls.Add(Me.Label87)
        Me.GroupBox1.Controls.Add(Me.btnEditaNota)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.tablanotas)
        Me.GroupBox1.Controls.Add(Me.btnBorraNota)
        Me.GroupBox1.Controls.Add(Me.btnNuevaNota)
        Me.GroupBox1.Controls.Add(Me.Button5)
        Me.GroupBox1.Controls.Add(Me.txtConfiabilidad)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.txtSenalesmax)
        Me.GroupBox1.Controls.Add(Me.Label70)
        Me.GroupBox1.Controls.Add(Me.cmbSalida)
        Me.GroupBox1.Controls.Add(Me.cmbMinorista)
        Me.GroupBox1.Controls.Add(Me.cmbReportes)
        Me.GroupBox1.Controls.Add(Me.txtNotas)
        Me.GroupBox1.Controls.Add(Me.txtTest2)
        Me.GroupBox1.Controls.Add(Me.txtTest1)
        Me.GroupBox1.Controls.Add(Me.txtClave)
        Me.GroupBox1.Controls.Add(Me.txtMail)
        Me.GroupBox1.Controls.Add(Me.txtTelefono)
        Me.GroupBox1.Controls.Add(Me.txtArea)
        Me.GroupBox1.Controls.Add(Me.Clave_Baja)
        Me.GroupBox1.Controls.Add(Me.cmbEstado)
        Me.GroupBox1.Controls.Add(Me.txtProvincia)
        Me.GroupBox1.Controls.Add(Me.txtCodPostal)
        Me.GroupBox1.Controls.Add(Me.txtLocalidad)
        Me.GroupBox1.Controls.Add(Me.txtBarrio)
        Me.GroupBox1.Controls.Add(Me.txtDireccion)
        Me.GroupBox1.Controls.Add(Me.txtApellido)
        Me.GroupBox1.Controls.Add(Me.cmbTipoAlarma)
        Me.GroupBox1.Controls.Add(Me.txtNombre)
        Me.GroupBox1.Controls.Add(Me.cmbTipoCuenta)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 22)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(841, 337)
        Me.GroupBox1.TabIndex = 38
        Me.GroupBox1.TabStop = False
        '
        'btnMostrarEnMapa
        '
        Me.btnMostrarEnMapa.Enabled = False
        Me.btnMostrarEnMapa.Location = New System.Drawing.Point(343, 138)
        Me.btnMostrarEnMapa.Name = "btnMostrarEnMapa"
        Me.btnMostrarEnMapa.Size = New System.Drawing.Size(90, 20)
        Me.btnMostrarEnMapa.TabIndex = 171
        Me.btnMostrarEnMapa.Text = "Ver en G.Maps"
        Me.btnMostrarEnMapa.UseVisualStyleBackColor = True
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(30, 141)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(98, 13)
        Me.Label41.TabIndex = 170
        Me.Label41.Text = "Coordenadas GPS:"
        '
        'txtLatLon
        '
        Me.txtLatLon.BackColor = System.Drawing.Color.White
        Me.txtLatLon.Location = New System.Drawing.Point(137, 138)
        Me.txtLatLon.Name = "txtLatLon"
        Me.txtLatLon.Size = New System.Drawing.Size(205, 20)
        Me.txtLatLon.TabIndex = 169
        '
        'txtCodGrupoAnterior
        '
        Me.txtCodGrupoAnterior.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCodGrupoAnterior.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodGrupoAnterior.Location = New System.Drawing.Point(3, 38)
        Me.txtCodGrupoAnterior.Name = "txtCodGrupoAnterior"
        Me.txtCodGrupoAnterior.Size = New System.Drawing.Size(43, 20)
        Me.txtCodGrupoAnterior.TabIndex = 168
        Me.txtCodGrupoAnterior.Visible = False
        '
        'txtCodCuentaAnterior
        '
        Me.txtCodCuentaAnterior.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCodCuentaAnterior.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodCuentaAnterior.Location = New System.Drawing.Point(3, 13)
        Me.txtCodCuentaAnterior.Name = "txtCodCuentaAnterior"
        Me.txtCodCuentaAnterior.Size = New System.Drawing.Size(43, 20)
        Me.txtCodCuentaAnterior.TabIndex = 143
        Me.txtCodCuentaAnterior.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(686, 35)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 13)
        Me.Label6.TabIndex = 167
        Me.Label6.Text = "Categoria:"
        '
        'cmbPOLI
        '
        Me.cmbPOLI.BackColor = System.Drawing.Color.White
        Me.cmbPOLI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPOLI.FormattingEnabled = True
        Me.cmbPOLI.Items.AddRange(New Object() {"CLASE A", "CLASE B", "CLASE C"})
        Me.cmbPOLI.Location = New System.Drawing.Point(742, 35)
        Me.cmbPOLI.Name = "cmbPOLI"
        Me.cmbPOLI.Size = New System.Drawing.Size(94, 21)
        Me.cmbPOLI.TabIndex = 166
        '
        'txtclaveOP
        '
        Me.txtclaveOP.BackColor = System.Drawing.Color.White
        Me.txtclaveOP.Location = New System.Drawing.Point(730, 146)
        Me.txtclaveOP.Name = "txtclaveOP"
        Me.txtclaveOP.Size = New System.Drawing.Size(105, 20)
        Me.txtclaveOP.TabIndex = 163
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Location = New System.Drawing.Point(684, 149)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(49, 13)
        Me.Label110.TabIndex = 164
        Me.Label110.Text = "C. Oper.:"
        '
        'txtconfiabilidad2
        '
        Me.txtconfiabilidad2.Location = New System.Drawing.Point(806, 267)
        Me.txtconfiabilidad2.Name = "txtconfiabilidad2"
        Me.txtconfiabilidad2.ReadOnly = True
        Me.txtconfiabilidad2.Size = New System.Drawing.Size(28, 20)
        Me.txtconfiabilidad2.TabIndex = 162
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(727, 271)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(79, 13)
        Me.Label86.TabIndex = 161
        Me.Label86.Text = "Confiabilidad 2:"
        '
        'chkNroTelCambiado
        '
        Me.chkNroTelCambiado.AutoSize = True
        Me.chkNroTelCambiado.Location = New System.Drawing.Point(694, 15)
        Me.chkNroTelCambiado.Name = "chkNroTelCambiado"
        Me.chkNroTelCambiado.Size = New System.Drawing.Size(144, 17)
        Me.chkNroTelCambiado.TabIndex = 159
        Me.chkNroTelCambiado.Text = "Verif. Nro. Tel. Cambiado"
        Me.chkNroTelCambiado.UseVisualStyleBackColor = True
        '
        'chkDriverCambiado
        '
        Me.chkDriverCambiado.AutoSize = True
        Me.chkDriverCambiado.Location = New System.Drawing.Point(564, 14)
        Me.chkDriverCambiado.Name = "chkDriverCambiado"
        Me.chkDriverCambiado.Size = New System.Drawing.Size(131, 17)
        Me.chkDriverCambiado.TabIndex = 94
        Me.chkDriverCambiado.Text = "Verif. Driver Cambiado"
        Me.chkDriverCambiado.UseVisualStyleBackColor = True
        '
        'chk_cualquierSenalEsTest
        '
        Me.chk_cualquierSenalEsTest.AutoSize = True
        Me.chk_cualquierSenalEsTest.Location = New System.Drawing.Point(821, 172)
        Me.chk_cualquierSenalEsTest.Name = "chk_cualquierSenalEsTest"
        Me.chk_cualquierSenalEsTest.Size = New System.Drawing.Size(15, 14)
        Me.chk_cualquierSenalEsTest.TabIndex = 158
        Me.chk_cualquierSenalEsTest.UseVisualStyleBackColor = True
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(701, 171)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(122, 13)
        Me.Label87.TabIndex = 157
        Me.Label87.Text = "Cualquier Señal es Test:"
        '
        'btnEditaNota
        '
        Me.btnEditaNota.Enabled = False
        Me.btnEditaNota.Location = New System.Drawing.Point(9, 271)
        Me.btnEditaNota.Name = "btnEditaNota"
        Me.btnEditaNota.Size = New System.Drawing.Size(124, 23)
        Me.btnEditaNota.TabIndex = 154
        Me.btnEditaNota.Text = "Editar Nota temporal"
        Me.btnEditaNota.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(504, 203)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(67, 13)
        Me.Label13.TabIndex = 153
        Me.Label13.Text = "Permanente:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tablanotas
        '
        Me.tablanotas.AllowUserToAddRows = False
        Me.tablanotas.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.tablanotas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.tablanotas.ColumnHeadersHeight = 18
        Me.tablanotas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.tablanotas.DefaultCellStyle = DataGridViewCellStyle4
        Me.tablanotas.Location = New System.Drawing.Point(137, 226)
        Me.tablanotas.Name = "tablanotas"
        Me.tablanotas.ReadOnly = True
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.tablanotas.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.tablanotas.RowHeadersVisible = False
        Me.tablanotas.Size = New System.Drawing.Size(352, 107)
        Me.tablanotas.TabIndex = 152
        '
        'btnBorraNota
        '
        Me.btnBorraNota.Enabled = False
        Me.btnBorraNota.Location = New System.Drawing.Point(9, 302)
        Me.btnBorraNota.Name = "btnBorraNota"
        Me.btnBorraNota.Size = New System.Drawing.Size(123, 23)
        Me.btnBorraNota.TabIndex = 151
        Me.btnBorraNota.Text = "Borrar notas temporales"
        Me.btnBorraNota.UseVisualStyleBackColor = True
        '
        'btnNuevaNota
        '
        Me.btnNuevaNota.Location = New System.Drawing.Point(8, 242)
        Me.btnNuevaNota.Name = "btnNuevaNota"
        Me.btnNuevaNota.Size = New System.Drawing.Size(124, 23)
        Me.btnNuevaNota.TabIndex = 150
        Me.btnNuevaNota.Text = "Agregar Nota temporal"
        Me.btnNuevaNota.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(687, 288)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(148, 20)
        Me.Button5.TabIndex = 149
        Me.Button5.Text = "Reset Confiabilidad 1 y 2"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'txtConfiabilidad
        '
        Me.txtConfiabilidad.Location = New System.Drawing.Point(696, 267)
        Me.txtConfiabilidad.Name = "txtConfiabilidad"
        Me.txtConfiabilidad.ReadOnly = True
        Me.txtConfiabilidad.Size = New System.Drawing.Size(28, 20)
        Me.txtConfiabilidad.TabIndex = 148
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(617, 270)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(79, 13)
        Me.Label26.TabIndex = 147
        Me.Label26.Text = "Confiabilidad 1:"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(34, 222)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(96, 13)
        Me.Label24.TabIndex = 146
        Me.Label24.Text = "Notas Temporales:"
        '
        'txtSenalesmax
        '
        Me.txtSenalesmax.Location = New System.Drawing.Point(571, 267)
        Me.txtSenalesmax.Name = "txtSenalesmax"
        Me.txtSenalesmax.Size = New System.Drawing.Size(40, 20)
        Me.txtSenalesmax.TabIndex = 144
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(501, 268)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(70, 13)
        Me.Label70.TabIndex = 143
        Me.Label70.Text = "Señales max:"
        '
        'cmbSalida
        '
        Me.cmbSalida.BackColor = System.Drawing.Color.White
        Me.cmbSalida.FormattingEnabled = True
        Me.cmbSalida.Items.AddRange(New Object() {"Celular", "e-mail", "Operador", "SMS", "Tel."})
        Me.cmbSalida.Location = New System.Drawing.Point(688, 310)
        Me.cmbSalida.Name = "cmbSalida"
        Me.cmbSalida.Size = New System.Drawing.Size(148, 21)
        Me.cmbSalida.TabIndex = 139
        Me.cmbSalida.Text = "Operador"
        Me.cmbSalida.Visible = False
        '
        'cmbMinorista
        '
        Me.cmbMinorista.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbMinorista.FormattingEnabled = True
        Me.cmbMinorista.Location = New System.Drawing.Point(571, 311)
        Me.cmbMinorista.Name = "cmbMinorista"
        Me.cmbMinorista.Size = New System.Drawing.Size(86, 21)
        Me.cmbMinorista.TabIndex = 138
        '
        'cmbReportes
        '
        Me.cmbReportes.BackColor = System.Drawing.Color.White
        Me.cmbReportes.FormattingEnabled = True
        Me.cmbReportes.Items.AddRange(New Object() {"DESACTIVADO", "DIARIO", "SEMANAL", "MENSUAL"})
        Me.cmbReportes.Location = New System.Drawing.Point(571, 288)
        Me.cmbReportes.Name = "cmbReportes"
        Me.cmbReportes.Size = New System.Drawing.Size(110, 21)
        Me.cmbReportes.TabIndex = 137
        Me.cmbReportes.Text = "DESACTIVADO"
        '
        'txtNotas
        '
        Me.txtNotas.Location = New System.Drawing.Point(571, 190)
        Me.txtNotas.Multiline = True
        Me.txtNotas.Name = "txtNotas"
        Me.txtNotas.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotas.Size = New System.Drawing.Size(264, 75)
        Me.txtNotas.TabIndex = 136
        '
        'txtTest2
        '
        Me.txtTest2.Location = New System.Drawing.Point(653, 168)
        Me.txtTest2.Name = "txtTest2"
        Me.txtTest2.Size = New System.Drawing.Size(37, 20)
        Me.txtTest2.TabIndex = 133
        Me.txtTest2.Text = "0"
        '
        'txtTest1
        '
        Me.txtTest1.Location = New System.Drawing.Point(571, 167)
        Me.txtTest1.Name = "txtTest1"
        Me.txtTest1.Size = New System.Drawing.Size(35, 20)
        Me.txtTest1.TabIndex = 132
        Me.txtTest1.Text = "1500"
        '
        'txtClave
        '
        Me.txtClave.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtClave.Location = New System.Drawing.Point(571, 146)
        Me.txtClave.Name = "txtClave"
        Me.txtClave.Size = New System.Drawing.Size(108, 20)
        Me.txtClave.TabIndex = 131
        '
        'txtMail
        '
        Me.txtMail.Location = New System.Drawing.Point(571, 124)
        Me.txtMail.Name = "txtMail"
        Me.txtMail.Size = New System.Drawing.Size(264, 20)
        Me.txtMail.TabIndex = 130
        '
        'txtTelefono
        '
        Me.txtTelefono.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtTelefono.Location = New System.Drawing.Point(137, 159)
        Me.txtTelefono.Name = "txtTelefono"
        Me.txtTelefono.Size = New System.Drawing.Size(295, 20)
        Me.txtTelefono.TabIndex = 129
        '
        'txtArea
        '
        Me.txtArea.Location = New System.Drawing.Point(571, 80)
        Me.txtArea.Multiline = True
        Me.txtArea.Name = "txtArea"
        Me.txtArea.Size = New System.Drawing.Size(264, 41)
        Me.txtArea.TabIndex = 128
        '
        'Clave_Baja
        '
        Me.Clave_Baja.Location = New System.Drawing.Point(571, 58)
        Me.Clave_Baja.Name = "Clave_Baja"
        Me.Clave_Baja.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.Clave_Baja.Size = New System.Drawing.Size(264, 20)
        Me.Clave_Baja.TabIndex = 127
        Me.Clave_Baja.Visible = False
        '
        'cmbEstado
        '
        Me.cmbEstado.BackColor = System.Drawing.Color.White
        Me.cmbEstado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEstado.FormattingEnabled = True
        Me.cmbEstado.Location = New System.Drawing.Point(571, 35)
        Me.cmbEstado.Name = "cmbEstado"
        Me.cmbEstado.Size = New System.Drawing.Size(110, 21)
        Me.cmbEstado.TabIndex = 126
        '
        'txtProvincia
        '
        Me.txtProvincia.Location = New System.Drawing.Point(358, 202)
        Me.txtProvincia.Name = "txtProvincia"
        Me.txtProvincia.Size = New System.Drawing.Size(75, 20)
        Me.txtProvincia.TabIndex = 124
        Me.txtProvincia.Text = "Córdoba"
        '
        'txtCodPostal
        '
        Me.txtCodPostal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtCodPostal.Location = New System.Drawing.Point(280, 202)
        Me.txtCodPostal.Name = "txtCodPostal"
        Me.txtCodPostal.Size = New System.Drawing.Size(36, 20)
        Me.txtCodPostal.TabIndex = 123
        Me.txtCodPostal.Text = "5000"
        '
        'txtLocalidad
        '
        Me.txtLocalidad.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtLocalidad.Location = New System.Drawing.Point(138, 202)
        Me.txtLocalidad.Name = "txtLocalidad"
        Me.txtLocalidad.Size = New System.Drawing.Size(85, 20)
        Me.txtLocalidad.TabIndex = 122
        Me.txtLocalidad.Text = "Córdoba"
        '
        'txtBarrio
        '
        Me.txtBarrio.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtBarrio.Location = New System.Drawing.Point(137, 180)
        Me.txtBarrio.Name = "txtBarrio"
        Me.txtBarrio.Size = New System.Drawing.Size(295, 20)
        Me.txtBarrio.TabIndex = 121
        '
        'txtDireccion
        '
        Me.txtDireccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDireccion.Location = New System.Drawing.Point(137, 82)
        Me.txtDireccion.Multiline = True
        Me.txtDireccion.Name = "txtDireccion"
        Me.txtDireccion.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDireccion.Size = New System.Drawing.Size(296, 55)
        Me.txtDireccion.TabIndex = 120
        '
        'txtApellido
        '
        Me.txtApellido.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtApellido.Location = New System.Drawing.Point(137, 60)
        Me.txtApellido.Name = "txtApellido"
        Me.txtApellido.Size = New System.Drawing.Size(296, 20)
        Me.txtApellido.TabIndex = 118
        '
        'cmbTipoAlarma
        '
        Me.cmbTipoAlarma.BackColor = System.Drawing.Color.White
        Me.cmbTipoAlarma.FormattingEnabled = True
        Me.cmbTipoAlarma.Location = New System.Drawing.Point(324, 13)
        Me.cmbTipoAlarma.Name = "cmbTipoAlarma"
        Me.cmbTipoAlarma.Size = New System.Drawing.Size(109, 21)
        Me.cmbTipoAlarma.TabIndex = 117
        '
        'txtNombre
        '
        Me.txtNombre.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtNombre.Location = New System.Drawing.Point(137, 38)
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(296, 20)
        Me.txtNombre.TabIndex = 116
        '
        'cmbTipoCuenta
        '
        Me.cmbTipoCuenta.BackColor = System.Drawing.Color.White
        Me.cmbTipoCuenta.FormattingEnabled = True
        Me.cmbTipoCuenta.Location = New System.Drawing.Point(137, 14)
        Me.cmbTipoCuenta.Name = "cmbTipoCuenta"
        Me.cmbTipoCuenta.Size = New System.Drawing.Size(104, 21)
        Me.cmbTipoCuenta.TabIndex = 115
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(520, 313)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(52, 13)
        Me.Label29.TabIndex = 114
        Me.Label29.Text = "Minorista:"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(499, 288)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(73, 13)
        Me.Label28.TabIndex = 113
        Me.Label28.Text = "Auto-Reporte:"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(504, 190)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(30, 13)
        Me.Label27.TabIndex = 112
        Me.Label27.Text = "Nota"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(609, 171)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(40, 13)
        Me.Label23.TabIndex = 109
        Me.Label23.Text = "Test 2:"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(488, 170)
        Me.Label22.Name = "Label22"
        InitializeComponentContactos()
        InitializeComponentUsuarios()
        InitializeComponentSenales()
    End Sub

    Friend WithEvents sstab2 As System.Windows.Forms.TabControl
    Friend WithEvents SSTab1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Plano_ubicacion As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents Audit As System.Windows.Forms.TextBox
    Friend WithEvents btnSalir As System.Windows.Forms.Button
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
    Friend WithEvents btnGuardarCuenta As System.Windows.Forms.Button
    Friend WithEvents btnBorrarContacto As System.Windows.Forms.Button
    Friend WithEvents tablaContactos As System.Windows.Forms.DataGridView
    Friend WithEvents btnGuardarContacto As System.Windows.Forms.Button
    Friend WithEvents btnCancelarContacto As System.Windows.Forms.Button
    Friend WithEvents txtClaveContacto As System.Windows.Forms.TextBox
    Friend WithEvents txtDireccionContacto As System.Windows.Forms.TextBox
    Friend WithEvents txtTelefonoContacto As System.Windows.Forms.TextBox
    Friend WithEvents txtApellidoContacto As System.Windows.Forms.TextBox
    Friend WithEvents txtNombreContacto As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtOrden As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents btnEliminarZona As System.Windows.Forms.Button
    Friend WithEvents tablaZonas As System.Windows.Forms.DataGridView
    Friend WithEvents btnGuardarZona As System.Windows.Forms.Button
    Friend WithEvents btnCancelarZona As System.Windows.Forms.Button
    Friend WithEvents txtDescripcionZona As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents txtNombreZona As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents txtNroZona As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btnDelHorario As System.Windows.Forms.Button
    Friend WithEvents tablaHorarios As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents txtTolerancia As System.Windows.Forms.TextBox
    Friend WithEvents dtentrada As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmbDia As System.Windows.Forms.ComboBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents cmbVigente As System.Windows.Forms.ComboBox
    Friend WithEvents txtClaveUsuario As System.Windows.Forms.TextBox
    Friend WithEvents txtApellidoUsuario As System.Windows.Forms.TextBox
    Friend WithEvents txtNombreUsuario As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents txtUsuarioNro As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents tablaUsuarios As System.Windows.Forms.DataGridView
    Friend WithEvents btnGuardarUsuario As System.Windows.Forms.Button
    Friend WithEvents btnCancelarUsuario As System.Windows.Forms.Button

    Friend WithEvents btnEliminarUsuario As System.Windows.Forms.Button
    Friend WithEvents isis_sms As System.Windows.Forms.TextBox
    Friend WithEvents isis_tiempo As System.Windows.Forms.TextBox
    Friend WithEvents isis_clave As System.Windows.Forms.TextBox
    Friend WithEvents isis_celular As System.Windows.Forms.TextBox
    Friend WithEvents Bvenida As System.Windows.Forms.Button
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Grilla_senales As System.Windows.Forms.DataGridView
    Friend WithEvents cmbPlantillas As System.Windows.Forms.ComboBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents txtInstaladorComentario As System.Windows.Forms.TextBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents dtInstaladorHora As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtInstaladorFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmbInstalador As System.Windows.Forms.ComboBox
    Friend WithEvents cmbInstaladorEmpresa As System.Windows.Forms.ComboBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents cmbDiaHP As System.Windows.Forms.ComboBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents txtToleranciaHP As System.Windows.Forms.TextBox
    Friend WithEvents dtdesdeHP As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnDelHorarioHP As System.Windows.Forms.Button
    Friend WithEvents tablaHP As System.Windows.Forms.DataGridView
    Friend WithEvents btnAgregarHorarioHP As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnBusqueda As System.Windows.Forms.Button
    Friend WithEvents txtCodCuenta As System.Windows.Forms.TextBox
    Friend WithEvents cmbGrupo As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtSenalesmax As System.Windows.Forms.TextBox
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents FechaBaja As System.Windows.Forms.Label
    Friend WithEvents FechaAlta As System.Windows.Forms.Label
    Friend WithEvents cmbSalida As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMinorista As System.Windows.Forms.ComboBox
    Friend WithEvents cmbReportes As System.Windows.Forms.ComboBox
    Friend WithEvents txtNotas As System.Windows.Forms.TextBox
    Friend WithEvents txtTest2 As System.Windows.Forms.TextBox
    Friend WithEvents txtTest1 As System.Windows.Forms.TextBox
    Friend WithEvents txtClave As System.Windows.Forms.TextBox
    Friend WithEvents txtMail As System.Windows.Forms.TextBox
    Friend WithEvents txtTelefono As System.Windows.Forms.TextBox
    Friend WithEvents txtArea As System.Windows.Forms.TextBox
    Friend WithEvents Clave_Baja As System.Windows.Forms.TextBox
    Friend WithEvents cmbEstado As System.Windows.Forms.ComboBox
    Friend WithEvents txtProvincia As System.Windows.Forms.TextBox
    Friend WithEvents txtCodPostal As System.Windows.Forms.TextBox
    Friend WithEvents txtLocalidad As System.Windows.Forms.TextBox
    Friend WithEvents txtBarrio As System.Windows.Forms.TextBox
    Friend WithEvents txtDireccion As System.Windows.Forms.TextBox
    Friend WithEvents txtApellido As System.Windows.Forms.TextBox
    Friend WithEvents cmbTipoAlarma As System.Windows.Forms.ComboBox
    Friend WithEvents txtNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label

    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Public WithEvents historico As System.Windows.Forms.DataGridView
    Public WithEvents DTPicker As System.Windows.Forms.DateTimePicker
    Public WithEvents btnHistoricoAnterior As System.Windows.Forms.Button
    Public WithEvents btnHistoricoSiguiente As System.Windows.Forms.Button
    Public WithEvents rotulo_historico As System.Windows.Forms.Label
    Public WithEvents tablaComentariosHistorico As System.Windows.Forms.DataGridView
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents radSMS As System.Windows.Forms.RadioButton
    Friend WithEvents RadTormenta As System.Windows.Forms.RadioButton
    Friend WithEvents radNormal As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Plano_zonas As System.Windows.Forms.PictureBox
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents minorista_actual As System.Windows.Forms.Label
    Friend WithEvents tmpHorarios As System.Windows.Forms.DataGridView
    Public WithEvents txtComentarioHistorico As System.Windows.Forms.TextBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents txtConfiabilidad As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents btnBorraNota As System.Windows.Forms.Button
    Friend WithEvents btnNuevaNota As System.Windows.Forms.Button
    Friend WithEvents tablanotas As System.Windows.Forms.DataGridView
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents btnEditaNota As System.Windows.Forms.Button
    Friend WithEvents chk_email As System.Windows.Forms.CheckBox
    Friend WithEvents chk_sms_contactos As System.Windows.Forms.CheckBox
    Friend WithEvents cHKisis As System.Windows.Forms.CheckBox
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents btn_borra_senal As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents btn_probar_senal As System.Windows.Forms.Button
    Friend WithEvents Grilla_prueba_senal As System.Windows.Forms.DataGridView
    Friend WithEvents txt_sen_probparametro As System.Windows.Forms.TextBox
    Friend WithEvents txt_sen_pruebacod As System.Windows.Forms.TextBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents grupo33 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_sen_descripcion As System.Windows.Forms.TextBox

    Friend WithEvents hasta As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CmbControlHorario As System.Windows.Forms.ComboBox
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents btn_borra_definitiva_contactos As System.Windows.Forms.Button
    Friend WithEvents btn_borra_definitiva_zonas As System.Windows.Forms.Button
    Friend WithEvents btn_borra_definitiva_usuarios As System.Windows.Forms.Button
    Friend WithEvents btn_borra_definitiva_senales As System.Windows.Forms.Button
    Friend WithEvents btn_borra_definitiva_dias As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents confirmacion_sms As System.Windows.Forms.Label
    Friend WithEvents Timer_confirmacion_sms As System.Windows.Forms.Timer
    Friend WithEvents chk_cualquierSenalEsTest As System.Windows.Forms.CheckBox
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents chkDriverCambiado As System.Windows.Forms.CheckBox
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents cmb_tipo_usuario As System.Windows.Forms.ComboBox
    Friend WithEvents TAPA_HORARIOS As System.Windows.Forms.TextBox
    Friend WithEvents chkNroTelCambiado As System.Windows.Forms.CheckBox
    Friend WithEvents rest_senales_acciones As System.Windows.Forms.ComboBox
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents hasta_text As System.Windows.Forms.TextBox
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents horas_text As System.Windows.Forms.TextBox
    Friend WithEvents muestra_horarios As System.Windows.Forms.DataGridView
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents muestra_horarios_usuarios As System.Windows.Forms.DataGridView
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents txtconfiabilidad2 As System.Windows.Forms.TextBox
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents txtclaveOP As System.Windows.Forms.TextBox
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents LABEL_CONTACTO_EMERGENCIA As System.Windows.Forms.Label
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents chk_emergencia As System.Windows.Forms.CheckBox
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents cmbPOLI As System.Windows.Forms.ComboBox
    Friend WithEvents chk_tecnico As System.Windows.Forms.CheckBox
    Friend WithEvents chk_general As System.Windows.Forms.CheckBox
    Friend WithEvents txtultimamodificacionContacto As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents isis_imei As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
