' Loads an alarm account and one of its service orders into the form when a row of tabla_service
' is clicked. The click handler splits the row's account text into a three-character group and a
' four-character account code. It fills the account fields through TraeDatos, then fills the order
' fields through cmdmodificaservice_Click when column 8 holds a nonzero service code. TraeDatos
' runs a second time after the order load, because it reads txtcod_estado_service, which that load
' sets, and it overwrites cmbMinorista, which that load sets to the installer code. Every read
' goes through OpenRS into local DataTables that are cleared before the method returns.
Imports MySql.Data.MySqlClient
Partial Public Class frmModifServiciosTecnicos

    ''' <summary>
    ''' Fills the account section of the form from the cuentas row that matches the account code and
    ''' group. Both keys are escaped, and a Nothing key becomes an empty string. When no row
    ''' matches, no control is touched, so the form keeps whatever it showed before.
    ''' </summary>
    Public Sub TraeDatos(ByVal NomGrupo As String, ByVal cuenta As String)
        Dim rsGeneric As New DataTable
        Dim rsTipoCuenta As New DataTable
        Dim rsNomTipoAlarma As New DataTable
        Dim rsEstadoCuenta As New DataTable
        Dim dsAuxGeneric As New DataTable
        Dim strSQl As String

        'buscar registro por : cod cuenta y cod grupo
        strSQl = "select intellitest, telefonos, email, minorista, direccion, barrio, localidad, cod_postal," _
                    & "provincia, pais, nombre, apellido, tipo_cuenta, tipo_alarma, cod_estado from cuentas where cod_cuenta='" & MySqlHelper.EscapeString(If(cuenta, "")) & "' and cod_grupo='" & MySqlHelper.EscapeString(If(NomGrupo, "")) & "'"

        Call OpenRS(rsGeneric, strSQl)

        If rsGeneric.Rows.Count > 0 Then
            With Me
                'TRAE EL NOMBRE DEL TIPO DE CUENTA
                strSQl = "select nom_tipo_cuenta from tipo_cuenta where tipo_cuenta=" & rsGeneric.Rows.Item(0).Item("tipo_cuenta").ToString
                OpenRS(rsTipoCuenta, strSQl)

                ' If no name matches the code, cmbTipoCuenta keeps its previous text; the alarm
                ' lookup below behaves the same way.
                If rsTipoCuenta.Rows.Count > 0 Then
                    .cmbTipoCuenta.Text = rsTipoCuenta.Rows.Item(0).Item("nom_tipo_cuenta").ToString
                End If

                ' cmbGrupo shows C_minorista in place of the group passed in. The query above
                ' used the value that was passed.
                .cmbGrupo.Text = C_minorista

                ' An empty C_minorista leaves cmbGrupo enabled or disabled as it already was,
                ' since nothing in this method enables it again.
                If C_minorista <> "" Then
                    .cmbGrupo.Enabled = False
                End If

                'TRAEMOS EL NOMBRE DE LA ALARMA
                strSQl = "select nom_alarma from alarmas where tipo_alarma=" & rsGeneric.Rows.Item(0).Item("tipo_alarma").ToString
                OpenRS(rsNomTipoAlarma, strSQl)

                If rsNomTipoAlarma.Rows.Count > 0 Then
                    .cmbTipoAlarma.Text = rsNomTipoAlarma.Rows.Item(0).Item("nom_alarma").ToString
                End If

                'TRAEMOS EL NOMBRE DEL ESTADO DE LA CUENTA
                strSQl = "select nom_estado from cuenta_estados where cod_estado=" & rsGeneric.Rows.Item(0).Item("cod_estado").ToString
                OpenRS(rsEstadoCuenta, strSQl)

                ' cmbEstado takes the order's status code from txtcod_estado_service, not a field
                ' of the account row, so what it shows depends on whether an order was loaded
                ' before this call.
                cmbEstado.Text = txtcod_estado_service.Text
                ' A NULL column arrives as DBNull, whose ToString is an empty string, so missing
                ' account data clears the matching text box.
                .txtNombre.Text = rsGeneric.Rows.Item(0).Item("nombre").ToString
                .txtApellido.Text = rsGeneric.Rows.Item(0).Item("apellido").ToString
                .txtDireccion.Text = rsGeneric.Rows.Item(0).Item("direccion").ToString
                .txtBarrio.Text = rsGeneric.Rows.Item(0).Item("barrio").ToString
                .txtLocalidad.Text = rsGeneric.Rows.Item(0).Item("localidad").ToString
                .txtCodPostal.Text = rsGeneric.Rows.Item(0).Item("cod_postal").ToString
                .txtProvincia.Text = rsGeneric.Rows.Item(0).Item("provincia").ToString
                .txtPais.Text = rsGeneric.Rows.Item(0).Item("pais").ToString

                .txtTelefono.Text = rsGeneric.Rows.Item(0).Item("telefonos").ToString
                .txtMail.Text = rsGeneric.Rows.Item(0).Item("email").ToString

                .cmbMinorista.Text = rsGeneric.Rows.Item(0).Item("minorista").ToString

            End With
        End If

        ' The tables are emptied once the controls hold their values.
        rsTipoCuenta.Clear()
        rsNomTipoAlarma.Clear()
        rsGeneric.Clear()
        rsEstadoCuenta.Clear()
        dsAuxGeneric.Clear()

    End Sub

    ''' <summary>
    ''' Runs on every click of the grid and loads the account of the clicked row, plus its service
    ''' order when column 8 holds one.
    ''' </summary>
    Private Sub tabla_service_Click(sender As System.Object, e As System.EventArgs) Handles tabla_service.Click
        cuenta_buscar.Enabled = True
        ' filaactual is raised to at least 1 even when the click is then ignored. Once a row is
        ' loaded, it is set to that row's index, which can be 0.
        If filaactual < 1 Then filaactual = 1

        ' Column 0 must hold the account string and column 8 the service code. Without a current
        ' cell, or on the blank row of an empty list, there is nothing to load.
        If tabla_service.CurrentCell Is Nothing OrElse Convert.ToString(tabla_service.Item(0, tabla_service.CurrentCell.RowIndex).Value) = "" Then Exit Sub
        filaselec = tabla_service.CurrentCell.RowIndex
        filaactual = tabla_service.CurrentCell.RowIndex
        cuenta_buscar.Text = tabla_service.Item(0, filaselec).Value.ToString

        ' The group is the first three characters and the account code the last four. For
        ' "ABC-1234" (length 8), Mid starts at 5 and gives "1234". Text shorter than four
        ' characters gives a start below 1, which Mid rejects with an exception.
        cmbGrupo.Text = Mid(cuenta_buscar.Text, 1, 3)
        txtCodCuenta.Text = Mid(cuenta_buscar.Text, cuenta_buscar.Text.Length - 3)

        ' This first load fills the account fields before any order is read, so cmbEstado still
        ' reflects whichever order was loaded earlier.
        TraeDatos(cmbGrupo.Text, txtCodCuenta.Text)

        Txtcod_service.Text = tabla_service.Item(8, filaselec).Value.ToString

        ' Val reads only a leading number, so a blank or nonnumeric code gives 0 and skips the
        ' order load. The grid's sender and arguments are passed through, and the handler does not
        ' read them.
        If Val(Txtcod_service.Text) <> 0 Then
            cmdmodificaservice_Click(sender, e)
        End If

        Debug.Print("GRUPO " & cmbGrupo.Text)
        Debug.Print("CUENTA " & txtCodCuenta.Text)

        ' This second call runs after the order is loaded, so cmbEstado picks up the order's
        ' status from txtcod_estado_service and cmbMinorista gets the account's minorista back in
        ' place of the installer code. The group is taken from the account text again, because the
        ' first call replaced cmbGrupo.Text with C_minorista.
        TraeDatos(Mid(cuenta_buscar.Text, 1, 3), txtCodCuenta.Text)

    End Sub

    ''' <summary>
    ''' Reads one service order for the account in cuenta_buscar and copies its columns into the
    ''' order controls. The text is read as three group characters, one separator and four account
    ''' characters: "ABC-1234" gives group "ABC" and account "1234". This agrees with the last-four
    ''' split in tabla_service_Click only for eight-character text.
    ''' </summary>
    Private Sub cmdmodificaservice_Click(sender As System.Object, e As System.EventArgs) Handles cmdmodificaservice.Click

        Dim strSQL, strCuenta, strCod, strGrupo As String

        strGrupo = Mid$(cuenta_buscar.Text, 1, 3)
        strCuenta = Mid$(cuenta_buscar.Text, 5, 4)
        ' Val then Str reduce the code to digits: Val("0012") is 12, Str adds a sign space (" 12")
        ' that Trim removes, and a nonnumeric code becomes "0".
        strCod = Str(Val(Txtcod_service.Text)).Trim

        ' Mid returns empty strings for empty text, so the split above does not fail and the check
        ' can come after it.
        If cuenta_buscar.Text = "" Then
            MsgBox("El Número de cuenta esta vacio")
            Exit Sub
        End If

        Debug.Print("CUE " & strCuenta)
        Debug.Print("COD " & strCod)
        Debug.Print("GRU " & strGrupo)

        Dim rsGeneric_Auxiliar As New DataTable

        ' DATE_FORMAT turns the dates into fixed-width digit strings so they can be cut by
        ' position below. A NULL date stays NULL and shows as an empty string.
        strSQL = "select cod_instalador, " & _
                        "manual_auto, DATE_FORMAT( fechapedido , '%Y%m%d%H%i%s' )as fechapedido, " & _
                        "DATE_FORMAT(fechaatendido, '%Y%m%d') as fechaatendido, " & _
                        "DATE_FORMAT(horaatendido, '%H%i%s') as horaatendido, " & _
                        "DATE_FORMAT(fecha_alarma, '%Y%m%d') as fecha_alarma, " & _
                        "materiales, " & _
                        "manodeobra, " & _
                        "importe, " & _
                        "factura," & _
                        "cod_tipo_service , DATE_FORMAT(fechaterminado, '%Y%m%d') as fechaterminado, " & _
                        "cod_estado, " & _
                        "comentarios, " & _
                        "prioridad, " & _
                        " cod_service, " & _
                        "cod_tecnico, " & _
                        "motivo_alta, " & _
                        "motivo_baja, cod_estado, " & _
                        "cod_falla, " & _
                        "zona_modo, " & _
                        "cod_comercial, " & _
                        "dispositivo " & _
                        "from services  " & _
                        "where cod_cuenta = '" & MySqlHelper.EscapeString(strCuenta) & "' " & _
                        "and   cod_service = '" & Trim(strCod) & "' " & _
                        "and cod_grupo = '" & MySqlHelper.EscapeString(strGrupo) & "' " & _
                        "order by cod_service desc LIMIT 50 "

        Debug.Print("STRSQL " & strSQL)

        Call OpenRS(rsGeneric_Auxiliar, strSQL)
        Debug.Print("rowcount " & rsGeneric_Auxiliar.Rows.Count)

        If rsGeneric_Auxiliar.Rows.Count < 1 Then
            MsgBox("No se econtró el Servicio especificado")
        Else
            ' Every row writes to the same controls, so the form ends up showing the last row
            ' returned.
            For Ind = 0 To rsGeneric_Auxiliar.Rows.Count - 1
                txtcod_instalador.Text = rsGeneric_Auxiliar.Rows.Item(Ind).Item("cod_instalador").ToString
                Txtauto_solicitado.Text = rsGeneric_Auxiliar.Rows.Item(Ind).Item("manual_auto").ToString

                ' fechapedido is year, month, day, hour, minute, second as 4+2+2+2+2+2 digits.
                ' Characters 1-4, 5-6 and 7-8 form the dashed date, characters 9-10 and 11-12 form
                ' the time below, and the seconds are dropped.
                Txtfecha_pedido.Text = Mid(rsGeneric_Auxiliar.Rows.Item(Ind).Item("fechapedido").ToString, 1, 4) & "-" & _
                                       Mid(rsGeneric_Auxiliar.Rows.Item(Ind).Item("fechapedido").ToString, 5, 2) & "-" & _
                                       Mid(rsGeneric_Auxiliar.Rows.Item(Ind).Item("fechapedido").ToString, 7, 2)

                Debug.Print("FECHA PEDIDO " & rsGeneric_Auxiliar.Rows.Item(Ind).Item("fechapedido").ToString)

                Txthora_pedido.Text = Mid(rsGeneric_Auxiliar.Rows.Item(Ind).Item("fechapedido").ToString, 9, 2) & ":" & _
                                      Mid(rsGeneric_Auxiliar.Rows.Item(Ind).Item("fechapedido").ToString, 11, 2)

                ' Unlike the order date, the attended date and time are shown as the raw yyyymmdd
                ' and hhmmss strings.
                Txtfecha_atendido.Text = rsGeneric_Auxiliar.Rows.Item(Ind).Item("fechaatendido").ToString

                Txthora_atendido.Text = rsGeneric_Auxiliar.Rows.Item(Ind).Item("horaatendido").ToString

                'postergaciones
                txtfechaposterga.Text = rsGeneric_Auxiliar.Rows.Item(Ind).Item("fecha_alarma").ToString

                TxtMateriales.Text = rsGeneric_Auxiliar.Rows.Item(Ind).Item("materiales").ToString

                Txtmanodeobra.Text = rsGeneric_Auxiliar.Rows.Item(Ind).Item("manodeobra").ToString

                Txtimporte.Text = rsGeneric_Auxiliar.Rows.Item(Ind).Item("importe").ToString

                txtfactura.Text = rsGeneric_Auxiliar.Rows.Item(Ind).Item("factura").ToString

                txtfechaterminado.Text = rsGeneric_Auxiliar.Rows.Item(Ind).Item("fechaterminado").ToString

                txtcod_estado_service.Text = rsGeneric_Auxiliar.Rows.Item(Ind).Item("cod_estado").ToString
                estado.Text = rsGeneric_Auxiliar.Rows.Item(Ind).Item("cod_estado").ToString

                txtobservaciones.Text = rsGeneric_Auxiliar.Rows.Item(Ind).Item("comentarios").ToString

                Txtprioridad.Text = rsGeneric_Auxiliar.Rows.Item(Ind).Item("prioridad").ToString

                Txtcod_tipo_service.Text = rsGeneric_Auxiliar.Rows.Item(Ind).Item("cod_tipo_service").ToString

                'instalador que realizó la instalacion
                cmbMinorista.Text = rsGeneric_Auxiliar.Rows.Item(Ind).Item("cod_instalador").ToString 'INSTALADOR ORIGINAL

                'MODIFICAR postergaciones
                If rsGeneric_Auxiliar.Rows.Item(Ind).Item("fecha_alarma").ToString = "00000000" OrElse rsGeneric_Auxiliar.Rows.Item(Ind).Item("fecha_alarma").ToString = "" Then
                    Txtposterga.Text = "No"
                Else
                    Txtposterga.Text = "Si"
                End If


                ' Txtcod_service and Txtultimoleido take the code as stored in services, replacing
                ' what was typed or copied from the grid.
                Txtcod_service.Text = rsGeneric_Auxiliar.Rows.Item(Ind).Item("cod_service").ToString

                Txtcod_Tecnico.Text = rsGeneric_Auxiliar.Rows.Item(Ind).Item("cod_tecnico").ToString
                Txtmotivo_alta.Text = rsGeneric_Auxiliar.Rows.Item(Ind).Item("motivo_alta").ToString
                Txtmotivo_baja.Text = rsGeneric_Auxiliar.Rows.Item(Ind).Item("motivo_baja").ToString
                txtcod_estado_service.Text = rsGeneric_Auxiliar.Rows.Item(Ind).Item("cod_estado").ToString
                Txtcod_tipo_falla.Text = rsGeneric_Auxiliar.Rows.Item(Ind).Item("cod_falla").ToString
                Txtdispositivo.Text = rsGeneric_Auxiliar.Rows.Item(Ind).Item("dispositivo").ToString

                Txtzona_modo.Text = rsGeneric_Auxiliar.Rows.Item(Ind).Item("zona_modo").ToString

                Txtultimoleido.Text = Txtcod_service.Text

                txtcod_comercial.Text = rsGeneric_Auxiliar.Rows.Item(Ind).Item("cod_comercial").ToString

            Next Ind

        End If

        ' The table is cleared and released after its values are copied to the controls.
        rsGeneric_Auxiliar.Clear()
        rsGeneric_Auxiliar = Nothing
    End Sub

    Private Sub tabla_service_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles tabla_service.CellContentClick

    End Sub

End Class
