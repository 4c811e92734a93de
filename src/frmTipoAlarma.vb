' Maintains the alarmas table of alarm types from this form, letting the user create, rename,
' redescribe and delete types. After each write, a row is added to auditoria holding the executed
' SQL text with its quote characters removed. The combo cmbTiposDeAlarmas is the key for update
' and delete. Selecting an entry loads its row into txtNombre and txtDescripcion, and whether
' txtNombre is empty decides if the delete and update buttons are enabled. After every write the
' combo is refilled through LlenaCombo_obj from precarga.tipoAlarma, and the shared strsql, audit,
' grupox, cuentax and fechax are set afresh inside each handler before use.
Imports MySql.Data.MySqlClient
Public Class frmTipoAlarma


    ''' <summary>
    ''' Does nothing when the new name is empty. The name is stored upper-cased, as it is in the
    ''' update handler, so names stay in one case.
    ''' </summary>
    Private Sub btnCrear_Click(sender As System.Object, e As System.EventArgs) Handles btnCrear.Click
        If txtNuevoNombre.Text <> "" Then
            strsql = "insert into alarmas(nom_alarma,descripcion) values (" & Chr(34) & MySqlHelper.EscapeString(UCase(txtNuevoNombre.Text)) & Chr(34) & "," & Chr(34) & MySqlHelper.EscapeString(txtNuevoDescripcion.Text) & Chr(34) & ")"
            mysql_execute(strsql)
            ' The audit text is the SQL just run, with single quotes, double quotes, backticks and
            ' Chr(180) stripped, then escaped again for the audit insert.
            audit.Text = strsql
            ' Group "000" and account "0000" are the fixed values every alarm-type audit row gets.
            grupox = "000"
            cuentax = "0000"
            audit.Text = Replace(audit.Text, "'", "")
            audit.Text = Replace(audit.Text, Chr(34), "")
            audit.Text = Replace(audit.Text, "'", "")
            audit.Text = Replace(audit.Text, "`", "")
            audit.Text = Replace(audit.Text, Chr(180), "")
            ' Year-month-day with a 24-hour clock, the layout of a MySQL datetime literal.
            fechax = Format(Now, "yyyy-MM-dd HH:mm:ss")
            ' The dato column gets a literal "N" prefix before the cleaned SQL text.
            strsql = "insert into auditoria(cod_grupo,cod_cuenta,operador,fecha,dato) values ('" & grupox & "','" & cuentax & "','" & OPname & "','" & fechax & "','N" & MySqlHelper.EscapeString(audit.Text) & "')"
            mysql_execute(strsql)
            ' After the refill no combo entry is loaded, so both input pairs are cleared and the
            ' edit fields are disabled again.
            txtNuevoNombre.Text = ""
            txtNuevoDescripcion.Text = ""
            txtNombre.Text = ""
            txtDescripcion.Text = ""
            lblnombre.Enabled = False
            lbldescripcion.Enabled = False
            txtNombre.Enabled = False
            txtDescripcion.Enabled = False
            LlenaCombo_obj(cmbTiposDeAlarmas, precarga.tipoAlarma)

        End If
    End Sub

    ''' <summary>
    ''' The row is matched on the combo text, not on txtNombre.
    ''' </summary>
    Private Sub btnEliminar_Click(sender As System.Object, e As System.EventArgs) Handles btnEliminar.Click
        ' Any error jumps to errores and shows its message, so the audit row and the list refresh
        ' are skipped.
        On Error GoTo errores
        strsql = "delete from alarmas where nom_alarma =" & Chr(39) & MySqlHelper.EscapeString(cmbTiposDeAlarmas.Text) & Chr(39)
        mysql_execute(strsql)
        audit.Text = strsql
        grupox = "000"
        cuentax = "0000"
        audit.Text = Replace(audit.Text, "'", "")
        audit.Text = Replace(audit.Text, Chr(34), "")
        audit.Text = Replace(audit.Text, "'", "")
        audit.Text = Replace(audit.Text, "`", "")
        audit.Text = Replace(audit.Text, Chr(180), "")
        fechax = Format(Now, "yyyy-MM-dd HH:mm:ss")
        strsql = "insert into auditoria(cod_grupo,cod_cuenta,operador,fecha,dato) values ('" & grupox & "','" & cuentax & "','" & OPname & "','" & fechax & "','N" & MySqlHelper.EscapeString(audit.Text) & "')"
        mysql_execute(strsql)
        ' Clearing txtNombre fires its TextChanged handler, which disables the delete and update
        ' buttons.
        LlenaCombo_obj(cmbTiposDeAlarmas, precarga.tipoAlarma)
        txtNombre.Text = ""
        txtDescripcion.Text = ""
        Exit Sub
errores:
        MsgBox(Err.Description, MsgBoxStyle.Critical)
    End Sub

    ''' <summary>
    ''' Matches on the combo text, so the old name locates the row even when txtNombre holds a new
    ''' one.
    ''' </summary>
    Private Sub btnActualizar_Click(sender As System.Object, e As System.EventArgs) Handles btnActualizar.Click
        ' As in the delete handler, any error skips the audit row and the refresh and shows the
        ' message.
        On Error GoTo errores
        strsql = "update alarmas set nom_alarma='" & MySqlHelper.EscapeString(UCase(txtNombre.Text)) & "', Descripcion='" & MySqlHelper.EscapeString(txtDescripcion.Text) & "' where nom_alarma =" & Chr(39) & MySqlHelper.EscapeString(cmbTiposDeAlarmas.Text) & Chr(39)
        mysql_execute(strsql)
        audit.Text = strsql
        grupox = "000"
        cuentax = "0000"
        audit.Text = Replace(audit.Text, "'", "")
        audit.Text = Replace(audit.Text, Chr(34), "")
        audit.Text = Replace(audit.Text, "'", "")
        audit.Text = Replace(audit.Text, "`", "")
        audit.Text = Replace(audit.Text, Chr(180), "")
        fechax = Format(Now, "yyyy-MM-dd HH:mm:ss")
        strsql = "insert into auditoria(cod_grupo,cod_cuenta,operador,fecha,dato) values ('" & grupox & "','" & cuentax & "','" & OPname & "','" & fechax & "','N" & MySqlHelper.EscapeString(audit.Text) & "')"
        mysql_execute(strsql)
        LlenaCombo_obj(cmbTiposDeAlarmas, precarga.tipoAlarma)
        txtNombre.Text = ""
        txtDescripcion.Text = ""
        Exit Sub
errores:
        MsgBox(Err.Description, MsgBoxStyle.Critical)
    End Sub

    ''' <summary>
    ''' Runs the same lookup as SelectedIndexChanged, then moves focus to txtNombre. If no row
    ''' matches, the fields keep their previous contents.
    ''' </summary>
    Private Sub cmbTiposDeAlarmas_Click(sender As System.Object, e As System.EventArgs) Handles cmbTiposDeAlarmas.Click
        Dim Tabla As New DataTable

        strsql = "select * from alarmas where nom_alarma =" & Chr(34) & MySqlHelper.EscapeString(cmbTiposDeAlarmas.Text) & Chr(34)
        OpenRS(Tabla, strsql)

        If Tabla.Rows.Count > 0 Then

            lblnombre.Enabled = True
            lbldescripcion.Enabled = True
            txtNombre.Enabled = True
            txtDescripcion.Enabled = True
            ' Only the first matching row is shown if several share the name.
            txtNombre.Text = Tabla.Rows(0).Item("nom_alarma").ToString
            txtDescripcion.Text = Tabla.Rows(0).Item("descripcion").ToString

        End If
        txtNombre.Focus()
        Tabla.Clear()
    End Sub

    ''' <summary>
    ''' Reloads the edit fields whenever the selection changes, so keyboard selection also fills
    ''' them.
    ''' </summary>
    Private Sub cmbTiposDeAlarmas_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbTiposDeAlarmas.SelectedIndexChanged
        Dim Tabla As New DataTable
        strsql = "select * from alarmas where nom_alarma =" & Chr(34) & MySqlHelper.EscapeString(cmbTiposDeAlarmas.Text) & Chr(34)
        OpenRS(Tabla, strsql)
        If Tabla.Rows.Count > 0 Then
            lblnombre.Enabled = True
            lbldescripcion.Enabled = True
            txtNombre.Enabled = True
            txtDescripcion.Enabled = True
            txtNombre.Text = Tabla.Rows(0).Item("nom_alarma").ToString
            txtDescripcion.Text = Tabla.Rows(0).Item("descripcion").ToString
        End If

    End Sub

    ''' <summary>
    ''' Shows the logged-in value and fills the combo before any selection is possible.
    ''' </summary>
    Private Sub frmTipoAlarma_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Minorista_actual.Text = Minorista_loged
        LlenaCombo_obj(cmbTiposDeAlarmas, precarga.tipoAlarma)

    End Sub

    ''' <summary>
    ''' Button state follows only whether txtNombre is empty. A combo selection fills it, and every
    ''' write clears it.
    ''' </summary>
    Private Sub txtNombre_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtNombre.TextChanged
        If Len(txtNombre.Text) > 0 Then
            btnEliminar.Enabled = True
            btnActualizar.Enabled = True
        Else
            btnEliminar.Enabled = False
            btnActualizar.Enabled = False
        End If
    End Sub
End Class
