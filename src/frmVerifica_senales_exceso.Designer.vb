<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVerifica_senales_exceso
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVerifica_senales_exceso))
        Me.tabla = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cantidad_x_dia = New System.Windows.Forms.TextBox()
        Me.txtCPolicial = New System.Windows.Forms.TextBox()
        Me.txtArea = New System.Windows.Forms.TextBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Button1 = New System.Windows.Forms.Button()
        Me.analizar = New System.Windows.Forms.Button()
        CType(Me.tabla, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabla
        '
        Me.tabla.AllowUserToAddRows = False
        Me.tabla.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tabla.Location = New System.Drawing.Point(102, 12)
        Me.tabla.Name = "tabla"
        Me.tabla.RowHeadersVisible = False
        Me.tabla.Size = New System.Drawing.Size(706, 502)
        Me.tabla.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(99, 523)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(243, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Señales en exceso por cuenta mas de xxx por día"
        '
        'cantidad_x_dia
        '
        Me.cantidad_x_dia.Location = New System.Drawing.Point(348, 523)
        Me.cantidad_x_dia.Name = "cantidad_x_dia"
        Me.cantidad_x_dia.Size = New System.Drawing.Size(53, 20)
        Me.cantidad_x_dia.TabIndex = 2
        Me.cantidad_x_dia.Text = "100"
        Me.cantidad_x_dia.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCPolicial
        '
        Me.txtCPolicial.Location = New System.Drawing.Point(12, 44)
        Me.txtCPolicial.Name = "txtCPolicial"
        Me.txtCPolicial.Size = New System.Drawing.Size(84, 20)
        Me.txtCPolicial.TabIndex = 3
        '
        'txtArea
        '
        Me.txtArea.Location = New System.Drawing.Point(12, 70)
        Me.txtArea.Name = "txtArea"
        Me.txtArea.Size = New System.Drawing.Size(84, 20)
        Me.txtArea.TabIndex = 4
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 6000
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button1.Location = New System.Drawing.Point(12, 338)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "Cancelar"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'analizar
        '
        Me.analizar.Location = New System.Drawing.Point(12, 260)
        Me.analizar.Name = "analizar"
        Me.analizar.Size = New System.Drawing.Size(75, 23)
        Me.analizar.TabIndex = 6
        Me.analizar.Text = "Analizar"
        Me.analizar.UseVisualStyleBackColor = True
        '
        'frmVerifica_senales_exceso
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(820, 547)
        Me.Controls.Add(Me.analizar)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.txtArea)
        Me.Controls.Add(Me.txtCPolicial)
        Me.Controls.Add(Me.cantidad_x_dia)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tabla)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmVerifica_senales_exceso"
        Me.Text = "Verifica exceso de cantidad de señales"
        CType(Me.tabla, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tabla As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cantidad_x_dia As System.Windows.Forms.TextBox
    Friend WithEvents txtCPolicial As System.Windows.Forms.TextBox
    Friend WithEvents txtArea As System.Windows.Forms.TextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents analizar As System.Windows.Forms.Button
End Class
