' Windows form that keeps the Grupos table: it adds a group from the NUEVO fields, and loads,
' renames or deletes the group chosen in cmbGrupos. Each change builds a SQL statement by
' concatenation, with text values passed through SqlTexto, and runs it. It then writes an
' auditoria row whose dato column is "N" plus that statement with quote characters removed. After
' each change the combo is refilled from precarga.codigoGrupo. The edit boxes' content decides
' whether delete and update are enabled.
Imports MySql.Data.MySqlClient

Public Class frmGrupos

  ''' <summary>
  ''' Adds a group. It stops when ExisteCodigo finds the code already present, does nothing when the
  ''' new name is empty, and stores the name upper-cased.
  ''' </summary>
  Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
    If ExisteCodigo("Grupos", "cod_grupo", txtCodGrupo.Text) Then
      MsgBox("Ese codigo de grupo ya existe, elija otro")
      txtCodGrupo.Focus()
      Exit Sub
    End If
    If txtNUEVONombre.Text <> "" Then
      Dim strsql As String = "insert into Grupos (Cod_grupo,nombre,descripcion) values ('" & SqlTexto(txtCodGrupo.Text) & "','" & SqlTexto(UCase(txtNUEVONombre.Text)) & "','" & SqlTexto(txtNUEVODescripcion.Text) & "')"
      mysql_execute(strsql)
      txtCodGrupo.Text = ""
      txtNUEVONombre.Text = ""
      txtNUEVODescripcion.Text = ""

      ' Clearing txtNombre fires its TextChanged handler, which disables the delete and update
      ' buttons until another group is selected.
      txtNombre.Text = ""
      txtDescripcion.Text = ""
      lblNombre.Enabled = False
      lblDescripcion.Enabled = False
      txtNombre.Enabled = False
      txtDescripcion.Enabled = False

      Funciones_varias.LlenaCombo_obj(cmbGrupos, precarga.codigoGrupo)
      ' The audit text is the statement with straight quotes, double quotes, backticks and
      ' Chr(180) removed, so it can sit inside a quoted value. For example, values ('A1','X','')
      ' becomes values (A1,X,).
      Audit.Text = strsql
      grupox = "000"
      ' Account "0000" goes with group "000", so this audit row is not tied to one account.
      cuentax = "0000"
      Audit.Text = Replace(Audit.Text, "'", "")
      Audit.Text = Replace(Audit.Text, Chr(34), "")
      Audit.Text = Replace(Audit.Text, "'", "")
      Audit.Text = Replace(Audit.Text, "`", "")
      Audit.Text = Replace(Audit.Text, Chr(180), "")
      fechax = Format(Now, "yyyy-MM-dd HH:mm:ss")
      strsql = "insert into auditoria(cod_grupo,cod_cuenta,operador,fecha,dato) values ('" & SqlTexto(grupox) & "','" & SqlTexto(cuentax) & "','" & SqlTexto(OPname) & "','" & fechax & "','" & "N" & SqlTexto(Audit.Text) & "')"   '  LO GRABO EN AUDITORIA DE GRUPO pero Grupo = "000" que es para todos los grupos.
      mysql_execute(strsql)
    End If
  End Sub

  ''' <summary>
  ''' Deletes the group whose code is in cmbGrupos.Text. A runtime error jumps to errores and shows
  ''' a critical message box, skipping the audit insert.
  ''' </summary>
  Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btneliminar.Click
    Dim tblgrupos As New DataTable
    On Error GoTo errores
    strsql = "delete from Grupos where cod_grupo ='" & SqlTexto(cmbGrupos.Text) & "'"
    OpenRS(tblgrupos, strsql)
    Funciones_varias.LlenaCombo_obj(cmbGrupos, precarga.codigoGrupo)
    txtNombre.Text = ""
    txtDescripcion.Text = ""
    Audit.Text = strsql
    ' grupox is a lone single quote, and cuentax is the operator name wrapped in single quotes.
    ' SqlTexto escapes both before they reach the audit insert.
    grupox = "" & "'"
    cuentax = "" & "'" & OPname & "'"
    Audit.Text = Replace(Audit.Text, "'", "")
    Audit.Text = Replace(Audit.Text, Chr(34), "")
    Audit.Text = Replace(Audit.Text, "'", "")
    Audit.Text = Replace(Audit.Text, "`", "")
    Audit.Text = Replace(Audit.Text, Chr(180), "")
    fechax = Format(Now, "yyyy-MM-dd HH:mm:ss")
    strsql = "insert into auditoria(cod_grupo,cod_cuenta,operador,fecha,dato) values ('" & SqlTexto(grupox) & "','" & SqlTexto(cuentax) & "','" & SqlTexto(OPname) & "','" & fechax & "','" & "N" & SqlTexto(Audit.Text) & "')"
    mysql_execute(strsql)
    Exit Sub
errores:
    MsgBox(Err.Description, MsgBoxStyle.Critical)
  End Sub

  ''' <summary>
  ''' Loads the chosen group's nombre and descripcion and enables their boxes. When no row matches,
  ''' the boxes keep their previous state and content.
  ''' </summary>
  Private Sub cmbGrupos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbGrupos.Click
    Dim tblgrupo As New DataTable
    Dim strSQL As String = "select * from grupos where cod_grupo ='" & SqlTexto(cmbGrupos.Text) & "'"
    OpenRS(tblgrupo, strSQL)
    If tblgrupo.Rows.Count > 0 Then
      lblNombre.Enabled = True
      lblDescripcion.Enabled = True
      txtNombre.Enabled = True
      txtDescripcion.Enabled = True
      txtNombre.Text = tblgrupo.Rows(0).Item("nombre").ToString
      txtDescripcion.Text = tblgrupo.Rows(0).Item("descripcion").ToString
    End If
  End Sub

  Private Sub cmbGrupos_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbGrupos.SelectedIndexChanged
    Dim tblgrupo As New DataTable
    ' Same lookup as the Click handler, but the code is wrapped in Chr(34) double quotes instead
    ' of single quotes.
    Dim strSQL As String = "select * from grupos where cod_grupo =" & Chr(34) & SqlTexto(cmbGrupos.Text) & Chr(34)
    OpenRS(tblgrupo, strSQL)
    If tblgrupo.Rows.Count > 0 Then
      lblNombre.Enabled = True
      lblDescripcion.Enabled = True
      txtNombre.Enabled = True
      txtDescripcion.Enabled = True
      txtNombre.Text = tblgrupo.Rows(0).Item("nombre").ToString
      txtDescripcion.Text = tblgrupo.Rows(0).Item("descripcion").ToString
    End If
  End Sub

  ''' <summary>
  ''' Shows the logged-in retailer and fills the group combo before any selection.
  ''' </summary>
  Private Sub frmGrupos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Minorista_actual.Text = Minorista_loged
    Funciones_varias.LlenaCombo_obj(cmbGrupos, precarga.codigoGrupo)
  End Sub

  Private Sub txtNombre_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNombre.TextChanged
    ' Delete and update are enabled only while a name is shown, so neither runs without a loaded
    ' group.
    If Len(txtNombre.Text) > 0 Then
      btneliminar.Enabled = True
      btnActualizar.Enabled = True

    Else
      btneliminar.Enabled = False
      btnActualizar.Enabled = False
    End If

  End Sub

  ''' <summary>
  ''' The audit row is written first, then precarga is reloaded from the web service, then the saved
  ''' update statement runs through OpenRS. An error raised before that point jumps to errores and
  ''' skips the update.
  ''' </summary>
  Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActualizar.Click
    Dim tblgrupo As New DataTable
    Dim strSQL As String
    Dim sqlActualizar As String
    On Error GoTo errores
    strSQL = "update grupos set nombre='" & SqlTexto(txtNombre.Text) & "', Descripcion='" & SqlTexto(txtDescripcion.Text) & "' where Cod_Grupo ='" & SqlTexto(cmbGrupos.Text) & "'"
    sqlActualizar = strSQL
    Audit.Text = strSQL
    grupox = "" & "'"
    cuentax = "" & "'" & OPname & "'"
    Audit.Text = Replace(Audit.Text, "'", "")
    Audit.Text = Replace(Audit.Text, Chr(34), "")
    Audit.Text = Replace(Audit.Text, "'", "")
    Audit.Text = Replace(Audit.Text, "`", "")
    Audit.Text = Replace(Audit.Text, Chr(180), "")
    fechax = Format(Now, "yyyy-MM-dd HH:mm:ss")
    strSQL = "insert into auditoria(cod_grupo,cod_cuenta,operador,fecha,dato) values ('" & SqlTexto(grupox) & "','" & SqlTexto(cuentax) & "','" & SqlTexto(OPname) & "','" & fechax & "','" & "N" & SqlTexto(Audit.Text) & "')"
    mysql_execute(strSQL)
    precarga = Module1.WebService.Precarga(Module1.login.OpCodigo, Module1.login.OpSqlGr, Module1.login.OpSqlMi)
    OpenRS(tblgrupo, sqlActualizar)
    Funciones_varias.LlenaCombo_obj(cmbGrupos, precarga.codigoGrupo)
    txtNombre.Text = ""
    txtDescripcion.Text = ""
    Exit Sub
errores:
    MsgBox(Err.Description, MsgBoxStyle.Critical)

  End Sub

  ''' <summary>
  ''' Maps Nothing to "" and escapes the value for use inside a MySQL string literal. For example,
  ''' it's becomes it\'s.
  ''' </summary>
  Private Shared Function SqlTexto(ByVal valor As String) As String
    If valor Is Nothing Then Return ""
    Return MySqlHelper.EscapeString(valor)
  End Function
End Class
