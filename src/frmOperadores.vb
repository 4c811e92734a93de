Imports MySql.Data.MySqlClient

Public Class frmOperadores

    Private Sub btnGuardar_Click(sender As System.Object, e As System.EventArgs) Handles btnGuardar.Click
        'se verifica los datos
        If txtUsername.Text = "" Then
            ' Each check stops at the first empty required field and puts focus there. Apellido,
            ' dirección and teléfono are never checked, so they may be saved empty.
            MsgBox("Falta <Nombre de Usuario> para el operador", MsgBoxStyle.Exclamation, "ADVERTENCIA")
            txtUsername.Focus()
            Exit Sub
        End If
        If txtClave.Text = "" Then
            MsgBox("Falta <CLAVE> para el operador", MsgBoxStyle.Exclamation, "ADVERTENCIA")
            txtClave.Focus()
            Exit Sub
        End If
        If txtClave2.Text = "" Then
            MsgBox("Falta repetir la <CALVE> para el operador", MsgBoxStyle.Exclamation, "ADVERTENCIA")
            txtClave2.Focus()
            Exit Sub
        End If
        If txtNombre.Text = "" Then
            MsgBox("Falta <Nombre> para el operador", MsgBoxStyle.Exclamation, "ADVERTENCIA")
            txtNombre.Focus()
            Exit Sub
        End If
        If cmbActivo.Text = "" Then
            MsgBox("Falta <Estado> para el operador", MsgBoxStyle.Exclamation, "ADVERTENCIA")
            cmbActivo.Focus()
            Exit Sub
        End If
        ' A mismatch clears both password boxes, so the user must type the pair again rather than
        ' correct only one.
        If txtClave.Text <> txtClave2.Text Then
            MsgBox("No coinciden las claves, ingreselas nuevamente", MsgBoxStyle.Exclamation, "ADVERTENCIA")
            txtClave.Text = ""
            txtClave2.Text = ""
            txtClave.Focus()
            Exit Sub
        End If

        Dim nuevo_operador As String = "NUEVO OPERADOR"
        ' The literal must match the first item added in the load handler; any other combo text is
        ' treated as an existing operator and updated.
        If cmbOperadores.Text = nuevo_operador Then
            strsql = "insert into n_operadores(username,clave,nom_operador,ape_operador,dir_operador,tel_operador,activo) values ('" & EscaparSql(txtUsername.Text) & "','" & EscaparSql(txtClave.Text) & "','" & EscaparSql(txtNombre.Text) & "','" & EscaparSql(txtApellido.Text) & "','" & EscaparSql(txtDireccion.Text) & "','" & EscaparSql(txtTelefono.Text) & "','" & EscaparSql(cmbActivo.Text) & "')"
            mysql_execute(strsql)
            MsgBox("Nuevo operador creado con éxito")
        Else
            ' The row is found by username. On existing operators the username box is disabled
            ' after loading, so this matches the loaded row and sets username to its own value.
            strsql = "update n_operadores set username='" & EscaparSql(txtUsername.Text) & "',clave='" & EscaparSql(txtClave.Text) & "',nom_operador='" & EscaparSql(txtNombre.Text) & "',ape_operador='" & EscaparSql(txtApellido.Text) & "',dir_operador='" & EscaparSql(txtDireccion.Text) & "',tel_operador='" & EscaparSql(txtTelefono.Text) & "',activo='" & EscaparSql(cmbActivo.Text) & "' where username='" & EscaparSql(txtUsername.Text) & "'"
            mysql_execute(strsql)

            'AUDITORIA (sin la clave)
            audit.Text = Replace(strsql, ",clave='" & EscaparSql(txtClave.Text) & "'", "")
            ' Fixed group and account codes are written for every audit row from this form.
            grupox = "000"
            cuentax = "0000"
            ' The password fragment in the unnumbered line above is removed first because that
            ' pattern includes the quotes. Stripping quotes before it would leave the password in
            ' the audit text.
            audit.Text = Replace(audit.Text, "'", "")
            audit.Text = Replace(audit.Text, Chr(34), "")
            audit.Text = Replace(audit.Text, "'", "")
            audit.Text = Replace(audit.Text, "`", "")
            audit.Text = Replace(audit.Text, Chr(180), "")
            ' Produces a MySQL datetime literal, for example 2000-01-31 14:05:09.
            fechax = Format(Now, "yyyy-MM-dd HH:mm:ss")
            ' The audit text is escaped again and prefixed with N inside the literal.
            strsql = "insert into auditoria(cod_grupo,cod_cuenta,operador,fecha,dato) values ('" & grupox & "','" & cuentax & "','" & OPname & "','" & fechax & "','N" & EscaparSql(audit.Text) & "')"
            mysql_execute(strsql)

            MsgBox("Datos Actualizados con éxito")
        End If
    End Sub

    Private Sub cmbOperadores_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbOperadores.SelectedIndexChanged
        Dim nuevo_operador As String = "NUEVO OPERADOR"
        If cmbOperadores.Text <> nuevo_operador Then
            Dim operador As Object
            Dim TablaTempOp As New DataTable
            ' Items come from the load handler as "cod:username", so "17:user" splits into 17 and
            ' "user".
            operador = Split(cmbOperadores.Text, ":")
            Dim cod_operador As Long
            ' If the code part does not parse, no query runs and the table stays empty, so the
            ' fields keep their previous values.
            If Long.TryParse(Trim(CStr(operador(0))), System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, cod_operador) Then
                OpenRS(TablaTempOp, "select * from n_operadores where cod_operador=" & cod_operador.ToString(System.Globalization.CultureInfo.InvariantCulture))
            End If

            If TablaTempOp.Rows.Count > 0 Then
                Me.txtUsername.Text = TablaTempOp.Rows(0)("username").ToString()
                Me.txtUsername.Enabled = False
                Me.txtClave.Text = TablaTempOp.Rows(0)("clave").ToString()
                Me.txtClave2.Text = TablaTempOp.Rows(0)("clave").ToString()
                Me.txtNombre.Text = TablaTempOp.Rows(0)("nom_operador").ToString()
                Me.txtApellido.Text = TablaTempOp.Rows(0)("ape_operador").ToString()
                Me.txtDireccion.Text = TablaTempOp.Rows(0)("dir_operador").ToString()
                Me.txtTelefono.Text = TablaTempOp.Rows(0)("tel_operador").ToString()
                Me.cmbActivo.Text = TablaTempOp.Rows(0)("activo").ToString()
            End If
            ' Focus moves to the password even when no row was found.
            Me.txtClave.Focus()
        Else
            Me.txtUsername.Enabled = True
            Me.txtUsername.Text = ""
            Me.txtClave.Text = ""
            Me.txtClave2.Text = ""
            Me.txtNombre.Text = ""
            Me.txtApellido.Text = ""
            Me.txtDireccion.Text = ""
            Me.txtTelefono.Text = ""
            ' New operators default to active.
            Me.cmbActivo.Text = "SI"
            Me.txtUsername.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The list is rebuilt on each load, with the fields reset to new-operator mode before the
    ''' filtered operator list is read.
    ''' </summary>
    Private Sub frmOperadores_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Minorista_actual.Text = Minorista_loged

        Dim TablaTempOp As New DataTable
        cmbOperadores.Items.Clear()
        Me.txtUsername.Enabled = True
        Me.txtUsername.Text = ""
        Me.txtClave.Text = ""
        Me.txtClave2.Text = ""
        Me.txtNombre.Text = ""
        Me.txtApellido.Text = ""
        Me.txtDireccion.Text = ""
        Me.txtTelefono.Text = ""
        Me.cmbActivo.Text = "SI"


        Dim sqls As String
        If OP_sql_gr <> "" Then
            ' The group filter is reused with its column renamed, for example "cod_grupo=3"
            ' becomes "cod_minorista=3". It is joined to the retailer filter with OR.
            sqls = "select cod_operador,username from n_operadores where (" + OP_sql_gr.Replace("cod_grupo", "cod_minorista") + ")"
            If OP_sql_mi <> "" Then
                ' For example, "minorista=5" becomes "cod_minorista=5".
                sqls = sqls & " or (" + OP_sql_mi.Replace("minorista", "cod_minorista") + ")"
            End If
        Else
            ' With both filters empty, every operator is listed.
            sqls = "select cod_operador,username from n_operadores "
            If OP_sql_mi <> "" Then sqls = sqls & " where (" + OP_sql_mi.Replace("minorista", "cod_minorista") + ")"
        End If
        sqls = sqls & " order by username"

        Debug.Print(OP_sql_gr)
        Debug.Print(OP_sql_mi)
        Debug.Print(sqls)

        OpenRS(TablaTempOp, sqls)
        ' The new-operator entry is added first, so it always heads the list ahead of the
        ' username-ordered rows.
        Me.cmbOperadores.Items.Add("NUEVO OPERADOR")
        If TablaTempOp.Rows.Count > 0 Then
            For i As Integer = 0 To TablaTempOp.Rows.Count - 1
                Me.cmbOperadores.Items.Add(TablaTempOp.Rows(i)("cod_operador").ToString() & ":" & TablaTempOp.Rows(i)("username").ToString())
            Next
        End If
        Me.cmbOperadores.Text = "NUEVO OPERADOR"
    End Sub

    ''' <summary>
    ''' Null or empty input is returned unchanged. Other text goes through MySqlHelper.EscapeString
    ''' so it can sit inside the single-quoted literals built above.
    ''' </summary>
    Private Function EscaparSql(ByVal texto As String) As String
        If String.IsNullOrEmpty(texto) Then Return texto
        Return MySqlHelper.EscapeString(texto)
    End Function
End Class
