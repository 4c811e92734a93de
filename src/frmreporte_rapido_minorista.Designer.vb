<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmreporte_rapido_minorista
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmreporte_rapido_minorista))
        Me.Cuentas = New System.Windows.Forms.DataGridView()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbMinorista = New System.Windows.Forms.ComboBox()
        Me.Consultar = New System.Windows.Forms.Button()
        Me.Minorista_actual = New System.Windows.Forms.Label()
        CType(Me.Cuentas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Cuentas
        '
        Me.Cuentas.AllowUserToAddRows = False
        Me.Cuentas.AllowUserToDeleteRows = False
        Me.Cuentas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Cuentas.Location = New System.Drawing.Point(1, 6)
        Me.Cuentas.Name = "Cuentas"
        Me.Cuentas.ReadOnly = True
        Me.Cuentas.RowHeadersVisible = False
        Me.Cuentas.Size = New System.Drawing.Size(660, 330)
        Me.Cuentas.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 350)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Minorista:"
        '
        'cmbMinorista
        '
        Me.cmbMinorista.FormattingEnabled = True
        Me.cmbMinorista.Location = New System.Drawing.Point(70, 346)
        Me.cmbMinorista.Name = "cmbMinorista"
        Me.cmbMinorista.Size = New System.Drawing.Size(150, 21)
        Me.cmbMinorista.TabIndex = 2
        '
        'Consultar
        '
        Me.Consultar.Location = New System.Drawing.Point(560, 344)
        Me.Consultar.Name = "Consultar"
        Me.Consultar.Size = New System.Drawing.Size(100, 25)
        Me.Consultar.TabIndex = 3
        Me.Consultar.Text = "Consultar"
        Me.Consultar.UseVisualStyleBackColor = True
        '
        'Minorista_actual
        '
        Me.Minorista_actual.AutoSize = True
        Me.Minorista_actual.Location = New System.Drawing.Point(240, 350)
        Me.Minorista_actual.Name = "Minorista_actual"
        Me.Minorista_actual.Size = New System.Drawing.Size(0, 13)
        Me.Minorista_actual.TabIndex = 4
        '
        'frmreporte_rapido_minorista
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(664, 378)
        Me.Controls.Add(Me.Minorista_actual)
        Me.Controls.Add(Me.Consultar)
        Me.Controls.Add(Me.cmbMinorista)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Cuentas)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmreporte_rapido_minorista"
        Me.Text = "Reporte rápido por minorista"
        CType(Me.Cuentas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Cuentas As System.Windows.Forms.DataGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbMinorista As System.Windows.Forms.ComboBox
    Friend WithEvents Consultar As System.Windows.Forms.Button
    Friend WithEvents Minorista_actual As System.Windows.Forms.Label
End Class
