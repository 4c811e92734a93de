' Maintains rows of the minoristas table through one form. On load the code combo is filled, and
' choosing or leaving a code makes TraeDatos copy the stored row into the fields, or clear them
' when the code is new. The save button tidies the mail list and writes every field with REPLACE
' INTO, so an existing code is overwritten and a new one is inserted. It then logs the executed
' statement, with quote characters stripped, into auditoria. Statements pass through the shared
' strsql variable, and the audit step also sets the shared grupox, cuentax and fechax.
Imports MySql.Data.MySqlClient

Public Class frmAltaMinoristas

    ''' <summary>
    ''' Returns "" for Nothing, and otherwise escapes the text with MySqlHelper.EscapeString so it
    ''' can sit inside a single-quoted SQL literal.
    ''' </summary>
    Private Function SqlSeguro(ByVal valor As String) As String
        If valor Is Nothing Then Return ""
        Return MySqlHelper.EscapeString(valor)
    End Function

    Private Sub Command2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles command1.Click
        ' A mail made only of spaces or semicolons is empty once cleaned up below.
        If txtMail.Text.Replace(" ", "").Replace(";", "").Trim() = "" Then
            MsgBox("Atención!!! ." & vbCrLf & " El mail está vacio - NO GRABADO")
            Exit Sub
        End If
        txtMail.Text = txtMail.Text.Replace(" ", "")
        txtMail.Text = txtMail.Text.Replace(";", " ")
        txtMail.Text = txtMail.Text.Trim()
        txtMail.Text = txtMail.Text.Replace(" ", ";")

        Dim secu As String

        ' secu goes into the statement as an unquoted 0 or 1.
        If chk_secundario.Checked = True Then
            secu = "1"
        Else
            secu = "0"
        End If

        ' habilitado takes the position of the chosen state in cmbEstado, which TraeDatos maps
        ' back the same way.
        strsql = "replace into minoristas (cod_minorista, nom_minorista, dir_minorista, mail_minorista, tel1, tel2, tel3, clave_alta_minorista, habilitado, codigo, razon_social, secundario) values ('" & SqlSeguro(cmbMinorista.Text) & "','" & SqlSeguro(txtNombre.Text) & "','" & SqlSeguro(txtDireccion.Text) & "','" & SqlSeguro(txtMail.Text) & "','" & SqlSeguro(txtTel1.Text) & "','" & SqlSeguro(txtTel2.Text) & "','" & SqlSeguro(txtTel3.Text) & "','" & SqlSeguro(txtClaveMinorista.Text) & "','" & cmbEstado.SelectedIndex & "','" & SqlSeguro(txtHK.Text) & "','" & SqlSeguro(txtRazonSocial.Text) & "'," & secu & ") "
        Debug.Print("+++++++++ " & strsql)
        mysql_execute(strsql)
        MsgBox(" AGREGADO CON EXITO ")

        Audit.Text = strsql
        grupox = ""
        cuentax = ""

        ' Quotes, backticks and Chr(180) are removed so the logged text holds no quote marks of
        ' any kind.
        Audit.Text = Replace(Audit.Text, "'", "")
        Audit.Text = Replace(Audit.Text, Chr(34), "")
        Audit.Text = Replace(Audit.Text, "'", "")
        Audit.Text = Replace(Audit.Text, "`", "")
        Audit.Text = Replace(Audit.Text, Chr(180), "")
        fechax = Format(Now, "yyyy-MM-dd HH:mm:ss")

        ' The "N" placed before the logged statement is fixed text joined onto the data column.
        strsql = "insert into auditoria(cod_grupo,cod_cuenta,operador,fecha,dato) values ('" & SqlSeguro(grupox) & "','" & SqlSeguro(cuentax) & "','" & SqlSeguro(OPname) & "','" & fechax & "','N" & SqlSeguro(Audit.Text) & "')"
        mysql_execute(strsql)
    End Sub

    Private Sub txtLocalidad_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLocalidad.GotFocus
        SelTXT(txtLocalidad)
    End Sub

    ''' <summary>
    ''' An error while filling the combo is shown, and loading then continues.
    ''' </summary>
    Private Sub frmAltaMinoristas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        minorista_actual = Minorista_loged
        Try
            LlenaCombo_obj(cmbMinorista, precarga.codigoMinorista)
        Catch
            MsgBox(Err.Description)
        End Try
        ' This raises SelectedIndexChanged, which loads the first reseller. An empty combo (no
        ' retailer yet, or a single one, which LlenaCombo_obj does not list) is left as it is.
        If cmbMinorista.Items.Count > 0 Then cmbMinorista.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Reads at most one row for the code. When nothing matches, every field is cleared and
    ''' cmbEstado is reset to 0, so a new code starts from a blank record.
    ''' </summary>
    Sub TraeDatos(ByVal CodMinorista As String)
        Dim rstemp1 As New DataTable
        rstemp1.Clear()
        strsql = "select * from minoristas where cod_minorista='" & SqlSeguro(CodMinorista) & "' limit 1"
        OpenRS(rstemp1, strsql)
        If rstemp1.Rows.Count > 0 Then
            txtNombre.Text = rstemp1.Rows(0)("nom_minorista").ToString
            txtDireccion.Text = rstemp1.Rows(0)("dir_minorista").ToString
            txtMail.Text = rstemp1.Rows(0)("mail_minorista").ToString
            txtTel1.Text = rstemp1.Rows(0)("tel1").ToString
            txtTel2.Text = rstemp1.Rows(0)("tel2").ToString
            txtTel3.Text = rstemp1.Rows(0)("tel3").ToString
            txtClaveMinorista.Text = rstemp1.Rows(0)("clave_alta_minorista").ToString
            txtHK.Text = rstemp1.Rows(0)("codigo").ToString
            ' Val yields 0 for empty or non-numeric text, which selects the first state.
            cmbEstado.SelectedIndex = CInt(Val(rstemp1.Rows(0)("habilitado").ToString))
            txtRazonSocial.Text = rstemp1.Rows(0)("Razon_social").ToString
            chk_secundario.Checked = (Val(rstemp1.Rows(0)("secundario").ToString) = 1)
        Else
            txtNombre.Text = ""
            txtDireccion.Text = ""
            txtMail.Text = ""
            txtTel1.Text = ""
            txtTel2.Text = ""
            txtTel3.Text = ""
            txtClaveMinorista.Text = ""
            txtHK.Text = ""
            txtRazonSocial.Text = ""
            chk_secundario.Checked = False
            cmbEstado.SelectedIndex = 0
        End If
        If rstemp1 Is Nothing Then
        Else
            rstemp1.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus to txtNombre, and leaving the combo this way raises LostFocus, which loads
    ''' the typed code.
    ''' </summary>
    Private Sub cmbMinorista_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbMinorista.KeyUp
        If e.KeyCode = Keys.Enter Then
            txtNombre.Focus()
        End If
    End Sub

    ''' <summary>
    ''' A code typed rather than picked is only loaded here, when the combo loses focus.
    ''' </summary>
    Private Sub cmbMinorista_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMinorista.LostFocus
        TraeDatos(cmbMinorista.Text)
    End Sub

    Private Sub cmbMinorista_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMinorista.SelectedIndexChanged
        TraeDatos(cmbMinorista.Text)
    End Sub
End Class
