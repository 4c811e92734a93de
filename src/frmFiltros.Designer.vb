<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFiltros
    Inherits System.Windows.Forms.Form

    'Form invalida a Dispose para limpiar la lista de componentes.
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFiltros))
        Me.Frame14 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnfcargar = New System.Windows.Forms.Button()
        Me.tablaFiltros = New System.Windows.Forms.DataGridView()
        Me.Frame16 = New System.Windows.Forms.GroupBox()
        Me.txtFcantidad = New System.Windows.Forms.TextBox()
        Me.btnEliminarFiltro = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Minorista_actual = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCuenta = New System.Windows.Forms.TextBox()
        Me.txtmensaje = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Frame14.SuspendLayout()
        CType(Me.tablaFiltros, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame16.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame14
        '
        Me.Frame14.BackColor = System.Drawing.SystemColors.Control
        Me.Frame14.Controls.Add(Me.Label4)
        Me.Frame14.Controls.Add(Me.Label2)
        Me.Frame14.Controls.Add(Me.btnfcargar)
        Me.Frame14.Controls.Add(Me.tablaFiltros)
        Me.Frame14.Controls.Add(Me.Frame16)
        Me.Frame14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame14.Location = New System.Drawing.Point(4, 12)
        Me.Frame14.Name = "Frame14"
        Me.Frame14.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame14.Size = New System.Drawing.Size(771, 333)
        Me.Frame14.TabIndex = 86
        Me.Frame14.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(250, 42)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(273, 20)
        Me.Label4.TabIndex = 91
        Me.Label4.Text = " solicítelo a la operadora de la central."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(201, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(353, 20)
        Me.Label2.TabIndex = 90
        Me.Label2.Text = "NOTA: Si usted quiere filtrar una señal específica"
        '
        'btnfcargar
        '
        Me.btnfcargar.Enabled = False
        Me.btnfcargar.Location = New System.Drawing.Point(579, 15)
        Me.btnfcargar.Name = "btnfcargar"
        Me.btnfcargar.Size = New System.Drawing.Size(162, 46)
        Me.btnfcargar.TabIndex = 86
        Me.btnfcargar.Text = "Cargar Filtro a todas las señales de esta cuenta"
        Me.btnfcargar.UseVisualStyleBackColor = True
        '
        'tablaFiltros
        '
        Me.tablaFiltros.AllowUserToAddRows = False
        Me.tablaFiltros.AllowUserToDeleteRows = False
        Me.tablaFiltros.AllowUserToOrderColumns = True
        Me.tablaFiltros.AllowUserToResizeRows = False
        Me.tablaFiltros.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.tablaFiltros.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.tablaFiltros.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.tablaFiltros.DefaultCellStyle = DataGridViewCellStyle2
        Me.tablaFiltros.Location = New System.Drawing.Point(8, 71)
        Me.tablaFiltros.Name = "tablaFiltros"
        Me.tablaFiltros.ReadOnly = True
        Me.tablaFiltros.RowHeadersVisible = False
        Me.tablaFiltros.RowTemplate.Height = 19
        Me.tablaFiltros.RowTemplate.ReadOnly = True
        Me.tablaFiltros.Size = New System.Drawing.Size(760, 259)
        Me.tablaFiltros.TabIndex = 0
        '
        'Frame16
        '
        Me.Frame16.BackColor = System.Drawing.SystemColors.Control
        Me.Frame16.Controls.Add(Me.txtFcantidad)
        Me.Frame16.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Frame16.Location = New System.Drawing.Point(23, 8)
        Me.Frame16.Name = "Frame16"
        Me.Frame16.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame16.Size = New System.Drawing.Size(169, 57)
        Me.Frame16.TabIndex = 89
        Me.Frame16.TabStop = False
        Me.Frame16.Text = "Cantidad en minutos"
        '
        'txtFcantidad
        '
        Me.txtFcantidad.AcceptsReturn = True
        Me.txtFcantidad.BackColor = System.Drawing.SystemColors.Window
        Me.txtFcantidad.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFcantidad.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFcantidad.Location = New System.Drawing.Point(16, 24)
        Me.txtFcantidad.MaxLength = 0
        Me.txtFcantidad.Name = "txtFcantidad"
        Me.txtFcantidad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFcantidad.Size = New System.Drawing.Size(128, 21)
        Me.txtFcantidad.TabIndex = 92
        Me.txtFcantidad.Text = "15"
        Me.txtFcantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnEliminarFiltro
        '
        Me.btnEliminarFiltro.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnEliminarFiltro.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnEliminarFiltro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnEliminarFiltro.Location = New System.Drawing.Point(549, 351)
        Me.btnEliminarFiltro.Name = "btnEliminarFiltro"
        Me.btnEliminarFiltro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnEliminarFiltro.Size = New System.Drawing.Size(225, 25)
        Me.btnEliminarFiltro.TabIndex = 98
        Me.btnEliminarFiltro.Text = "<ELIMINAR FILTROS SELECCIONADOS>"
        Me.btnEliminarFiltro.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 357)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 13)
        Me.Label1.TabIndex = 99
        Me.Label1.Text = "Minorista Actual"
        '
        'Minorista_actual
        '
        Me.Minorista_actual.AutoSize = True
        Me.Minorista_actual.Location = New System.Drawing.Point(98, 357)
        Me.Minorista_actual.Name = "Minorista_actual"
        Me.Minorista_actual.Size = New System.Drawing.Size(0, 13)
        Me.Minorista_actual.TabIndex = 100
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(158, 358)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 13)
        Me.Label3.TabIndex = 101
        Me.Label3.Text = "Cuenta"
        '
        'txtCuenta
        '
        Me.txtCuenta.Location = New System.Drawing.Point(201, 354)
        Me.txtCuenta.Name = "txtCuenta"
        Me.txtCuenta.ReadOnly = True
        Me.txtCuenta.Size = New System.Drawing.Size(72, 20)
        Me.txtCuenta.TabIndex = 102
        '
        'txtmensaje
        '
        Me.txtmensaje.AutoSize = True
        Me.txtmensaje.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtmensaje.Location = New System.Drawing.Point(275, 357)
        Me.txtmensaje.Name = "txtmensaje"
        Me.txtmensaje.Size = New System.Drawing.Size(181, 16)
        Me.txtmensaje.TabIndex = 105
        Me.txtmensaje.Text = "Actualizando listado en : "
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'frmFiltros
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(787, 380)
        Me.Controls.Add(Me.txtmensaje)
        Me.Controls.Add(Me.txtCuenta)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Minorista_actual)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnEliminarFiltro)
        Me.Controls.Add(Me.Frame14)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmFiltros"
        Me.Text = "Filtros"
        Me.Frame14.ResumeLayout(False)
        Me.Frame14.PerformLayout()
        CType(Me.tablaFiltros, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame16.ResumeLayout(False)
        Me.Frame16.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents Frame14 As System.Windows.Forms.GroupBox
    Friend WithEvents btnfcargar As System.Windows.Forms.Button
    Public WithEvents tablaFiltros As System.Windows.Forms.DataGridView
    Public WithEvents Frame16 As System.Windows.Forms.GroupBox
    Public WithEvents txtFcantidad As System.Windows.Forms.TextBox
    Public WithEvents btnEliminarFiltro As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Minorista_actual As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCuenta As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtmensaje As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
