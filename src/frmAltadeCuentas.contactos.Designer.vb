Partial Class frmAltadeCuentas

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentContactos()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label22.Size = New System.Drawing.Size(84, 13)
        Me.Label22.TabIndex = 108
        Me.Label22.Text = "Intervalo Test 1:"
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(500, 146)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(72, 13)
        Me.Label21.TabIndex = 107
        Me.Label21.Text = "Clave Cliente:"
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(537, 124)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(35, 13)
        Me.Label20.TabIndex = 106
        Me.Label20.Text = "Email:"
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(72, 163)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(57, 13)
        Me.Label19.TabIndex = 105
        Me.Label19.Text = "Teléfonos:"
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(457, 80)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(115, 13)
        Me.Label18.TabIndex = 104
        Me.Label18.Text = "Ref. ubicación Policial:"
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(458, 58)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(114, 13)
        Me.Label17.TabIndex = 103
        Me.Label17.Text = "Clave de baja y modif.:"
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(529, 35)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(43, 13)
        Me.Label15.TabIndex = 101
        Me.Label15.Text = "Estado:"
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(326, 204)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(35, 13)
        Me.Label12.TabIndex = 98
        Me.Label12.Text = "Prov.:"
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(229, 204)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(52, 13)
        Me.Label11.TabIndex = 97
        Me.Label11.Text = "C. Postal:"
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(74, 204)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 13)
        Me.Label10.TabIndex = 96
        Me.Label10.Text = "Localidad:"
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(93, 183)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(37, 13)
        Me.Label9.TabIndex = 95
        Me.Label9.Text = "Barrio:"
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(75, 83)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(55, 13)
        Me.Label8.TabIndex = 94
        Me.Label8.Text = "Dirección:"
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(83, 64)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 13)
        Me.Label5.TabIndex = 91
        Me.Label5.Text = "Apellido:"
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(83, 39)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 13)
        Me.Label4.TabIndex = 90
        Me.Label4.Text = "Nombre:"
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(245, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 13)
        Me.Label3.TabIndex = 89
        Me.Label3.Text = "Tipo de Alarma:"
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(47, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 13)
        Me.Label2.TabIndex = 86
        Me.Label2.Text = "Tipo de Cuenta:"
        Me.GroupBox3.BackColor = System.Drawing.Color.PowderBlue
        Me.GroupBox3.Controls.Add(Me.Button2)
        Me.GroupBox3.Controls.Add(Me.txtComentarioHistorico)
        Me.GroupBox3.Controls.Add(Me.tablaComentariosHistorico)
        Me.GroupBox3.Controls.Add(Me.historico)
        Me.GroupBox3.Controls.Add(Me.DTPicker)
        Me.GroupBox3.Controls.Add(Me.btnHistoricoAnterior)
        Me.GroupBox3.Controls.Add(Me.btnHistoricoSiguiente)
        Me.GroupBox3.Controls.Add(Me.rotulo_historico)
        Me.GroupBox3.Location = New System.Drawing.Point(4, 365)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(841, 342)
        Me.GroupBox3.TabIndex = 40
        Me.GroupBox3.TabStop = False
        Me.Button2.Location = New System.Drawing.Point(749, 9)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(76, 21)
        Me.Button2.TabIndex = 150
        Me.Button2.Text = "Ver Filtros"
        Me.Button2.UseVisualStyleBackColor = True
        Me.txtComentarioHistorico.AcceptsReturn = True
        Me.txtComentarioHistorico.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(203, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtComentarioHistorico.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtComentarioHistorico.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtComentarioHistorico.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComentarioHistorico.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtComentarioHistorico.Location = New System.Drawing.Point(6, 249)
        Me.txtComentarioHistorico.MaxLength = 0
        Me.txtComentarioHistorico.Multiline = True
        Me.txtComentarioHistorico.Name = "txtComentarioHistorico"
        Me.txtComentarioHistorico.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtComentarioHistorico.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtComentarioHistorico.Size = New System.Drawing.Size(729, 44)
        Me.txtComentarioHistorico.TabIndex = 112
        Me.tablaComentariosHistorico.AllowUserToAddRows = False
        Me.tablaComentariosHistorico.AllowUserToDeleteRows = False
        Me.tablaComentariosHistorico.AllowUserToResizeRows = False
        Me.tablaComentariosHistorico.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.tablaComentariosHistorico.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.tablaComentariosHistorico.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.tablaComentariosHistorico.DefaultCellStyle = DataGridViewCellStyle2
        Me.tablaComentariosHistorico.Location = New System.Drawing.Point(6, 156)
        Me.tablaComentariosHistorico.Name = "tablaComentariosHistorico"
        Me.tablaComentariosHistorico.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.tablaComentariosHistorico.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.tablaComentariosHistorico.RowHeadersVisible = False
        Me.tablaComentariosHistorico.RowTemplate.Height = 19
        Me.tablaComentariosHistorico.RowTemplate.ReadOnly = True
        Me.tablaComentariosHistorico.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tablaComentariosHistorico.Size = New System.Drawing.Size(828, 87)
        Me.tablaComentariosHistorico.TabIndex = 111
        Me.historico.AllowUserToAddRows = False
        Me.historico.AllowUserToDeleteRows = False
        Me.historico.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.historico.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.historico.ColumnHeadersHeight = 18
        Me.historico.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.historico.DefaultCellStyle = DataGridViewCellStyle5
        Me.historico.Location = New System.Drawing.Point(7, 35)
        Me.historico.Name = "historico"
        Me.historico.ReadOnly = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.historico.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.historico.RowHeadersVisible = False
        Me.historico.RowTemplate.Height = 19
        Me.historico.RowTemplate.ReadOnly = True
        Me.historico.Size = New System.Drawing.Size(828, 116)
        Me.historico.TabIndex = 106
        Me.DTPicker.CustomFormat = ""
        Me.DTPicker.Location = New System.Drawing.Point(212, 10)
        Me.DTPicker.MinDate = New Date(2008, 1, 1, 0, 0, 0, 0)
        Me.DTPicker.Name = "DTPicker"
        Me.DTPicker.Size = New System.Drawing.Size(296, 20)
        Me.DTPicker.TabIndex = 107
        Me.btnHistoricoAnterior.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.btnHistoricoAnterior.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnHistoricoAnterior.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnHistoricoAnterior.Location = New System.Drawing.Point(528, 9)
        Me.btnHistoricoAnterior.Name = "btnHistoricoAnterior"
        Me.btnHistoricoAnterior.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnHistoricoAnterior.Size = New System.Drawing.Size(98, 21)
        Me.btnHistoricoAnterior.TabIndex = 109
        Me.btnHistoricoAnterior.Text = "<-- anterior"
        Me.btnHistoricoAnterior.UseVisualStyleBackColor = False
        Me.btnHistoricoSiguiente.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.btnHistoricoSiguiente.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnHistoricoSiguiente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnHistoricoSiguiente.Location = New System.Drawing.Point(641, 9)
        Me.btnHistoricoSiguiente.Name = "btnHistoricoSiguiente"
        Me.btnHistoricoSiguiente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnHistoricoSiguiente.Size = New System.Drawing.Size(98, 21)
        Me.btnHistoricoSiguiente.TabIndex = 110
        Me.btnHistoricoSiguiente.Text = "siguiente -->"
        Me.btnHistoricoSiguiente.UseVisualStyleBackColor = False
        Me.rotulo_historico.AutoSize = True
        Me.rotulo_historico.BackColor = System.Drawing.Color.Transparent
        Me.rotulo_historico.Cursor = System.Windows.Forms.Cursors.Default
        Me.rotulo_historico.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rotulo_historico.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.rotulo_historico.Location = New System.Drawing.Point(86, 13)
        Me.rotulo_historico.Name = "rotulo_historico"
        Me.rotulo_historico.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rotulo_historico.Size = New System.Drawing.Size(117, 13)
        Me.rotulo_historico.TabIndex = 108
        Me.rotulo_historico.Text = "Histórico del dia:"
        Me.rotulo_historico.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Audit.Location = New System.Drawing.Point(674, 25)
        Me.Audit.Multiline = True
        Me.Audit.Name = "Audit"
        Me.Audit.Size = New System.Drawing.Size(66, 37)
        Me.Audit.TabIndex = 37
        Me.Audit.Text = "auditoria"
        Me.Audit.Visible = False
        Me.TabPage2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TabPage2.Controls.Add(Me.GroupBox7)
        Me.TabPage2.Controls.Add(Me.Label113)
        Me.TabPage2.Controls.Add(Me.txtultimamodificacionContacto)
        Me.TabPage2.Controls.Add(Me.LABEL_CONTACTO_EMERGENCIA)
        Me.TabPage2.Controls.Add(Me.btn_borra_definitiva_contactos)
        Me.TabPage2.Controls.Add(Me.Button6)
        Me.TabPage2.Controls.Add(Me.Label88)
        Me.TabPage2.Controls.Add(Me.Label89)
        Me.TabPage2.Controls.Add(Me.Label90)
        Me.TabPage2.Controls.Add(Me.Label91)
        Me.TabPage2.Controls.Add(Me.TextBox6)
        Me.TabPage2.Controls.Add(Me.TextBox7)
        Me.TabPage2.Controls.Add(Me.TextBox8)
        Me.TabPage2.Controls.Add(Me.TextBox9)
        Me.TabPage2.Controls.Add(Me.btnBorrarContacto)
        Me.TabPage2.Controls.Add(Me.tablaContactos)
        Me.TabPage2.Controls.Add(Me.btnGuardarContacto)
        Me.TabPage2.Controls.Add(Me.btnCancelarContacto)
        Me.TabPage2.Controls.Add(Me.txtClaveContacto)
        Me.TabPage2.Controls.Add(Me.txtDireccionContacto)
        Me.TabPage2.Controls.Add(Me.txtTelefonoContacto)
        Me.TabPage2.Controls.Add(Me.txtApellidoContacto)
        Me.TabPage2.Controls.Add(Me.txtNombreContacto)
        Me.TabPage2.Controls.Add(Me.Label39)
        Me.TabPage2.Controls.Add(Me.Label34)
        Me.TabPage2.Controls.Add(Me.Label32)
        Me.TabPage2.Controls.Add(Me.Label31)
        Me.TabPage2.Controls.Add(Me.Label30)
        Me.TabPage2.Controls.Add(Me.txtOrden)
        Me.TabPage2.Controls.Add(Me.Label25)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(855, 669)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "CONTACTOS"
        Me.GroupBox7.Controls.Add(Me.chk_tecnico)
        Me.GroupBox7.Controls.Add(Me.chk_general)
        Me.GroupBox7.Controls.Add(Me.TextBox27)
        Me.GroupBox7.Controls.Add(Me.chk_emergencia)
        Me.GroupBox7.Controls.Add(Me.confirmacion_sms)
        Me.GroupBox7.Controls.Add(Me.Button12)
        Me.GroupBox7.Controls.Add(Me.chk_llamar_contactos)
        Me.GroupBox7.Controls.Add(Me.chk_email)
        Me.GroupBox7.Controls.Add(Me.chk_sms_contactos)
        Me.GroupBox7.Location = New System.Drawing.Point(346, 22)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(494, 164)
        Me.GroupBox7.TabIndex = 193
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Datos de configuracion"
        Me.chk_tecnico.AutoSize = True
        Me.chk_tecnico.Location = New System.Drawing.Point(34, 111)
        Me.chk_tecnico.Name = "chk_tecnico"
        Me.chk_tecnico.Size = New System.Drawing.Size(153, 17)
        Me.chk_tecnico.TabIndex = 191
        Me.chk_tecnico.Text = "Recibir mensajes Técnicos"
        Me.chk_tecnico.UseVisualStyleBackColor = True
        Me.chk_general.AutoSize = True
        Me.chk_general.Location = New System.Drawing.Point(34, 90)
        Me.chk_general.Name = "chk_general"
        Me.chk_general.Size = New System.Drawing.Size(191, 17)
        Me.chk_general.TabIndex = 190
        Me.chk_general.Text = "Recibir mensajes de control horario"
        Me.chk_general.UseVisualStyleBackColor = True
        Me.TextBox27.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TextBox27.Location = New System.Drawing.Point(189, 15)
        Me.TextBox27.Multiline = True
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.ReadOnly = True
        Me.TextBox27.Size = New System.Drawing.Size(301, 35)
        Me.TextBox27.TabIndex = 184
        Me.TextBox27.Text = "Nota: Se llamará al contacto de emergencia SOLAMENTE ante un robo / asalto o pánic" & _
            "o. NO  se enviará móvil policial."
        Me.chk_emergencia.AutoSize = True
        Me.chk_emergencia.Location = New System.Drawing.Point(14, 16)
        Me.chk_emergencia.Name = "chk_emergencia"
        Me.chk_emergencia.Size = New System.Drawing.Size(177, 17)
        Me.chk_emergencia.TabIndex = 183
        Me.chk_emergencia.Text = "CONTACTO DE EMERGENCIA"
        Me.chk_emergencia.UseVisualStyleBackColor = True
        Me.confirmacion_sms.AutoSize = True
        Me.confirmacion_sms.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.confirmacion_sms.Location = New System.Drawing.Point(313, 71)
        Me.confirmacion_sms.Name = "confirmacion_sms"
        Me.confirmacion_sms.Size = New System.Drawing.Size(134, 13)
        Me.confirmacion_sms.TabIndex = 182
        Me.confirmacion_sms.Text = "Espera confirmación..."
        Me.confirmacion_sms.Visible = False
        Me.Button12.Location = New System.Drawing.Point(172, 68)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(131, 19)
        Me.Button12.TabIndex = 181
        Me.Button12.Text = "Enviar SMS de Prueba"
        Me.Button12.UseVisualStyleBackColor = True
        Me.Button12.Visible = False
        Me.chk_llamar_contactos.AutoSize = True
        Me.chk_llamar_contactos.Location = New System.Drawing.Point(12, 139)
        Me.chk_llamar_contactos.Name = "chk_llamar_contactos"
        Me.chk_llamar_contactos.Size = New System.Drawing.Size(192, 17)
        Me.chk_llamar_contactos.TabIndex = 124
        Me.chk_llamar_contactos.Text = "Llamar SI o SI (Llevará cargo extra)"
        Me.chk_llamar_contactos.UseVisualStyleBackColor = True
        Me.chk_email.AutoSize = True
        Me.chk_email.Location = New System.Drawing.Point(12, 51)
        Me.chk_email.Name = "chk_email"
        Me.chk_email.Size = New System.Drawing.Size(179, 17)
        Me.chk_email.TabIndex = 123
        Me.chk_email.Text = "Habilitado para reporte por Email"
        Me.chk_email.UseVisualStyleBackColor = True
        Me.chk_sms_contactos.AutoSize = True
        Me.chk_sms_contactos.Location = New System.Drawing.Point(12, 71)
        Me.chk_sms_contactos.Name = "chk_sms_contactos"
        Me.chk_sms_contactos.Size = New System.Drawing.Size(154, 17)
        Me.chk_sms_contactos.TabIndex = 122
        Me.chk_sms_contactos.Text = "Habilitado para recibir SMS"
        Me.chk_sms_contactos.UseVisualStyleBackColor = True
        Me.Label113.AutoSize = True
        Me.Label113.Location = New System.Drawing.Point(163, 3)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(144, 13)
        Me.Label113.TabIndex = 189
        Me.Label113.Text = "Fecha de última modificación"
        Me.txtultimamodificacionContacto.Location = New System.Drawing.Point(153, 19)
        Me.txtultimamodificacionContacto.Name = "txtultimamodificacionContacto"
        Me.txtultimamodificacionContacto.ReadOnly = True
        Me.txtultimamodificacionContacto.Size = New System.Drawing.Size(168, 20)
        Me.txtultimamodificacionContacto.TabIndex = 188
        Me.txtultimamodificacionContacto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.LABEL_CONTACTO_EMERGENCIA.AutoSize = True
        Me.LABEL_CONTACTO_EMERGENCIA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LABEL_CONTACTO_EMERGENCIA.Location = New System.Drawing.Point(259, 604)
        Me.LABEL_CONTACTO_EMERGENCIA.Name = "LABEL_CONTACTO_EMERGENCIA"
        Me.LABEL_CONTACTO_EMERGENCIA.Size = New System.Drawing.Size(369, 16)
        Me.LABEL_CONTACTO_EMERGENCIA.TabIndex = 185
        Me.LABEL_CONTACTO_EMERGENCIA.Text = "NO SE HA DEFINIDO CONTACTO DE EMERGENCIA"
        Me.LABEL_CONTACTO_EMERGENCIA.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_borra_definitiva_contactos.BackColor = System.Drawing.Color.Red
        Me.btn_borra_definitiva_contactos.ForeColor = System.Drawing.Color.White
        Me.btn_borra_definitiva_contactos.Location = New System.Drawing.Point(19, 636)
        Me.btn_borra_definitiva_contactos.Name = "btn_borra_definitiva_contactos"
        Me.btn_borra_definitiva_contactos.Size = New System.Drawing.Size(167, 23)
        Me.btn_borra_definitiva_contactos.TabIndex = 180
        Me.btn_borra_definitiva_contactos.Text = "Borrar contactos deshabilitados"
        Me.btn_borra_definitiva_contactos.UseVisualStyleBackColor = False
        Me.Button6.Location = New System.Drawing.Point(602, 638)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(95, 23)
        Me.Button6.TabIndex = 148
        Me.Button6.Text = "Nuevo..."
        Me.Button6.UseVisualStyleBackColor = True
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(474, 644)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(65, 13)
        Me.Label88.TabIndex = 147
        Me.Label88.Text = "Sin Cambios"
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(386, 644)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(59, 13)
        Me.Label89.TabIndex = 146
        Me.Label89.Text = "Modificado"
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(295, 643)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(71, 13)
        Me.Label90.TabIndex = 145
        Me.Label90.Text = "Deshabilitado"
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(231, 642)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(39, 13)
        Me.Label91.TabIndex = 144
        Me.Label91.Text = "Nuevo"
        Me.TextBox6.BackColor = System.Drawing.Color.Blue
        Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox6.Location = New System.Drawing.Point(463, 639)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(10, 20)
        Me.TextBox6.TabIndex = 143
        Me.TextBox7.BackColor = System.Drawing.Color.Yellow
        Me.TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox7.Location = New System.Drawing.Point(374, 639)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(10, 20)
        Me.TextBox7.TabIndex = 142
        Me.TextBox8.BackColor = System.Drawing.Color.Red
        Me.TextBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox8.Location = New System.Drawing.Point(284, 638)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(10, 20)
        Me.TextBox8.TabIndex = 141
        Me.TextBox9.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TextBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox9.Location = New System.Drawing.Point(220, 638)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(10, 20)
        Me.TextBox9.TabIndex = 140
        Me.btnBorrarContacto.Location = New System.Drawing.Point(703, 638)
        Me.btnBorrarContacto.Name = "btnBorrarContacto"
        Me.btnBorrarContacto.Size = New System.Drawing.Size(146, 23)
        Me.btnBorrarContacto.TabIndex = 98
        Me.btnBorrarContacto.Text = "&Deshabilitar seleccionado"
        Me.btnBorrarContacto.UseVisualStyleBackColor = True
        Me.tablaContactos.AllowUserToAddRows = False
        Me.tablaContactos.AllowUserToDeleteRows = False
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.tablaContactos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.tablaContactos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.tablaContactos.DefaultCellStyle = DataGridViewCellStyle8
        Me.tablaContactos.Location = New System.Drawing.Point(19, 218)
        Me.tablaContactos.Name = "tablaContactos"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.tablaContactos.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.tablaContactos.RowHeadersVisible = False
        Me.tablaContactos.Size = New System.Drawing.Size(828, 373)
        Me.tablaContactos.TabIndex = 97
        Me.btnGuardarContacto.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnGuardarContacto.Location = New System.Drawing.Point(714, 192)
        Me.btnGuardarContacto.Name = "btnGuardarContacto"
        Me.btnGuardarContacto.Size = New System.Drawing.Size(133, 23)
        Me.btnGuardarContacto.TabIndex = 96
        Me.btnGuardarContacto.Text = "G&uardar Contacto"
        Me.btnGuardarContacto.UseVisualStyleBackColor = False
        Me.btnCancelarContacto.BackColor = System.Drawing.Color.Silver
        Me.btnCancelarContacto.Location = New System.Drawing.Point(566, 192)
        Me.btnCancelarContacto.Name = "btnCancelarContacto"
        Me.btnCancelarContacto.Size = New System.Drawing.Size(133, 23)
        Me.btnCancelarContacto.TabIndex = 95
        Me.btnCancelarContacto.Text = "Ca&ncelar Edición"
        Me.btnCancelarContacto.UseVisualStyleBackColor = False
        Me.txtClaveContacto.Location = New System.Drawing.Point(75, 147)
        Me.txtClaveContacto.Name = "txtClaveContacto"
        Me.txtClaveContacto.Size = New System.Drawing.Size(246, 20)
        Me.txtClaveContacto.TabIndex = 93
        Me.txtDireccionContacto.Location = New System.Drawing.Point(112, 172)
        Me.txtDireccionContacto.Name = "txtDireccionContacto"
        Me.txtDireccionContacto.Size = New System.Drawing.Size(209, 20)
        Me.txtDireccionContacto.TabIndex = 87
        Me.txtTelefonoContacto.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtTelefonoContacto.Location = New System.Drawing.Point(75, 123)
        Me.txtTelefonoContacto.Multiline = True
        Me.txtTelefonoContacto.Name = "txtTelefonoContacto"
        Me.txtTelefonoContacto.Size = New System.Drawing.Size(246, 20)
        Me.txtTelefonoContacto.TabIndex = 85
        Me.txtApellidoContacto.Location = New System.Drawing.Point(76, 75)
        Me.txtApellidoContacto.Name = "txtApellidoContacto"
        Me.txtApellidoContacto.Size = New System.Drawing.Size(245, 20)
        Me.txtApellidoContacto.TabIndex = 84
        Me.txtNombreContacto.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtNombreContacto.Location = New System.Drawing.Point(76, 47)
        Me.txtNombreContacto.Name = "txtNombreContacto"
        Me.txtNombreContacto.Size = New System.Drawing.Size(245, 20)
        Me.txtNombreContacto.TabIndex = 83
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(36, 150)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(37, 13)
        Me.Label39.TabIndex = 80
        Me.Label39.Text = "Clave:"
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(8, 174)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(105, 13)
        Me.Label34.TabIndex = 75
        Me.Label34.Text = "Relación con Titular:"
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(16, 103)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(194, 13)
        Me.Label32.TabIndex = 73
        Me.Label32.Text = "Telefono (Sólo números y separadores):"
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(26, 76)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(47, 13)
        Me.Label31.TabIndex = 72
        Me.Label31.Text = "Apellido:"
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(26, 48)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(47, 13)
        Me.Label30.TabIndex = 71
        Me.Label30.Text = "Nombre:"
        Me.txtOrden.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtOrden.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrden.Location = New System.Drawing.Point(76, 19)
        Me.txtOrden.Name = "txtOrden"
        Me.txtOrden.Size = New System.Drawing.Size(48, 20)
        Me.txtOrden.TabIndex = 70
        Me.txtOrden.Text = "2"
        Me.txtOrden.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(34, 19)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(39, 13)
        Me.Label25.TabIndex = 69
        Me.Label25.Text = "Orden:"
        Me.TabPage1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TabPage1.Controls.Add(Me.tablaZonas)
        Me.TabPage1.Controls.Add(Me.GroupBox9)
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.TabPage1.Controls.Add(Me.txtCamaraZona)
        Me.TabPage1.Controls.Add(Me.Label36)
        Me.TabPage1.Controls.Add(Me.btn_borra_definitiva_zonas)
        Me.TabPage1.Controls.Add(Me.Button7)
        Me.TabPage1.Controls.Add(Me.Label92)
        Me.TabPage1.Controls.Add(Me.Label93)
        Me.TabPage1.Controls.Add(Me.Label94)
        Me.TabPage1.Controls.Add(Me.Label95)
        Me.TabPage1.Controls.Add(Me.TextBox10)
        Me.TabPage1.Controls.Add(Me.TextBox11)
        Me.TabPage1.Controls.Add(Me.TextBox12)
        Me.TabPage1.Controls.Add(Me.TextBox13)
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.btnEliminarZona)
        Me.TabPage1.Controls.Add(Me.btnGuardarZona)
        Me.TabPage1.Controls.Add(Me.btnCancelarZona)
        Me.TabPage1.Controls.Add(Me.txtDescripcionZona)
        Me.TabPage1.Controls.Add(Me.Label44)
        Me.TabPage1.Controls.Add(Me.txtNombreZona)
        Me.TabPage1.Controls.Add(Me.Label43)
        Me.TabPage1.Controls.Add(Me.txtNroZona)
        Me.TabPage1.Controls.Add(Me.Label42)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(855, 669)
        Me.TabPage1.TabIndex = 2
        Me.TabPage1.Text = "ZONAS"
        Me.tablaZonas.AllowUserToAddRows = False
        Me.tablaZonas.AllowUserToDeleteRows = False
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.tablaZonas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.tablaZonas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.tablaZonas.DefaultCellStyle = DataGridViewCellStyle11
        Me.tablaZonas.Location = New System.Drawing.Point(22, 212)
        Me.tablaZonas.Name = "tablaZonas"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.tablaZonas.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.tablaZonas.RowHeadersVisible = False
        Me.tablaZonas.Size = New System.Drawing.Size(821, 425)
        Me.tablaZonas.TabIndex = 94
        Me.GroupBox9.Controls.Add(Me.RadEXTERNA)
        Me.GroupBox9.Controls.Add(Me.RadINTERNA)
        Me.GroupBox9.Location = New System.Drawing.Point(22, 127)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(446, 38)
        Me.GroupBox9.TabIndex = 102
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Tipo de Zona"
        Me.RadEXTERNA.AutoSize = True
        Me.RadEXTERNA.Location = New System.Drawing.Point(242, 13)
        Me.RadEXTERNA.Name = "RadEXTERNA"
        Me.RadEXTERNA.Size = New System.Drawing.Size(76, 17)
        Me.RadEXTERNA.TabIndex = 100
        Me.RadEXTERNA.Text = "EXTERNA"
        Me.RadEXTERNA.UseVisualStyleBackColor = True
        Me.RadINTERNA.AutoSize = True
        Me.RadINTERNA.Checked = True
        Me.RadINTERNA.Location = New System.Drawing.Point(117, 14)
        Me.RadINTERNA.Name = "RadINTERNA"
        Me.RadINTERNA.Size = New System.Drawing.Size(73, 17)
        Me.RadINTERNA.TabIndex = 99
        Me.RadINTERNA.TabStop = True
        Me.RadINTERNA.Text = "INTERNA"
        Me.RadINTERNA.UseVisualStyleBackColor = True
        Me.Panel2.BackColor = System.Drawing.Color.PowderBlue
        Me.Panel2.Controls.Add(Me.Button20)
        Me.Panel2.Controls.Add(Me.txtContrasenaCamarasZonas)
        Me.Panel2.Controls.Add(Me.txtUsuarioCamarasZonas)
        Me.Panel2.Controls.Add(Me.Label38)
        Me.Panel2.Controls.Add(Me.Label37)
        Me.Panel2.Controls.Add(Me.txtWebCamarasZonas)
        Me.Panel2.Controls.Add(Me.Label35)
        Me.Panel2.Location = New System.Drawing.Point(495, 16)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(344, 147)
        Me.Panel2.TabIndex = 189
        Me.Button20.Location = New System.Drawing.Point(173, 87)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(134, 23)
        Me.Button20.TabIndex = 195
        Me.Button20.Text = "Probar en Explorador"
        Me.Button20.UseVisualStyleBackColor = True
        Me.txtContrasenaCamarasZonas.BackColor = System.Drawing.Color.White
        Me.txtContrasenaCamarasZonas.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtContrasenaCamarasZonas.Location = New System.Drawing.Point(13, 113)
        Me.txtContrasenaCamarasZonas.Name = "txtContrasenaCamarasZonas"
        Me.txtContrasenaCamarasZonas.Size = New System.Drawing.Size(120, 20)
        Me.txtContrasenaCamarasZonas.TabIndex = 194
        Me.txtUsuarioCamarasZonas.BackColor = System.Drawing.Color.White
        Me.txtUsuarioCamarasZonas.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUsuarioCamarasZonas.Location = New System.Drawing.Point(13, 71)
        Me.txtUsuarioCamarasZonas.Name = "txtUsuarioCamarasZonas"
        Me.txtUsuarioCamarasZonas.Size = New System.Drawing.Size(120, 20)
        Me.txtUsuarioCamarasZonas.TabIndex = 193
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(46, 97)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(61, 13)
        Me.Label38.TabIndex = 192
        Me.Label38.Text = "Contraseña"
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(22, 54)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(96, 13)
        Me.Label37.TabIndex = 191
        Me.Label37.Text = "Nombre de usuario"
        Me.txtWebCamarasZonas.BackColor = System.Drawing.Color.White
        Me.txtWebCamarasZonas.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtWebCamarasZonas.Location = New System.Drawing.Point(9, 21)
        Me.txtWebCamarasZonas.Name = "txtWebCamarasZonas"
        Me.txtWebCamarasZonas.Size = New System.Drawing.Size(316, 20)
        Me.txtWebCamarasZonas.TabIndex = 190
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(6, 5)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(112, 13)
        Me.Label35.TabIndex = 189
        Me.Label35.Text = "Sitio Web de Cámaras"
        Me.txtCamaraZona.BackColor = System.Drawing.Color.White
        Me.txtCamaraZona.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCamaraZona.Location = New System.Drawing.Point(303, 26)
        Me.txtCamaraZona.Name = "txtCamaraZona"
        Me.txtCamaraZona.Size = New System.Drawing.Size(165, 20)
        Me.txtCamaraZona.TabIndex = 183
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(300, 10)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(43, 13)
        Me.Label36.TabIndex = 182
        Me.Label36.Text = "Cámara"
        Me.btn_borra_definitiva_zonas.BackColor = System.Drawing.Color.Red
        Me.btn_borra_definitiva_zonas.ForeColor = System.Drawing.Color.White
        Me.btn_borra_definitiva_zonas.Location = New System.Drawing.Point(22, 641)
        Me.btn_borra_definitiva_zonas.Name = "btn_borra_definitiva_zonas"
        Me.btn_borra_definitiva_zonas.Size = New System.Drawing.Size(156, 23)
        Me.btn_borra_definitiva_zonas.TabIndex = 180
        Me.btn_borra_definitiva_zonas.Text = "Borrar zonas deshabilitadas"
        Me.btn_borra_definitiva_zonas.UseVisualStyleBackColor = False
        Me.Button7.Location = New System.Drawing.Point(611, 643)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(75, 21)
        Me.Button7.TabIndex = 156
        Me.Button7.Text = "Nuevo..."
        Me.Button7.UseVisualStyleBackColor = True
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(474, 649)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(65, 13)
        Me.Label92.TabIndex = 155
        Me.Label92.Text = "Sin Cambios"
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(386, 649)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(59, 13)
        Me.Label93.TabIndex = 154
        Me.Label93.Text = "Modificado"
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(295, 648)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(71, 13)
        Me.Label94.TabIndex = 153
        Me.Label94.Text = "Deshabilitado"
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(235, 647)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(39, 13)
        Me.Label95.TabIndex = 152
        Me.Label95.Text = "Nuevo"
        Me.TextBox10.BackColor = System.Drawing.Color.Blue
        Me.TextBox10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox10.Location = New System.Drawing.Point(463, 644)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(10, 20)
        Me.TextBox10.TabIndex = 151
        Me.TextBox11.BackColor = System.Drawing.Color.Yellow
        Me.TextBox11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox11.Location = New System.Drawing.Point(374, 644)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(10, 20)
        Me.TextBox11.TabIndex = 150
        Me.TextBox12.BackColor = System.Drawing.Color.Red
        Me.TextBox12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox12.Location = New System.Drawing.Point(284, 643)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(10, 20)
        Me.TextBox12.TabIndex = 149
        Me.TextBox13.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TextBox13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox13.Location = New System.Drawing.Point(225, 643)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(10, 20)
        Me.TextBox13.TabIndex = 148
        Me.GroupBox4.Controls.Add(Me.radNoProcede)
        Me.GroupBox4.Controls.Add(Me.radSMS)
        Me.GroupBox4.Controls.Add(Me.RadTormenta)
        Me.GroupBox4.Controls.Add(Me.radNormal)
        Me.GroupBox4.Location = New System.Drawing.Point(22, 48)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(446, 78)
        Me.GroupBox4.TabIndex = 96
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Modo de Reportar esta zona"
        Me.radNoProcede.AutoSize = True
        Me.radNoProcede.Location = New System.Drawing.Point(24, 57)
        Me.radNoProcede.Name = "radNoProcede"
        Me.radNoProcede.Size = New System.Drawing.Size(230, 17)
        Me.radNoProcede.TabIndex = 102
        Me.radNoProcede.TabStop = True
        Me.radNoProcede.Text = "No se procede (se archivará en el histórico)"
        Me.radNoProcede.UseVisualStyleBackColor = True
        Me.radSMS.AutoSize = True
        Me.radSMS.Location = New System.Drawing.Point(24, 42)
        Me.radSMS.Name = "radSMS"
        Me.radSMS.Size = New System.Drawing.Size(204, 17)
        Me.radSMS.TabIndex = 101
        Me.radSMS.TabStop = True
        Me.radSMS.Text = "SMS (solo envía SMS no se procede)"
        Me.radSMS.UseVisualStyleBackColor = True
        Me.RadTormenta.AutoSize = True
        Me.RadTormenta.Location = New System.Drawing.Point(24, 27)
        Me.RadTormenta.Name = "RadTormenta"
        Me.RadTormenta.Size = New System.Drawing.Size(377, 17)
        Me.RadTormenta.TabIndex = 100

    End Sub

End Class
