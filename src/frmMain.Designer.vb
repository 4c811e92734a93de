<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.srv3 = New System.Windows.Forms.TextBox()
        Me.srv2 = New System.Windows.Forms.TextBox()
        Me.srv1 = New System.Windows.Forms.TextBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ConfiguraciónToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParámetrosDeConexiónToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OperadoresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OperadoresParserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PlantillasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GruposToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MinoristasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EquiposToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CambioDeOperadorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EquivalenciasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TiposDeCuentaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FeriadosNacionalesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CuentasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdminCuentasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ServicesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConsultasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NovedadesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AbonadosEntornoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CantidadDeSeñalesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerFiltrosActivosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.verifica = New System.Windows.Forms.Timer(Me.components)
        Me.Vuelve_a_principal = New System.Windows.Forms.Timer(Me.components)
        Me.actualiza_timer = New System.Windows.Forms.Timer(Me.components)
        Me.Grupo_actualizacion = New System.Windows.Forms.GroupBox()
        Me.rotulo_segunda_barra = New System.Windows.Forms.Label()
        Me.rotulo_primer_barra = New System.Windows.Forms.Label()
        Me.segunda_barra = New System.Windows.Forms.ProgressBar()
        Me.primer_barra = New System.Windows.Forms.ProgressBar()
        Me.MenuStrip1.SuspendLayout()
        Me.Grupo_actualizacion.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(901, 671)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 13)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "SRV 3"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(819, 670)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 13)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "SRV 2"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(735, 670)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "SRV 1"
        '
        'srv3
        '
        Me.srv3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.srv3.BackColor = System.Drawing.Color.Green
        Me.srv3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.srv3.ForeColor = System.Drawing.Color.White
        Me.srv3.Location = New System.Drawing.Point(886, 667)
        Me.srv3.Name = "srv3"
        Me.srv3.ReadOnly = True
        Me.srv3.Size = New System.Drawing.Size(15, 20)
        Me.srv3.TabIndex = 15
        '
        'srv2
        '
        Me.srv2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.srv2.BackColor = System.Drawing.Color.Green
        Me.srv2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.srv2.ForeColor = System.Drawing.Color.White
        Me.srv2.Location = New System.Drawing.Point(803, 667)
        Me.srv2.Name = "srv2"
        Me.srv2.ReadOnly = True
        Me.srv2.Size = New System.Drawing.Size(15, 20)
        Me.srv2.TabIndex = 14
        '
        'srv1
        '
        Me.srv1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.srv1.BackColor = System.Drawing.Color.Green
        Me.srv1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.srv1.ForeColor = System.Drawing.Color.White
        Me.srv1.Location = New System.Drawing.Point(720, 667)
        Me.srv1.Name = "srv1"
        Me.srv1.ReadOnly = True
        Me.srv1.Size = New System.Drawing.Size(15, 20)
        Me.srv1.TabIndex = 13
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConfiguraciónToolStripMenuItem, Me.CuentasToolStripMenuItem, Me.ConsultasToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(946, 24)
        Me.MenuStrip1.TabIndex = 19
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ConfiguraciónToolStripMenuItem
        '
        Me.ConfiguraciónToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ParámetrosDeConexiónToolStripMenuItem, Me.OperadoresToolStripMenuItem, Me.OperadoresParserToolStripMenuItem, Me.PlantillasToolStripMenuItem, Me.GruposToolStripMenuItem, Me.MinoristasToolStripMenuItem, Me.EquiposToolStripMenuItem, Me.CambioDeOperadorToolStripMenuItem, Me.EquivalenciasToolStripMenuItem, Me.TiposDeCuentaToolStripMenuItem, Me.FeriadosNacionalesToolStripMenuItem})
        Me.ConfiguraciónToolStripMenuItem.Name = "ConfiguraciónToolStripMenuItem"
        Me.ConfiguraciónToolStripMenuItem.Size = New System.Drawing.Size(95, 20)
        Me.ConfiguraciónToolStripMenuItem.Text = "&Configuración"
        '
        'ParámetrosDeConexiónToolStripMenuItem
        '
        Me.ParámetrosDeConexiónToolStripMenuItem.Name = "ParámetrosDeConexiónToolStripMenuItem"
        Me.ParámetrosDeConexiónToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.ParámetrosDeConexiónToolStripMenuItem.Text = "Parámetros de conexión"
        '
        'OperadoresToolStripMenuItem
        '
        Me.OperadoresToolStripMenuItem.Name = "OperadoresToolStripMenuItem"
        Me.OperadoresToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.OperadoresToolStripMenuItem.Text = "Operadores"
        '
        'OperadoresParserToolStripMenuItem
        '
        Me.OperadoresParserToolStripMenuItem.Name = "OperadoresParserToolStripMenuItem"
        Me.OperadoresParserToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.OperadoresParserToolStripMenuItem.Text = "Operadores Parser"
        '
        'PlantillasToolStripMenuItem
        '
        Me.PlantillasToolStripMenuItem.Name = "PlantillasToolStripMenuItem"
        Me.PlantillasToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.PlantillasToolStripMenuItem.Text = "Plantillas"
        '
        'GruposToolStripMenuItem
        '
        Me.GruposToolStripMenuItem.Name = "GruposToolStripMenuItem"
        Me.GruposToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.GruposToolStripMenuItem.Text = "Grupos"
        '
        'MinoristasToolStripMenuItem
        '
        Me.MinoristasToolStripMenuItem.Name = "MinoristasToolStripMenuItem"
        Me.MinoristasToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.MinoristasToolStripMenuItem.Text = "Minoristas"
        '
        'EquiposToolStripMenuItem
        '
        Me.EquiposToolStripMenuItem.Name = "EquiposToolStripMenuItem"
        Me.EquiposToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.EquiposToolStripMenuItem.Text = "Equipos"
        '
        'CambioDeOperadorToolStripMenuItem
        '
        Me.CambioDeOperadorToolStripMenuItem.Name = "CambioDeOperadorToolStripMenuItem"
        Me.CambioDeOperadorToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.CambioDeOperadorToolStripMenuItem.Text = "Cambio de operador"
        '
        'EquivalenciasToolStripMenuItem
        '
        Me.EquivalenciasToolStripMenuItem.Name = "EquivalenciasToolStripMenuItem"
        Me.EquivalenciasToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.EquivalenciasToolStripMenuItem.Text = "Equivalencias"
        '
        'TiposDeCuentaToolStripMenuItem
        '
        Me.TiposDeCuentaToolStripMenuItem.Name = "TiposDeCuentaToolStripMenuItem"
        Me.TiposDeCuentaToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.TiposDeCuentaToolStripMenuItem.Text = "Tipos de Cuenta"
        '
        'FeriadosNacionalesToolStripMenuItem
        '
        Me.FeriadosNacionalesToolStripMenuItem.Name = "FeriadosNacionalesToolStripMenuItem"
        Me.FeriadosNacionalesToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.FeriadosNacionalesToolStripMenuItem.Text = "Feriados Nacionales"
        '
        'CuentasToolStripMenuItem
        '
        Me.CuentasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AdminCuentasToolStripMenuItem, Me.ServicesToolStripMenuItem})
        Me.CuentasToolStripMenuItem.Name = "CuentasToolStripMenuItem"
        Me.CuentasToolStripMenuItem.Size = New System.Drawing.Size(62, 20)
        Me.CuentasToolStripMenuItem.Text = "C&uentas"
        '
        'AdminCuentasToolStripMenuItem
        '
        Me.AdminCuentasToolStripMenuItem.Name = "AdminCuentasToolStripMenuItem"
        Me.AdminCuentasToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.AdminCuentasToolStripMenuItem.Text = "Admin cuentas"
        '
        'ServicesToolStripMenuItem
        '
        Me.ServicesToolStripMenuItem.Name = "ServicesToolStripMenuItem"
        Me.ServicesToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.ServicesToolStripMenuItem.Text = " Services"
        '
        'ConsultasToolStripMenuItem
        '
        Me.ConsultasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NovedadesToolStripMenuItem, Me.AbonadosEntornoToolStripMenuItem, Me.ReportesToolStripMenuItem, Me.CantidadDeSeñalesToolStripMenuItem, Me.VerFiltrosActivosToolStripMenuItem})
        Me.ConsultasToolStripMenuItem.Name = "ConsultasToolStripMenuItem"
        Me.ConsultasToolStripMenuItem.Size = New System.Drawing.Size(71, 20)
        Me.ConsultasToolStripMenuItem.Text = "C&onsultas"
        '
        'NovedadesToolStripMenuItem
        '
        Me.NovedadesToolStripMenuItem.Name = "NovedadesToolStripMenuItem"
        Me.NovedadesToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.NovedadesToolStripMenuItem.Text = "Novedades"
        '
        'AbonadosEntornoToolStripMenuItem
        '
        Me.AbonadosEntornoToolStripMenuItem.Name = "AbonadosEntornoToolStripMenuItem"
        Me.AbonadosEntornoToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.AbonadosEntornoToolStripMenuItem.Text = "Abonados Entorno"
        '
        'ReportesToolStripMenuItem
        '
        Me.ReportesToolStripMenuItem.Name = "ReportesToolStripMenuItem"
        Me.ReportesToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.ReportesToolStripMenuItem.Text = "Reportes"
        '
        'CantidadDeSeñalesToolStripMenuItem
        '
        Me.CantidadDeSeñalesToolStripMenuItem.Name = "CantidadDeSeñalesToolStripMenuItem"
        Me.CantidadDeSeñalesToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.CantidadDeSeñalesToolStripMenuItem.Text = "Cantidad de señales"
        '
        'VerFiltrosActivosToolStripMenuItem
        '
        Me.VerFiltrosActivosToolStripMenuItem.Name = "VerFiltrosActivosToolStripMenuItem"
        Me.VerFiltrosActivosToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.VerFiltrosActivosToolStripMenuItem.Text = "Ver Filtros Activos"
        '
        'verifica
        '
        Me.verifica.Enabled = True
        Me.verifica.Interval = 10000
        '
        'Vuelve_a_principal
        '
        Me.Vuelve_a_principal.Enabled = True
        Me.Vuelve_a_principal.Interval = 300000
        '
        'actualiza_timer
        '
        Me.actualiza_timer.Enabled = True
        Me.actualiza_timer.Interval = 5000
        '
        'Grupo_actualizacion
        '
        Me.Grupo_actualizacion.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Grupo_actualizacion.Controls.Add(Me.rotulo_segunda_barra)
        Me.Grupo_actualizacion.Controls.Add(Me.rotulo_primer_barra)
        Me.Grupo_actualizacion.Controls.Add(Me.segunda_barra)
        Me.Grupo_actualizacion.Controls.Add(Me.primer_barra)
        Me.Grupo_actualizacion.Location = New System.Drawing.Point(8, 610)
        Me.Grupo_actualizacion.Name = "Grupo_actualizacion"
        Me.Grupo_actualizacion.Size = New System.Drawing.Size(693, 81)
        Me.Grupo_actualizacion.TabIndex = 20
        Me.Grupo_actualizacion.TabStop = False
        Me.Grupo_actualizacion.Text = "Actualizacion automática en curso"
        Me.Grupo_actualizacion.Visible = False
        '
        'rotulo_segunda_barra
        '
        Me.rotulo_segunda_barra.AutoSize = True
        Me.rotulo_segunda_barra.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rotulo_segunda_barra.Location = New System.Drawing.Point(6, 19)
        Me.rotulo_segunda_barra.Name = "rotulo_segunda_barra"
        Me.rotulo_segunda_barra.Size = New System.Drawing.Size(216, 13)
        Me.rotulo_segunda_barra.TabIndex = 3
        Me.rotulo_segunda_barra.Text = "Conectando a Servidor - Fase 1 de 4"
        '
        'rotulo_primer_barra
        '
        Me.rotulo_primer_barra.AutoSize = True
        Me.rotulo_primer_barra.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rotulo_primer_barra.Location = New System.Drawing.Point(6, 49)
        Me.rotulo_primer_barra.Name = "rotulo_primer_barra"
        Me.rotulo_primer_barra.Size = New System.Drawing.Size(121, 13)
        Me.rotulo_primer_barra.TabIndex = 2
        Me.rotulo_primer_barra.Text = "Progreso de archivo"
        '
        'segunda_barra
        '
        Me.segunda_barra.Location = New System.Drawing.Point(8, 35)
        Me.segunda_barra.Name = "segunda_barra"
        Me.segunda_barra.Size = New System.Drawing.Size(672, 10)
        Me.segunda_barra.TabIndex = 1
        '
        'primer_barra
        '
        Me.primer_barra.Location = New System.Drawing.Point(8, 65)
        Me.primer_barra.Name = "primer_barra"
        Me.primer_barra.Size = New System.Drawing.Size(672, 10)
        Me.primer_barra.TabIndex = 0
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(946, 699)
        Me.Controls.Add(Me.Grupo_actualizacion)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.srv3)
        Me.Controls.Add(Me.srv2)
        Me.Controls.Add(Me.srv1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmMain"
        Me.Text = "Módulo de administración de cuentas"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Grupo_actualizacion.ResumeLayout(False)
        Me.Grupo_actualizacion.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents srv3 As System.Windows.Forms.TextBox
    Friend WithEvents srv2 As System.Windows.Forms.TextBox
    Friend WithEvents srv1 As System.Windows.Forms.TextBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ConfiguraciónToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParámetrosDeConexiónToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OperadoresToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PlantillasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GruposToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MinoristasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EquiposToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CambioDeOperadorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EquivalenciasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TiposDeCuentaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CuentasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdminCuentasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ServicesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConsultasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NovedadesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AbonadosEntornoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CantidadDeSeñalesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents verifica As System.Windows.Forms.Timer
    Friend WithEvents Vuelve_a_principal As System.Windows.Forms.Timer
    Friend WithEvents actualiza_timer As System.Windows.Forms.Timer
    Friend WithEvents Grupo_actualizacion As System.Windows.Forms.GroupBox
    Friend WithEvents rotulo_segunda_barra As System.Windows.Forms.Label
    Friend WithEvents rotulo_primer_barra As System.Windows.Forms.Label
    Friend WithEvents segunda_barra As System.Windows.Forms.ProgressBar
    Friend WithEvents primer_barra As System.Windows.Forms.ProgressBar
    Friend WithEvents VerFiltrosActivosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OperadoresParserToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FeriadosNacionalesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
