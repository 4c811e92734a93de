''' <summary>
''' Lets an operator list, add and remove timed signal filters for the account chosen in
''' frmAltadeCuentas. Timer1 counts segundos down and, at zero, reloads tablaFiltros from
''' WebService.traeFiltros using the group-account text in txtCuenta. Adding writes a log_drivers
''' row and then an n_filtros row, each confirmed by a lookup and retried on request. Deleting
''' removes the n_filtros rows the user marked orange by clicking them. Both actions set segundos to
''' 5 so the list reloads soon after. controla separately reports whether an account is absent from
''' cuentas within the operator's restrictions.
''' </summary>
Public Class frmFiltros
    ''' <summary>
    ''' Ticks left until the next reload of tablaFiltros: Load starts it at 20, each reload resets
    ''' it to 30, and adding or deleting shortens it to 5.
    ''' </summary>
    Dim segundos As Integer

    ''' <summary>
    ''' Escapes user text with the MySQL connector helper so it can sit inside single-quoted SQL
    ''' literals; numbers and OPcode are concatenated without it.
    ''' </summary>
    Private Shared Function sqlTexto(ByVal valor As String) As String
        Return Global.MySql.Data.MySqlClient.MySqlHelper.EscapeString(valor)
    End Function

    Private Sub btnfcargar_Click(sender As System.Object, e As System.EventArgs) Handles btnfcargar.Click
        Dim respuesta As Integer
        Dim viene As String

        Try
            ' Or evaluates both sides, so for non-numeric text CDbl throws and the Catch message
            ' is shown instead of this one; the 180 limit in the message is checked further down.
            If Not IsNumeric(txtFcantidad.Text) Or CDbl(txtFcantidad.Text) <= 0 Then
                MsgBox("La cantidad del periodo debe ser numérica," + vbCrLf + _
                       "( mayor a cero y menor a 180) ", vbInformation, _
                       "Verifique los datos ingresados")
                txtFcantidad.Focus()
                Exit Sub
            Else
                ' viene keeps the text as typed. The log text and the lookup use this same string;
                ' the stored cantidad is its number in invariant form (a decimal comma would split it).
                viene = txtFcantidad.Text
            End If
        Catch
            MsgBox("Ingrese un cantidad correcta")
            txtFcantidad.Focus()
            Exit Sub
        End Try

        ' Val reads the leading number, so 180 passes and 180.5 is rejected; two message boxes
        ' appear one after the other before leaving.
        If Val(txtFcantidad.Text) > 180 Then
            respuesta = MsgBox("La cantidad no puede ser superiora 180 minutos")
            MsgBox("Cantidad muy grande")
            Exit Sub
        End If

        Dim rsx As New DataTable
        Dim intento As Integer

        ' se mandan las ordenes de filtrados prestablecidas (cargar filtro)
        Dim codigos As String() = Split("?|TODAS", "|")
        Dim parametros As String() = Split("?|TODOS", "|")
        Dim strsql As String

        'si el operador quiere filtrar todas las señales, debe cargar el codigo '?' y el parámetro TODOS

        strsql = "insert into log_drivers (cod_grupo,cod_cuenta,codigo,parametro,cod_driver, nro_linea, receptora, texto) values('" & _
            sqlTexto(frmAltadeCuentas.cmbGrupo.Text) & "','" & _
            sqlTexto(frmAltadeCuentas.txtCodCuenta.Text) & "','E861','" & OPcode & "','13',0," & OPcode & ",'Filtrado " & _
            viene & " minutos')"

        ' Up to three attempts; when the third fails the user is asked whether to try again.
        ' Setting intento to 1 on success pushes the counter past -1, so Next ends the loop.
        For intento = -3 To -1
            rsx.Clear()
            Dim resultado As Integer = 0
            Try
                ' Insert exceptions are swallowed; an insert the service reports failed (-1) fails
                ' the attempt, otherwise the lookup that follows decides.
                resultado = mysql_execute(strsql)
            Catch ex As Exception
            End Try
            Try
                ' Waits half a second between each insert and the lookup that confirms it.
                System.Threading.Thread.Sleep(500)
            Catch
            End Try

            ' Any row with this code, operator and minutes text counts as success, whatever the
            ' account, unless the insert was reported failed.
            OpenRS_A(rsx, "Select id from log_drivers where codigo = 'E861' and parametro = '" & OPcode & "' and texto = 'Filtrado " & viene & " minutos'")
            If rsx.Rows.Count > 0 And resultado <> -1 Then
                intento = 1
            End If
            ' Only a failed third attempt reaches this prompt; earlier failures just move on to
            ' the next attempt.
            If intento = -1 Then
                Select Case MsgBox("Error al grabar en Log_Drivers, ¿ Intenta nuevamente ?", vbYesNo, "Error")
                    Case MsgBoxResult.Yes
                    Case MsgBoxResult.No
                        ' No ends the loop, since Next takes intento from -1 to 0, and the
                        ' n_filtros insert below still runs.
                        Continue For
                    Case Else
                        Continue For
                End Select
                ' Next raises -3 to -2, so each Yes buys two more attempts, not three.
                intento = -3
            End If
        Next

        ' cantidad comes from viene in invariant form: '2,5' typed under a comma culture is stored
        ' as 2.5, while the log text above kept '2,5'.
        strsql = "insert into n_filtros(cod_grupo,cod_cuenta,creacion,cantidad,codigo,parametro,operador,desc_codigo, desc_parametro) values('" & _
            sqlTexto(frmAltadeCuentas.cmbGrupo.Text) & "','" & _
            sqlTexto(frmAltadeCuentas.txtCodCuenta.Text) & "',now()," & _
            CDbl(viene).ToString(Globalization.CultureInfo.InvariantCulture) & ",'" & sqlTexto(Trim(codigos(0))) & "','" & sqlTexto(Trim(parametros(0))) & "'," & _
            OPcode & ",'" & sqlTexto(Trim(codigos(1))) & "','" & sqlTexto(Trim(parametros(1))) & "')"

        ' Same retry scheme as the log insert: three attempts at first, two more after each Yes,
        ' and No leaves without further action.
        For intento = -3 To -1

            rsx.Clear()
            Dim resultado As Integer = 0
            Try
                resultado = mysql_execute(strsql)
            Catch ex As Exception
            End Try
            Try
                System.Threading.Thread.Sleep(500)
            Catch
            End Try

            ' Confirms by account and operator only, so any earlier filter by this operator on
            ' this account also counts, unless the insert was reported failed.
            OpenRS_A(rsx, "Select cod_cuenta from n_filtros where cod_cuenta = '" & _
                sqlTexto(frmAltadeCuentas.txtCodCuenta.Text) & "' and operador = " & OPcode)
            If rsx.Rows.Count > 0 And resultado <> -1 Then
                intento = 1
            End If
            If intento = -1 Then
                Select Case MsgBox("Error al grabar el Filtro, ¿ Intenta nuevamente ?", vbYesNo, "Error")
                    Case MsgBoxResult.Yes
                    Case MsgBoxResult.No
                        Continue For
                    Case Else
                        Continue For
                End Select
                intento = -3
            End If
        Next
        ' Brings the next reload forward so the new filter appears after about five ticks.
        segundos = 5

    End Sub

    Private Sub btnEliminarFiltro_Click(sender As System.Object, e As System.EventArgs) Handles btnEliminarFiltro.Click
        Dim ren As Integer
        Dim codigos As String()
        Dim parametros As String()
        Dim strsql As String
        Try
            ' Colour is the only selection state: every row whose column 1 is orange is deleted,
            ' one statement per row.
            For ren = 0 To tablaFiltros.RowCount - 1
                'leer las columnas de configurado
                If tablaFiltros.Item(1, ren).Style.BackColor = Color.Orange Then
                    ' Columns 2 and 3 hold 'code|description' as written by Timer1_Tick; only the
                    ' part before the bar is matched, and cantidad is matched as the text shown in
                    ' column 1.
                    codigos = Split(Trim(tablaFiltros.Item(2, ren).Value), "|")
                    parametros = Split(Trim(tablaFiltros.Item(3, ren).Value), "|")

                    strsql = "delete from n_filtros where cod_grupo='" & sqlTexto(frmAltadeCuentas.cmbGrupo.Text) & "' and " & _
                    "cod_cuenta='" & sqlTexto(frmAltadeCuentas.txtCodCuenta.Text) & "' and " & _
                    "codigo='" & sqlTexto(codigos(0)) & "' and " & _
                    "parametro='" & sqlTexto(parametros(0)) & "' and " & _
                    "cantidad='" & sqlTexto(Trim(tablaFiltros.Item(1, ren).Value)) & "'"
                    Try
                        ' A -1 result becomes an exception so its message is shown, and the loop
                        ' carries on with the next marked row.
                        If mysql_execute(strsql) = -1 Then Throw New Exception("Error al eliminar el filtro.")

                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
        ' Forces a reload after about five ticks so deleted rows leave the grid.
        segundos = 5
    End Sub

    Private Sub tablaFiltros_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles tablaFiltros.CellContentClick
    End Sub

    Private Sub tablaFiltros_Click(sender As System.Object, e As System.EventArgs) Handles tablaFiltros.Click
        If tablaFiltros.CurrentCell IsNot Nothing AndAlso tablaFiltros.CurrentCell.RowIndex >= 0 Then
            Dim nuevoColor As Color
            ' Decides from column 0 and paints all five columns, so the colour
            ' btnEliminarFiltro_Click checks in column 1 always matches; a second click turns the
            ' row white again.
            If tablaFiltros.Item(0, tablaFiltros.CurrentCell.RowIndex).Style.BackColor = Color.Orange Then
                nuevoColor = Color.White
            Else
                nuevoColor = Color.Orange
            End If
            tablaFiltros.Item(0, tablaFiltros.CurrentCell.RowIndex).Style.BackColor = nuevoColor
            tablaFiltros.Item(1, tablaFiltros.CurrentCell.RowIndex).Style.BackColor = nuevoColor
            tablaFiltros.Item(2, tablaFiltros.CurrentCell.RowIndex).Style.BackColor = nuevoColor
            tablaFiltros.Item(3, tablaFiltros.CurrentCell.RowIndex).Style.BackColor = nuevoColor
            tablaFiltros.Item(4, tablaFiltros.CurrentCell.RowIndex).Style.BackColor = nuevoColor

        End If
    End Sub
    ''' <summary>
    ''' Returns False when cuentas has a row for this group and account, and True when none is
    ''' found. The query goes into strsql, declared outside this method.
    ''' </summary>
    Public Function controla(ByVal grupo As String, ByVal cuenta As String) As Boolean
        Dim ok As Boolean = True
        Dim rsc As New DataTable
        strsql = "select cod_grupo, cod_cuenta, minorista from cuentas where " & _
                  "cod_cuenta = '" & sqlTexto(cuenta) & "' and cod_grupo = '" & sqlTexto(grupo) & "' "
        ' When Minorista_loged is set, the operator's OP_sql_gr and OP_sql_mi fragments are added
        ' as raw conditions, so accounts outside those restrictions count as absent.
        If Minorista_loged <> "" Then
            If OP_sql_gr <> "" Then
                strsql = "select cod_grupo, cod_cuenta, minorista from cuentas where " & OP_sql_gr & " and " & _
                        "cod_cuenta = '" & sqlTexto(cuenta) & "' and cod_grupo = '" & sqlTexto(grupo) & "' "

                If OP_sql_mi <> "" Then
                    strsql = strsql & " and " & OP_sql_mi
                End If
            Else
                strsql = "select cod_grupo, cod_cuenta, minorista from cuentas where " & _
                   "cod_cuenta = '" & sqlTexto(cuenta) & "' and cod_grupo = '" & sqlTexto(grupo) & "' "
                If OP_sql_mi <> "" Then
                    strsql = strsql & " and  " & OP_sql_mi
                End If
            End If
        End If
        OpenRS(rsc, strsql)
        If rsc.Rows.Count > 0 Then
            ok = False
        Else
            ok = True
        End If
        Return ok
    End Function

    Private Sub llenar_tabla_filtros_Click(sender As System.Object, e As System.EventArgs)
    End Sub

    Private Sub frmFiltros_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        segundos = 20 '20 segundos deber ser esperando
        btnfcargar.Enabled = True
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        ' Each tick lowers the countdown by one; only the tick that reaches zero reloads, and any
        ' other tick just shows the seconds left.
        segundos = segundos - 1
        If segundos = 0 Then

            segundos = 30
            txtmensaje.Text = "Actualizando listado..."

            ' txtCuenta must hold 'group-account': index 0 is the group and index 1 the account,
            ' and text without a hyphen has no index 1.
            Dim grupocuenta As String() = Split(txtCuenta.Text, "-")
            ' Sets up the five headed columns, with their widths, that the loop below fills.
            iniTabla(tablaFiltros, "CONFIGURADO,CANT,SEÑAL,PARAMETRO,CARGADO POR", "145,105,170,175,170", "")
            Dim rs As New DataTable
            strsql = "select f.dor and f.cod_cuenta='" & _
               grupocuenta(1) & "' and f.cod_grupo='" & _
               grupocuenta(0) & "'"
            rs.Clear()
            Try
                ' A failing call is swallowed and leaves rs empty, so the grid shows no filters
                ' and the add button is enabled.
                rs = WebService.traeFiltros(grupocuenta(0), grupocuenta(1))
            Catch ex As Exception

            End Try

            Dim primera As Boolean
            primera = False
            Dim ren As Integer
            If rs.Rows.Count > 0 Then
                With tablaFiltros
                    For ren = 0 To rs.Rows.Count - 1
                        ' The first record fills the row already at the end of the grid, and each
                        ' later record adds a row, so n records leave n rows.
                        If primera Then
                            .Rows.Add()
                        Else
                            primera = True
                        End If
                        .Item(0, .RowCount - 1).Value = rs.Rows(ren)("creacion").ToString
                        .Item(1, .RowCount - 1).Value = rs.Rows(ren)("cantidad").ToString
                        ' Code and description are joined with a bar so btnEliminarFiltro_Click
                        ' can split them again.
                        .Item(2, .RowCount - 1).Value = rs.Rows(ren)("codigo").ToString & "|" & rs.Rows(ren)("desc_codigo").ToString
                        .Item(3, .RowCount - 1).Value = rs.Rows(ren)("parametro").ToString & "|" & rs.Rows(ren)("desc_parametro").ToString
                        .Item(4, .RowCount - 1).Value = rs.Rows(ren)("nom_operador").ToString & " " & rs.Rows(ren)("ape_operador").ToString

                    Next
                End With
            Else
                btnfcargar.Enabled = True
            End If
            rs.Clear()
        Else
            txtmensaje.Text = "Actualizando listado en : " & segundos & " segundos"
        End If
    End Sub

    ''' <summary>
    ''' Any edit of the quantity enables the add button again.
    ''' </summary>
    Private Sub txtFcantidad_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtFcantidad.TextChanged
        btnfcargar.Enabled = True
    End Sub
End Class
