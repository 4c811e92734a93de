' Windows form that maintains the account types stored in the tipo_cuenta table, letting the
' operator create, rename or redescribe, and delete them. Each write runs its SQL through
' mysql_execute and then logs that statement in auditoria with fixed group "000" and account
' "0000", the operator name and a timestamp. After each write the combo is refilled through
' LlenaCombo_obj so it matches the table again. Clicking a combo entry loads that row into the
' edit boxes, and the edit buttons follow whether txtNombre has text.
Imports MySql.Data.MySqlClient

Public Class frmTiposDeCuentas

    Private Sub btnCrear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCrear.Click

        ' An empty new name skips the insert and the audit, but an empty description is still
        ' stored.
        If txtNuevoNombre.Text <> "" Then
            Dim sql As String
            ' The name is upper-cased before escaping, so stored names are uppercase. The values
            ' are wrapped in double quotes (Chr(34)) rather than single quotes.
            sql = "insert into tipo_cuenta(nom_tipo_cuenta,descripcion) values (" & Chr(34) & MySqlHelper.EscapeString(UCase(txtNuevoNombre.Text)) & Chr(34) & "," & Chr(34) & MySqlHelper.EscapeString(txtNuevoDescripcion.Text) & Chr(34) & ")"


            mysql_execute(sql)
            ' The audit entry starts as a copy of the executed statement. The Replace calls then
            ' strip single quotes, double quotes, backticks and Chr(180), so the logged text
            ' carries no quoting characters.
            audit.Text = sql
            grupox = "000"
            cuentax = "0000"
            audit.Text = Replace(audit.Text, "'", "")
            audit.Text = Replace(audit.Text, Chr(34), "")
            audit.Text = Replace(audit.Text, Chr(39), "")
            audit.Text = Replace(audit.Text, "`", "")
            audit.Text = Replace(audit.Text, Chr(180), "")

            fechax = Format(Now, "yyyy-MM-dd HH:mm:ss")
            ' fechax uses year-month-day hours:minutes:seconds, and the stored dato is the cleaned
            ' statement prefixed with "N".
            sql = "insert into auditoria(cod_grupo,cod_cuenta,operador,fecha,dato) values ('" & grupox & "','" & cuentax & "','" & OPname & "','" & fechax & "','N" & MySqlHelper.EscapeString(audit.Text) & "')"
            mysql_execute(sql)

            txtNuevoNombre.Text = ""
            txtNuevoDescripcion.Text = ""
            txtNombre.Text = ""
            txtDescripcion.Text = ""
            ' The edit fields stay disabled until an entry in the combo is clicked again.
            lblnombre.Enabled = False
            lbldescripcion.Enabled = False
            txtNombre.Enabled = False
            txtDescripcion.Enabled = False
            Funciones_varias.LlenaCombo_obj(cmbTiposdeCuentas, precarga.tipoCuenta)
        End If

    End Sub

    Private Sub btnEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEliminar.Click
        ' An error raised in any later step jumps to errores. The remaining steps, including the
        ' audit insert, are then skipped.
        On Error GoTo errores
        Dim sql As String
        ' The delete matches by the combo's text, so every row with that name is removed.
        sql = "delete from tipo_cuenta where nom_tipo_cuenta ='" & MySqlHelper.EscapeString(cmbTiposdeCuentas.Text) & "'"
        mysql_execute(sql)
        audit.Text = sql
        grupox = "000"
        cuentax = "0000"
        audit.Text = Replace(audit.Text, "'", "")
        audit.Text = Replace(audit.Text, Chr(34), "")
        audit.Text = Replace(audit.Text, Chr(39), "")
        audit.Text = Replace(audit.Text, "`", "")
        audit.Text = Replace(audit.Text, Chr(180), "")

        fechax = Format(Now, "yyyy-MM-dd HH:mm:ss")
        sql = "insert into auditoria(cod_grupo,cod_cuenta,operador,fecha,dato) values ('" & grupox & "','" & cuentax & "','" & OPname & "','" & fechax & "','N" & MySqlHelper.EscapeString(audit.Text) & "')"
        mysql_execute(sql)
        Funciones_varias.LlenaCombo_obj(cmbTiposdeCuentas, precarga.tipoCuenta)
        ' Clearing txtNombre fires its TextChanged handler, which disables the Eliminar and
        ' Actualizar buttons.
        txtNombre.Text = ""
        txtDescripcion.Text = ""
        Exit Sub
errores:
        MsgBox(Err.Description, MsgBoxStyle.Critical)

    End Sub

    Private Sub btnActualizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActualizar.Click
        On Error GoTo errores
        Dim sql As String
        ' The combo's current text serves as the old name, and the new uppercase name and
        ' description come from the edit boxes.
        sql = "update tipo_cuenta set nom_tipo_cuenta='" & MySqlHelper.EscapeString(UCase(txtNombre.Text)) & "', Descripcion='" & MySqlHelper.EscapeString(txtDescripcion.Text) & "' where nom_tipo_cuenta ='" & MySqlHelper.EscapeString(cmbTiposdeCuentas.Text) & "'"
        mysql_execute(sql)
        audit.Text = sql
        grupox = "000"
        cuentax = "0000"
        audit.Text = Replace(audit.Text, "'", "")
        audit.Text = Replace(audit.Text, Chr(34), "")
        audit.Text = Replace(audit.Text, Chr(39), "")
        audit.Text = Replace(audit.Text, "`", "")
        audit.Text = Replace(audit.Text, Chr(180), "")

        fechax = Format(Now, "yyyy-MM-dd HH:mm:ss")
        sql = "insert into auditoria(cod_grupo,cod_cuenta,operador,fecha,dato) values ('" & grupox & "','" & cuentax & "','" & OPname & "','" & fechax & "','N" & MySqlHelper.EscapeString(audit.Text) & "')"
        mysql_execute(sql)

        Funciones_varias.LlenaCombo_obj(cmbTiposdeCuentas, precarga.tipoCuenta)
        txtNombre.Text = ""
        txtDescripcion.Text = ""
        Exit Sub
errores:
        MsgBox(Err.Description, MsgBoxStyle.Critical)

    End Sub

    Private Sub cmbTiposdeCuentas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTiposdeCuentas.Click
        Dim tabla As New DataTable
        Dim sql As String
        ' Only the first matching row is used to fill the edit boxes.
        sql = "select * from tipo_cuenta where nom_tipo_cuenta =" & Chr(34) & MySqlHelper.EscapeString(cmbTiposdeCuentas.Text) & Chr(34)
        OpenRS(tabla, sql)
        ' When nothing matches, the edit boxes keep their previous contents and enabled state.
        If tabla.Rows.Count > 0 Then
            lblnombre.Enabled = True
            lbldescripcion.Enabled = True
            txtNombre.Enabled = True
            txtDescripcion.Enabled = True
            txtNombre.Text = tabla.Rows(0).Item("nom_tipo_cuenta").ToString
            txtDescripcion.Text = tabla.Rows(0).Item("descripcion").ToString

        End If
        txtNombre.Focus()
    End Sub

    Private Sub frmTiposDeCuentas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Minorista_actual.Text = Minorista_loged

        Funciones_varias.LlenaCombo_obj(cmbTiposdeCuentas, precarga.tipoCuenta)
    End Sub

    Private Sub txtNombre_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNombre.TextChanged
        ' Any nonempty name, even a single space, enables both buttons.
        If Len(txtNombre.Text) > 0 Then
            btnEliminar.Enabled = True
            btnActualizar.Enabled = True

        Else
            btnEliminar.Enabled = False
            btnActualizar.Enabled = False
        End If
    End Sub

End Class
