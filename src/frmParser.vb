Imports MySql.Data.MySqlClient

Public Class frmParser

    ''' <summary>
    ''' Set from the selected row's cod_operador in UsuariosParser_Click and reset to 0 by limpia
    ''' and by the add button.
    ''' </summary>
    Dim Ultimo_ID_Seleccionado As Integer = 0
    ''' <summary>
    ''' Shown, upper-cased, in the confirmation prompts for delete and block. It is cleared together
    ''' with the detail fields, so it only matches the row that was last clicked.
    ''' </summary>
    Dim ultimo_Username_Seleccionado As String = ""
    ''' <summary>
    ''' WHERE condition handed to LlenarGrid on every refresh. It is built once in the load, and
    ''' chk_hab = 1 keeps rows deleted by Button4 out of the grid.
    ''' </summary>
    Dim filtro As String

    Private Sub frmParser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LlenaCombo_obj(cmbGrupo, precarga.codigoGrupo)
        LlenaCombo_obj(cmbMinorista, precarga.codigoMinorista)
        ' Headers and widths are comma-separated and matched by position. Column 0 holds the code
        ' read back on click, and column 5 holds the blocked flag coloured by actualiza_listado.
        iniTabla(UsuariosParser, "cod,Usuario,Nombre y Apellido,Telefono,Clave,Bloq", "50,100,200,100,100,40", "")
        UsuariosParser.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        UsuariosParser.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        UsuariosParser.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        UsuariosParser.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        ' A login tied to a retailer sees only that retailer's enabled users and cannot change
        ' group or retailer, add users or delete them. An empty or blank Minorista_loged lists
        ' every enabled user.
        If Minorista_loged.Trim <> "" Then
            GroupBox1.Text = "Usuarios registrados para el minorista " + Minorista_loged
            filtro = "chk_hab = 1 and minorista = '" + Minorista_loged + "'"
            cmbMinorista.Text = Minorista_loged
            cmbMinorista.Enabled = False
            cmbGrupo.Enabled = False
            Button3.Visible = False
            Button4.Visible = False
        Else
            GroupBox1.Text = "Usuarios registrados de todos los minoristas"
            filtro = "chk_hab = 1"
            cmbMinorista.Enabled = True
            cmbGrupo.Enabled = True
            Button3.Visible = True
            Button4.Visible = True
        End If
        ' Runs in both branches, so the group combo starts at the login's group even when it stays
        ' editable.
        cmbGrupo.Text = Codigo_grupo
        ' Must come after filtro is set, because the refresh reads it. The refresh also ends in
        ' limpia, which clears the detail panel.
        actualiza_listado()
    End Sub

    Private Sub UsuariosParser_Click(sender As Object, e As System.EventArgs) Handles UsuariosParser.Click
        Try
            Dim Fila As Integer
            Dim codigo As String
            Dim rs As DataTable
            Dim sqlquery As String
            Dim dias As Integer
            ' If there is no current cell this throws, and the outer Catch only prints the error.
            Fila = UsuariosParser.CurrentCell.RowIndex
            UsuariosParser.CurrentCell = UsuariosParser(UsuariosParser.CurrentCell.ColumnIndex, Fila)

            ' The code comes from the grid's first column. It is concatenated straight into the
            ' query, so it is expected to be the numeric cod_operador filled by LlenarGrid.
            codigo = UsuariosParser.Item(0, Fila).Value
            rs = New DataTable

            Debug.Print("código operador " + codigo)
            If codigo <> "" Then
                sqlquery = "select grupo, minorista, cod_operador, username, bloqueado, imei, nombre_apellido, telefono, clave, dias, DATE_FORMAT(hora_inicio, '%H:%i') as hora_inicio, DATE_FORMAT(hora_final, '%H:%i') as hora_final" + _
                    " from n_operadores_parser where cod_operador = " + codigo
                Try
                    ' A failing query is swallowed. rs then stays an empty table and the detail
                    ' fields are left as they were.
                    OpenRS(rs, sqlquery)
                Catch ex As Exception
                End Try
                If rs.Rows.Count > 0 Then
                    ' dias is a 7-bit mask: chk0=64, chk1=32, chk2=16, chk3=8, chk4=4, chk5=2,
                    ' chk6=1. Button2 writes it with the same weights. Each test below checks
                    ' whether the current remainder reaches a bit's weight, then subtracts it.
                    ' Example: 37 fails >63, passes >31 (leaving 5), fails >15 and >7, passes >3
                    ' (leaving 1), fails >1, and ends with chk6 checked because the remainder is
                    ' 1.
                    dias = CInt(Val(rs.Rows.Item(0).Item("dias").ToString))
                    Ultimo_ID_Seleccionado = CInt(rs.Rows.Item(0).Item("cod_operador").ToString)
                    ultimo_Username_Seleccionado = rs.Rows.Item(0).Item("username").ToString

                    txtCodigo.Text = rs.Rows.Item(0).Item("cod_operador").ToString
                    txtUsuario.Text = rs.Rows.Item(0).Item("username").ToString
                    txtContrasenia.Text = rs.Rows.Item(0).Item("clave").ToString
                    txtTelefono.Text = rs.Rows.Item(0).Item("telefono").ToString
                    txtIMEI.Text = rs.Rows.Item(0).Item("IMEI").ToString
                    cmbGrupo.Text = rs.Rows.Item(0).Item("grupo").ToString
                    cmbMinorista.Text = rs.Rows.Item(0).Item("minorista").ToString

                    Debug.Print("Dias " + dias.ToString)
                    If dias > 63 Then
                        chk0.Checked = True
                        dias = dias - 64
                    Else
                        chk0.Checked = False
                    End If
                    If dias > 31 Then
                        chk1.Checked = True
                        dias = dias - 32
                    Else
                        chk1.Checked = False
                    End If
                    If dias > 15 Then
                        chk2.Checked = True
                        dias = dias - 16
                    Else
                        chk2.Checked = False
                    End If
                    If dias > 7 Then
                        chk3.Checked = True
                        dias = dias - 8
                    Else
                        chk3.Checked = False
                    End If
                    If dias > 3 Then
                        chk4.Checked = True
                        dias = dias - 4
                    Else
                        chk4.Checked = False
                    End If
                    If dias > 1 Then
                        chk5.Checked = True
                        dias = dias - 2
                    Else
                        chk5.Checked = False
                    End If
                    ' Only the last remainder decides chk6. It must be exactly 1, which is the 1
                    ' bit after the higher weights are removed.
                    chk6.Checked = dias = 1

                    Try
                        ' The query formats these as HH:mm, so Date.Parse receives a plain time. A
                        ' missing or unparseable value shows the exception text and leaves the
                        ' pickers unchanged.
                        hDesde.Value = Date.Parse(rs.Rows.Item(0).Item("hora_inicio").ToString)
                        hHasta.Value = Date.Parse(rs.Rows.Item(0).Item("hora_final").ToString)
                    Catch ex As Exception
                        MsgBox(ex.ToString)
                    End Try


                    ' Only a value whose text is "False", in any case, counts as enabled. Any
                    ' other text, including an empty one from a null, shows Bloqueado.
                    If rs.Rows.Item(0).Item("bloqueado").ToString.ToUpper.Equals("FALSE") Then
                        TxtEstado.Text = "Habilitado"
                    Else
                        TxtEstado.Text = "Bloqueado"
                    End If
                    txtNombreApellido.Text = rs.Rows.Item(0).Item("nombre_apellido").ToString
                End If
            End If


        Catch ex As Exception
            Debug.Print("Error al seleccionar " + ex.Message)
        End Try
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Val gives 0 for an empty code or for the "Nuevo..." marker set by the add button.
        ' Unsaved or unselected rows therefore never reach the UPDATE.
        If Val(txtCodigo.Text) > 0 Then

            mysql_execute("update n_operadores_parser set bloqueado = 0 where cod_operador = " + txtCodigo.Text)
            TxtEstado.Text = "Habilitado"
            MsgBox("Se ha desbloqueado el técnico")
            ' The refresh recolours the Bloq column and then runs limpia, so the detail panel is
            ' cleared after the message.
            actualiza_listado()
        Else
            MsgBox("Debe seleccionar un tecnico de la lista")
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' agregar usuario

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If Val(txtCodigo.Text) > 0 Then
            ' The IMEI is not a grid column, so only the text box is updated and the list is not
            ' reloaded.
            mysql_execute("update n_operadores_parser set IMEI = '0' where cod_operador = " + txtCodigo.Text)
            txtIMEI.Text = "0"
            MsgBox("Se ha reseteado el IMEI")
        Else
            MsgBox("Debe seleccionar un tecnico de la lista")
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If Val(txtCodigo.Text) > 0 Then
            ' Only Yes proceeds. No and Cancel both leave the record untouched.
            If MsgBox("Esta seguro que quiere borrar el usuario " + ultimo_Username_Seleccionado.ToUpper, MsgBoxStyle.YesNoCancel, Nothing) = MsgBoxResult.Yes Then
                ' A soft delete: the row stays in the table but the chk_hab = 1 filter drops it
                ' from the refreshed grid.
                mysql_execute("update n_operadores_parser set chk_hab=0 where cod_operador = " + txtCodigo.Text)
                limpia()
                actualiza_listado()
                MsgBox("Usuario borrado")
            End If
        Else
            MsgBox("Debe seleccionar un tecnico de la lista")
        End If
    End Sub

    ''' <summary>
    ''' Resets the selection state and every detail control except the time pickers. It is called
    ''' after delete, after block and at the end of every refresh.
    ''' </summary>
    Public Sub limpia()
        Ultimo_ID_Seleccionado = 0
        ultimo_Username_Seleccionado = ""

        txtCodigo.Text = ""
        txtUsuario.Text = ""
        txtContrasenia.Text = ""
        txtTelefono.Text = ""
        txtIMEI.Text = ""
        TxtEstado.Text = ""
        txtNombreApellido.Text = ""
        ' A retailer's login keeps its own group and retailer, preset in the load.
        cmbGrupo.Text = If(Minorista_loged.Trim <> "", Codigo_grupo, "")
        cmbMinorista.Text = If(Minorista_loged.Trim <> "", Minorista_loged, "")

        chk0.Checked = False
        chk1.Checked = False
        chk2.Checked = False
        chk3.Checked = False
        chk4.Checked = False
        chk5.Checked = False
        chk6.Checked = False
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Dim cod_operador As String = txtCodigo.Text
        Dim username As String = txtUsuario.Text
        Dim clave As String = txtContrasenia.Text
        Dim telefono As String = txtTelefono.Text
        Dim IMEI As String = txtIMEI.Text
        Dim estado As String = TxtEstado.Text
        Dim nombre_apellido As String = txtNombreApellido.Text
        Dim hora_inicio As String = hDesde.Value.ToString("HH:mm")
        Dim hora_final As String = hHasta.Value.ToString("HH:mm")

        ' Packs the seven checkboxes into the same weights UsuariosParser_Click unpacks. For
        ' example, chk1, chk4 and chk6 checked give 32+4+1=37, and all seven give 127.
        Dim dias As Integer = 0
        If chk0.Checked Then dias = dias + 64
        If chk1.Checked Then dias = dias + 32
        If chk2.Checked Then dias = dias + 16
        If chk3.Checked Then dias = dias + 8
        If chk4.Checked Then dias = dias + 4
        If chk5.Checked Then dias = dias + 2
        If chk6.Checked Then dias = dias + 1

        ' Checks run in order and the first failure exits before any SQL is built. The length test
        ' comes after the blank test, so a blank password gets the blank message.
        If username.Trim = "" Then
            MsgBox("Debe poner el nombre de usuario", MsgBoxStyle.Critical, "Error...")
            Exit Sub
        End If

        If clave.Trim = "" Then
            MsgBox("Debe poner el nombre la contraseña", MsgBoxStyle.Critical, "Error...")
            Exit Sub
        End If

        If telefono.Trim = "" Then
            MsgBox("Debe poner el numero de telefono desde donde accederá", MsgBoxStyle.Critical, "Error...")
            Exit Sub
        End If

        If clave.Length < 5 Then
            MsgBox("La contraseña debe tener más de 4 dígitos y ser numérica", MsgBoxStyle.Critical, "Error...")
            Exit Sub
        End If
        Dim grupo = cmbGrupo.Text
        Dim minorista As String = cmbMinorista.Text

        Dim sqlquery As String

        ' "Nuevo..." is the marker written by the add button. A blank code, as left by limpia, is
        ' also treated as a new record.
        If cod_operador = "Nuevo..." Or cod_operador.Trim = "" Then
            sqlquery = " insert into n_operadores_parser (username, clave, nombre_apellido, telefono, imei, ingreso, valido, token, grupo, minorista, permisos, bloqueado, dias, hora_inicio, hora_final) "
            sqlquery = sqlquery + "values "
            ' Text fields pass through MySqlHelper.EscapeString. The times come from
            ' ToString("HH:mm"), and dias is an integer. A new row starts with IMEI 0, not
            ' blocked, and ingreso and valido set to now().
            sqlquery = sqlquery + "('" + MySqlHelper.EscapeString(username) + "','" + MySqlHelper.EscapeString(clave) + "','" + MySqlHelper.EscapeString(nombre_apellido) + "','" + MySqlHelper.EscapeString(telefono) + "',0,now(),now(),0,'" + MySqlHelper.EscapeString(grupo) + "','" + MySqlHelper.EscapeString(minorista) + "','??',0," + dias.ToString + ",'" + hora_inicio + "','" + hora_final + "')"
        Else
            ' The update rewrites the editable fields and the time window. IMEI, bloqueado and
            ' chk_hab keep their stored values; they change only through their own buttons.
            sqlquery = " update n_operadores_parser set grupo='" + MySqlHelper.EscapeString(grupo) + "', username='" + MySqlHelper.EscapeString(username) + "', clave='" + MySqlHelper.EscapeString(clave) + "', nombre_apellido='" + MySqlHelper.EscapeString(nombre_apellido) + "', telefono='" + MySqlHelper.EscapeString(telefono) + "'"
            sqlquery = sqlquery + ", dias=" + dias.ToString + ", hora_inicio='" + hora_inicio + "', hora_final='" + hora_final + "', minorista='" + MySqlHelper.EscapeString(minorista) + "' where cod_operador = " + cod_operador
        End If

        ' No result is checked. The success message and the refresh follow whatever mysql_execute
        ' does.
        mysql_execute(sqlquery)

        MsgBox("Se han grabado los cambios", MsgBoxStyle.Information)
        actualiza_listado()

    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Val(txtCodigo.Text) > 0 Then

            If MsgBox("Esta seguro que quiere bloquear este usuario " + ultimo_Username_Seleccionado.ToUpper, MsgBoxStyle.YesNoCancel, Nothing) = MsgBoxResult.Yes Then
                mysql_execute("update n_operadores_parser set bloqueado=1 where cod_operador = " + txtCodigo.Text)
                limpia()
                actualiza_listado()
                MsgBox("Usuario bloqueado")
            End If
        Else
            MsgBox("Debe seleccionar un tecnico de la lista")
        End If
    End Sub

    Sub actualiza_listado()
        ' Field names are semicolon-separated, in the same order as the headers given to iniTabla
        ' in the load.
        LlenarGrid(UsuariosParser, "n_operadores_parser", "cod_operador;username;nombre_apellido;telefono;clave;bloqueado", filtro, "")
        For fila = 0 To UsuariosParser.RowCount - 1
            ' The blocked flag is compared as text: "TRUE" in any case paints coral, and anything
            ' else paints lime green. Fore and back colours match, so the cell shows only the
            ' colour, not the value.
            If UsuariosParser.Item(5, fila).Value.ToString.ToUpper.Equals("TRUE") Then
                UsuariosParser.Item(5, fila).Style.BackColor = System.Drawing.Color.Coral
                UsuariosParser.Item(5, fila).Style.ForeColor = System.Drawing.Color.Coral
            Else
                UsuariosParser.Item(5, fila).Style.BackColor = System.Drawing.Color.LimeGreen
                UsuariosParser.Item(5, fila).Style.ForeColor = System.Drawing.Color.LimeGreen
            End If

        Next
        ' Because every refresh ends here, saving, unblocking, deleting and blocking all leave an
        ' empty detail panel.
        limpia()
    End Sub

    Private Sub Button3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' agregar usuario
        Ultimo_ID_Seleccionado = 0
        ultimo_Username_Seleccionado = ""
        ' This marker makes Button2 insert instead of update. Its Val of 0 makes the unblock,
        ' IMEI, delete and block buttons refuse the record until it is saved and selected again.
        txtCodigo.Text = "Nuevo..."
        txtUsuario.Text = ""
        txtContrasenia.Text = ""
        txtTelefono.Text = ""
        txtIMEI.Text = ""
        TxtEstado.Text = ""
        txtNombreApellido.Text = ""
        ' A new user starts with every bit set (127 once saved) and the full 00:00 to 23:59
        ' window.
        chk0.Checked = True
        chk1.Checked = True
        chk2.Checked = True
        chk3.Checked = True
        chk4.Checked = True
        chk5.Checked = True
        chk6.Checked = True
        ' Date.Parse of a bare time yields that time on the current date. Only the hour and minute
        ' are later saved through ToString("HH:mm").
        hDesde.Value = Date.Parse("00:00")
        hHasta.Value = Date.Parse("23:59")

    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        If Val(txtCodigo.Text) > 0 Then

            If MsgBox("Esta seguro que quiere bloquear este usuario " + ultimo_Username_Seleccionado.ToUpper, MsgBoxStyle.YesNoCancel, Nothing) = MsgBoxResult.Yes Then
                ' Sets the flag that actualiza_listado paints coral and that UsuariosParser_Click
                ' shows as Bloqueado. Button5 clears it again.
                mysql_execute("update n_operadores_parser set bloqueado=1 where cod_operador = " + txtCodigo.Text)
                limpia()
                actualiza_listado()
                MsgBox("Usuario bloqueado")
            End If
        Else
            MsgBox("Debe seleccionar un tecnico de la lista")
        End If
    End Sub

    Private Sub UsuariosParser_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles UsuariosParser.CellContentClick

    End Sub
End Class
