<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEquivalencias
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
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEquivalencias))
        Me.btnAceptar = New System.Windows.Forms.Button()
        Me.DatosEquivalencias = New System.Windows.Forms.DataGridView()
        Me.btnNuevo = New System.Windows.Forms.Button()
        Me.btnBorraSel = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.btnAgregaGraba = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCS = New System.Windows.Forms.TextBox()
        Me.txtCI = New System.Windows.Forms.TextBox()
        Me.txtDriver = New System.Windows.Forms.TextBox()
        Me.cmbGS = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.DatosEquivalencias, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnAceptar
        '
        Me.btnAceptar.Location = New System.Drawing.Point(347, 469)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(83, 24)
        Me.btnAceptar.TabIndex = 1
        Me.btnAceptar.Text = "Aceptar"
        Me.btnAceptar.UseVisualStyleBackColor = True
        '
        'DatosEquivalencias
        '
        Me.DatosEquivalencias.AllowUserToAddRows = False
        Me.DatosEquivalencias.AllowUserToDeleteRows = False
        Me.DatosEquivalencias.AllowUserToOrderColumns = True
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DatosEquivalencias.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle24
        Me.DatosEquivalencias.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DatosEquivalencias.Location = New System.Drawing.Point(10, 12)
        Me.DatosEquivalencias.Name = "DatosEquivalencias"
        Me.DatosEquivalencias.ReadOnly = True
        Me.DatosEquivalencias.RowHeadersVisible = False
        Me.DatosEquivalencias.Size = New System.Drawing.Size(425, 325)
        Me.DatosEquivalencias.TabIndex = 2
        '
        'btnNuevo
        '
        Me.btnNuevo.Location = New System.Drawing.Point(239, 344)
        Me.btnNuevo.Name = "btnNuevo"
        Me.btnNuevo.Size = New System.Drawing.Size(75, 25)
        Me.btnNuevo.TabIndex = 174
        Me.btnNuevo.Text = "&Nuevo..."
        Me.btnNuevo.UseVisualStyleBackColor = True
        '
        'btnBorraSel
        '
        Me.btnBorraSel.Location = New System.Drawing.Point(320, 344)
        Me.btnBorraSel.Name = "btnBorraSel"
        Me.btnBorraSel.Size = New System.Drawing.Size(115, 25)
        Me.btnBorraSel.TabIndex = 173
        Me.btnBorraSel.Text = "&Borra seleccionado"
        Me.btnBorraSel.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.txtID)
        Me.Panel1.Controls.Add(Me.btnAgregaGraba)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.txtCS)
        Me.Panel1.Controls.Add(Me.txtCI)
        Me.Panel1.Controls.Add(Me.txtDriver)
        Me.Panel1.Controls.Add(Me.cmbGS)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(10, 375)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(424, 88)
        Me.Panel1.TabIndex = 175
        '
        'txtID
        '
        Me.txtID.Location = New System.Drawing.Point(31, 59)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(43, 20)
        Me.txtID.TabIndex = 191
        Me.txtID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtID.Visible = False
        '
        'btnAgregaGraba
        '
        Me.btnAgregaGraba.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnAgregaGraba.Location = New System.Drawing.Point(120, 59)
        Me.btnAgregaGraba.Name = "btnAgregaGraba"
        Me.btnAgregaGraba.Size = New System.Drawing.Size(159, 25)
        Me.btnAgregaGraba.TabIndex = 190
        Me.btnAgregaGraba.Text = "Agregar / Grabar Equivalencia"
        Me.btnAgregaGraba.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Wingdings", 48.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(164, -6)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(87, 71)
        Me.Label5.TabIndex = 190
        Me.Label5.Text = "Ü"
        '
        'txtCS
        '
        Me.txtCS.Location = New System.Drawing.Point(337, 30)
        Me.txtCS.Name = "txtCS"
        Me.txtCS.Size = New System.Drawing.Size(68, 20)
        Me.txtCS.TabIndex = 189
        Me.txtCS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCI
        '
        Me.txtCI.Location = New System.Drawing.Point(95, 30)
        Me.txtCI.Name = "txtCI"
        Me.txtCI.Size = New System.Drawing.Size(58, 20)
        Me.txtCI.TabIndex = 187
        Me.txtCI.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDriver
        '
        Me.txtDriver.Location = New System.Drawing.Point(95, 5)
        Me.txtDriver.Name = "txtDriver"
        Me.txtDriver.Size = New System.Drawing.Size(58, 20)
        Me.txtDriver.TabIndex = 186
        Me.txtDriver.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmbGS
        '
        Me.cmbGS.FormattingEnabled = True
        Me.cmbGS.Location = New System.Drawing.Point(336, 5)
        Me.cmbGS.Name = "cmbGS"
        Me.cmbGS.Size = New System.Drawing.Size(69, 21)
        Me.cmbGS.TabIndex = 188
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(255, 30)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 13)
        Me.Label4.TabIndex = 184
        Me.Label4.Text = "Cuenta Salida:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 13)
        Me.Label2.TabIndex = 182
        Me.Label2.Text = "Cuenta Ingreso:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(259, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 13)
        Me.Label3.TabIndex = 183
        Me.Label3.Text = "Grupo Salida:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 13)
        Me.Label1.TabIndex = 181
        Me.Label1.Text = "Driver Ingreso:"
        '
        'frmEquivalencias
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(439, 496)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnNuevo)
        Me.Controls.Add(Me.btnBorraSel)
        Me.Controls.Add(Me.DatosEquivalencias)
        Me.Controls.Add(Me.btnAceptar)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmEquivalencias"
        Me.Text = "EQUIVALENCIAS DE CUENTAS"
        CType(Me.DatosEquivalencias, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnAceptar As System.Windows.Forms.Button
    Friend WithEvents DatosEquivalencias As System.Windows.Forms.DataGridView
    Friend WithEvents btnNuevo As System.Windows.Forms.Button
    Friend WithEvents btnBorraSel As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnAgregaGraba As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtCS As System.Windows.Forms.TextBox
    Friend WithEvents txtCI As System.Windows.Forms.TextBox
    Friend WithEvents txtDriver As System.Windows.Forms.TextBox
    Friend WithEvents cmbGS As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtID As System.Windows.Forms.TextBox
End Class
