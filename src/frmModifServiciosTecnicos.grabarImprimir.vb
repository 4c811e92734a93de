' Saves and prints technical service orders for alarm accounts, using MySQL through SQL built as
' strings. The save handler validates the required fields and confirms with the operator. It then
' either inserts a new services row or updates an existing one, matched by group, account and
' service number. After each write it stores a stripped copy of the statement in auditoria and
' reruns the search. The load handler fills the installer and state combos and locks the installer
' to the logged-in one. The print handler selects services by state, writes one text block per
' service with its account's zones to a file and opens it in Notepad.
Imports MySql.Data.MySqlClient

Partial Public Class frmModifServiciosTecnicos


    ''' <summary>
    ''' Validation runs top to bottom and stops at the first empty or invalid field, painting
    ''' MENSAJES red and focusing a control. MENSAJES is set back to black first so an earlier error
    ''' color does not linger.
    ''' </summary>
    Private Sub Cmdgrabaservice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmdgrabaservice.Click
        Dim strsql As String
        Dim resp As Integer

        MENSAJES.ForeColor = Color.Black

        If cuenta_buscar.Text = "" Then
            MENSAJES.Text = "Número de cuenta vacio!"
            MENSAJES.ForeColor = Color.Red
            cuenta_buscar.Focus()
            Exit Sub
        End If
        If txtcod_instalador.Text = "" Then
            MENSAJES.Text = "Codigo instalador vacio!"
            MENSAJES.ForeColor = Color.Red
            txtcod_instalador.Focus()
            Exit Sub
        End If


        If cmbMinorista.Text = "" Then
            MENSAJES.Text = "Codigo instalador vacio!"
            MENSAJES.ForeColor = Color.Red
            txtcod_instalador.Focus()
            Exit Sub
        End If
        If Txtcod_tipo_service.Text = "" Then
            MENSAJES.Text = "tipo de service vacio !"
            MENSAJES.ForeColor = Color.Red
            Txtcod_tipo_service.Focus()
            Exit Sub
        End If


        ' Only the four single-letter states P, T, X and C pass; anything else, including an empty
        ' combo, blocks the save.
        If cmbEstado.Text <> "P" And cmbEstado.Text <> "T" And cmbEstado.Text <> "X" And cmbEstado.Text <> "C" Then
            MENSAJES.Text = "Estado MAL CARGADO T/P "
            MENSAJES.ForeColor = Color.Red
            cmbEstado.Focus()
            Exit Sub
        End If
        If Txtmotivo_alta.Text = "" Then
            MENSAJES.Text = "Motivo de Alta vacio !"
            MENSAJES.ForeColor = Color.Red
            Txtmotivo_alta.Focus()
            Exit Sub
        End If
        MENSAJES.Text = ""

        ' MsgBox returns the button clicked, so only Cancel stops here. The message label is
        ' blanked just before, so no stale error shows beside the dialog.
        resp = MsgBox("Seguro quiere grabar este servicio  " & Txtcod_service.Text & " ? ", MsgBoxStyle.OkCancel)
        If resp = vbCancel Then
            Exit Sub
        End If
        'FECHAS VACIAS

        If Txtfecha_atendido.Text.Trim = "" Or InStr(Txtfecha_atendido.Text, "AAAA") > 0 Then Txtfecha_atendido.Text = "0000-00-00 00:00:00"
        ' As on the line above, a date that is empty or still holds the AAAA mask placeholder
        ' becomes the zero datetime literal, so every date column receives a value.
        If txtfechaterminado.Text.Trim = "" Or InStr(txtfechaterminado.Text, "AAAA") > 0 Then txtfechaterminado.Text = "0000-00-00 00:00:00"
        If Txtfecha_garantia.Text.Trim = "" Or InStr(Txtfecha_garantia.Text, "AAAA") > 0 Then Txtfecha_garantia.Text = "0000-00-00 00:00:00"

        If txtfechaposterga.Text.Trim = "" Or InStr(txtfechaposterga.Text, "AAAA") > 0 Then txtfechaposterga.Text = "0000-00-00 00:00:00"

        ' A service number that Val reads as 0, such as an empty or non-numeric box, means a new
        ' row; any other number updates that service.
        If Val(Txtcod_service.Text) = 0 Then 'nuevo registro
            ' The account box is split by position: for "012-0345", Mid(...,1,3) gives group "012"
            ' and Mid(...,5,4) gives account "0345". fechapedido takes the server's now(). Text
            ' values pass through MySqlHelper.EscapeString before being quoted, and the operator
            ' name is cut to five characters.
            strsql = "insert into services (fechapedido, " & _
                             "cod_grupo, cod_cuenta,cod_operador," & _
                             "cod_instalador, cod_tecnico, cod_tipo_service, cod_estado, fechaatendido, fechaterminado, " & _
                             "fechavencegarantia, fecha_alarma, motivo_alta,motivo_baja, " & _
                             "comentarios, factura, materiales,  manodeobra,importe, manual_auto, cod_comercial  ) values(" & _
                             "now(),'" & _
                             MySqlHelper.EscapeString(Mid(cuenta_buscar.Text, 1, 3)) & "','" & _
                             MySqlHelper.EscapeString(Mid(cuenta_buscar.Text, 5, 4)) & "','" & _
                             Mid(OPname, 1, 5) & "','" & _
                             MySqlHelper.EscapeString(cmbMinorista.Text) & "','" & _
                             MySqlHelper.EscapeString(Txtcod_Tecnico.Text) & "','" & _
                             MySqlHelper.EscapeString(Txtcod_tipo_service.Text) & "','" & _
                             cmbEstado.Text & "','" & _
                             MySqlHelper.EscapeString(Txtfecha_atendido.Text) & "','" & _
                             MySqlHelper.EscapeString(txtfechaterminado.Text) & "','" & _
                             MySqlHelper.EscapeString(Txtfecha_garantia.Text) & "','" & _
                             MySqlHelper.EscapeString(txtfechaposterga.Text) & "','" & _
                             MySqlHelper.EscapeString(Txtmotivo_alta.Text) & "','" & _
                             MySqlHelper.EscapeString(Txtmotivo_baja.Text) & "','" & _
                             MySqlHelper.EscapeString(txtobservaciones.Text) & "','" & _
                             MySqlHelper.EscapeString(txtfactura.Text) & "','" & _
                             MySqlHelper.EscapeString(TxtMateriales.Text) & "','" & _
                             MySqlHelper.EscapeString(Txtmanodeobra.Text) & "'," & _
                             Val(Txtimporte.Text).ToString.Replace(",", ".") & ",'" & _
                             MySqlHelper.EscapeString(Mid(Txtauto_solicitado.Text.Trim & " ", 1, 1)) & "','" & _
                             MySqlHelper.EscapeString(txtcod_comercial.Text) & "')"
            ' Debug.Print only writes the statement to the debugger output.
            Debug.Print(strsql)
            mysql_execute(strsql)

            ' The audit text starts as the exact statement just executed.
            audit.Text = strsql

            ' grupox and cuentax take the same group and account split used in the insert, so the
            ' audit row is filed under that account.
            grupox = Mid(cuenta_buscar.Text, 1, 3)
            cuentax = Mid(cuenta_buscar.Text, 5, 4)

            ' This line and the next ones strip single, double and other quote-like characters
            ' from the audit copy. The text then embeds as one quoted value, kept as a readable
            ' trace rather than runnable SQL.
            audit.Text = Replace(audit.Text, "'", "")
            audit.Text = Replace(audit.Text, Chr(34), "")

            audit.Text = Replace(audit.Text, Chr(39), "")
            audit.Text = Replace(audit.Text, Chr(96), "")
            audit.Text = Replace(audit.Text, Chr(180), "")

            ' The timestamp is formatted as yyyy-MM-dd HH:mm:ss, whatever the machine's date
            ' format.
            fechax = Format(Now, "yyyy-MM-dd HH:mm:ss")
            ' The dato column receives the letter N followed by the stripped statement.
            strsql = "insert into auditoria(cod_grupo,cod_cuenta,operador,fecha,dato) " & _
                     "values ('" & MySqlHelper.EscapeString(grupox) & "','" & _
                                   MySqlHelper.EscapeString(cuentax) & "','" & _
                                   OPname & "','" & _
                                   fechax & "','" & _
                                   "N" & MySqlHelper.EscapeString(audit.Text) & "')"
            mysql_execute(strsql)

        Else 'existe numero de service 
            ' Txtultimoleido holds the service number last read. When the typed number differs the
            ' operator is asked, and answering OK abandons the save while Cancel continues.
            If Val(Txtcod_service.Text) <> Val(Txtultimoleido.Text) Then
                resp = MsgBox(" Está tratando de grabar un registro no leido anterirmente ", MsgBoxStyle.OkCancel)
                If resp = vbOK Then
                    Exit Sub
                End If
            End If
            ' Val reads only a period as the decimal separator ("12,5" gives 12). Its ToString
            ' follows the current culture, so 12.5 may print "12,5", and Replace turns that back
            ' into "12.5" for SQL. manual_auto takes the first character of the trimmed text plus
            ' a space, so an empty box stores one space. The WHERE clause matches group, account
            ' and service number together.
            strsql = "update services " & _
                     " set     manual_auto = '" & MySqlHelper.EscapeString(Mid(Txtauto_solicitado.Text.Trim & " ", 1, 1)) & "', " & _
                             "cod_operador = '" & Mid(OPname, 1, 5) & "', " & _
                             "cod_instalador = '" & MySqlHelper.EscapeString(cmbMinorista.Text) & "', " & _
                             "cod_tecnico = '" & MySqlHelper.EscapeString(Txtcod_Tecnico.Text) & "', " & _
                             "cod_tipo_service  = '" & MySqlHelper.EscapeString(Txtcod_tipo_service.Text) & "', " & _
                             "cod_estado = '" & cmbEstado.Text & "', " & _
                             "fechaatendido = '" & MySqlHelper.EscapeString(Txtfecha_atendido.Text) & "', " & _
                             "fechaterminado = '" & MySqlHelper.EscapeString(txtfechaterminado.Text) & "', " & _
                             "fechavencegarantia = '" & MySqlHelper.EscapeString(Txtfecha_garantia.Text) & "', " & _
                             "fecha_alarma = '" & MySqlHelper.EscapeString(txtfechaposterga.Text) & "', " & _
                             "motivo_alta  = '" & MySqlHelper.EscapeString(Txtmotivo_alta.Text) & "', " & _
                             "motivo_baja = '" & MySqlHelper.EscapeString(Txtmotivo_baja.Text) & "', " & _
                             "comentarios = '" & MySqlHelper.EscapeString(txtobservaciones.Text) & "', " & _
                             "factura = '" & MySqlHelper.EscapeString(txtfactura.Text) & "', " & _
                             "materiales = '" & MySqlHelper.EscapeString(TxtMateriales.Text) & "', " & _
                             "manodeobra = '" & MySqlHelper.EscapeString(Txtmanodeobra.Text) & "', " & _
                             "importe = " & Val(Txtimporte.Text).ToString.Replace(",", ".") & " , " & _
                             "zona_modo = '" & MySqlHelper.EscapeString(Txtzona_modo.Text) & "', " & _
                             "dispositivo = '" & MySqlHelper.EscapeString(Txtdispositivo.Text) & "', " & _
                             "cod_falla = '" & MySqlHelper.EscapeString(Txtcod_tipo_falla.Text) & "', " & _
                             "cod_tipo_service = '" & MySqlHelper.EscapeString(Txtcod_tipo_service.Text) & "' , " & _
                             "cod_comercial = '" & MySqlHelper.EscapeString(txtcod_comercial.Text) & "', " & _
                             "prioridad  = '" & MySqlHelper.EscapeString(Txtprioridad.Text) & "'  " & _
                             "where cod_grupo = '" & MySqlHelper.EscapeString(Mid(cuenta_buscar.Text, 1, 3)) & "'  " & _
                             "and cod_cuenta = '" & MySqlHelper.EscapeString(Mid(cuenta_buscar.Text, 5, 4)) & "' " & _
                             "and cod_service = '" & MySqlHelper.EscapeString(Txtcod_service.Text) & "'"


            Debug.Print(strsql)
            mysql_execute(strsql)

            audit.Text = strsql

            ' The update's audit row is stored with empty group and account.
            grupox = ""
            cuentax = ""

            audit.Text = Replace(audit.Text, "'", "")
            audit.Text = Replace(audit.Text, Chr(34), "")

            audit.Text = Replace(audit.Text, Chr(39), "")
            audit.Text = Replace(audit.Text, Chr(96), "")
            audit.Text = Replace(audit.Text, Chr(180), "")

            fechax = Format(Now, "yyyy-MM-dd HH:mm:ss")
            ' grupox and cuentax go in unescaped here; at this point both are empty.
            strsql = "insert into auditoria(cod_grupo,cod_cuenta,operador,fecha,dato) " & _
                     "values ('" & grupox & "','" & _
                                   cuentax & "','" & _
                                   OPname & "','" & _
                                   fechax & "','" & _
                                   "N" & MySqlHelper.EscapeString(audit.Text) & "')"
            mysql_execute(strsql)
        End If

        ' Reruns the search handler with the same sender and arguments, so the form shows the data
        ' just saved.
        CmdBuscaServicio_Click(sender, e)

    End Sub

    ''' <summary>
    ''' The combos are filled from precarga lists before cmbMinorista is set. The installer combo is
    ''' then locked to the logged-in installer, and an empty login shows in red.
    ''' </summary>
    Private Sub frmModifServiciosTecnicos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Linea As Integer = 1

        LlenaCombo_obj(cmbMinorista, precarga.codigoMinorista)
        LlenaCombo_obj(cmbEstado, precarga.estadoService)

        Minorista_actual.Text = Minorista_loged
        If Minorista_loged = "" Then
            Minorista_actual.BackColor = Color.Red
        Else
            Minorista_actual.BackColor = Color.Black
        End If

        cmbMinorista.Text = Minorista_actual.Text
        cmbMinorista.Enabled = False

        ' Prefills the account box in the group-dash-account layout with account 0000; group "012"
        ' gives "012-0000".
        cuenta_buscar.Text = Codigo_grupo & "-0000"

    End Sub

    Private Sub imprime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprime.Click
        Dim strsql As String
        Dim strsql_zona As String
        Dim Linea As Integer
        Dim archivo As String
        Dim mensaje As String
        Dim Auxi1 As String
        Dim Auxi2 As String

        Dim LeeRs As New DataTable
        Dim LeeRsZonas As New DataTable

        strsql = ""

        ' Two checks run here. A non-empty value outside P, T, C and X is cleared with one
        ' message, and then an empty value is refused with another. A report therefore runs for
        ' exactly one of those four states.
        If estado.Text <> "T" And estado.Text <> "P" And estado.Text <> "" And estado.Text <> "C" And estado.Text <> "X" Then
            MsgBox("error estado no valido T/P")
            estado.Text = ""
            Linea = 0
            Exit Sub
        End If
        If estado.Text <> "P" And estado.Text <> "T" And estado.Text <> "C" And estado.Text <> "X" Then
            MsgBox("error estado no valido marque nuevamente la cuenta...")
            Linea = 0
            Exit Sub
        End If

        If InStr(cuenta_buscar.Text, "Todos...") <> 0 Or cuenta_buscar.Text = "" Then
            cuenta_buscar.Text = ""
        End If


        Select Case estado.Text
            Case "P"
            Case "T"
            Case "C"
            Case "X"
            Case Else
                estado.Text = "P"
        End Select

        ' With an account, the group is its first three characters and the account its last four:
        ' for "012-0345" (length 8), Mid from 5 gives "0345". DATE_FORMAT turns the dates into
        ' yyyymmdd text and the hour into hhmmss text for the report.
        If cuenta_buscar.Text <> "" Then
            strsql = "select cod_operador, cod_cuenta, cod_grupo, cod_instalador, manual_auto, fechapedido, " & _
                    "DATE_FORMAT(fechaatendido, '%Y%m%d') as fechaatendido, " & _
                    "DATE_FORMAT(horaatendido, '%H%i%s') as horaatendido, " & _
                    "DATE_FORMAT(fecha_alarma, '%Y%m%d') as fecha_alarma, " & _
                    "materiales, manodeobra, importe, factura,cod_tipo_service , " & _
                    "DATE_FORMAT(fechaterminado, '%Y%m%d') as fechaterminado, cod_estado, comentarios, prioridad, " & _
                    " cod_service, cod_tecnico, motivo_alta, motivo_baja, cod_estado, cod_falla, zona_modo, cod_comercial, dispositivo " & _
                    " from services " & _
                    " where cod_grupo = '" & MySqlHelper.EscapeString(Mid(cuenta_buscar.Text, 1, 3)) & "' " & _
                    "and cod_cuenta = '" & MySqlHelper.EscapeString(Mid(cuenta_buscar.Text, cuenta_buscar.Text.Length - 3)) & "' " & _
                    "and cod_estado ='" & estado.Text & "'" & _
                    " order by cod_grupo,cod_cuenta"
        Else
            strsql = "select cod_operador, cod_cuenta, cod_grupo, cod_instalador, manual_auto, fechapedido, " & _
                     "DATE_FORMAT(fechaatendido, '%Y%m%d') as fechaatendido, " & _
                     "DATE_FORMAT(horaatendido, '%H%i%s') as horaatendido, " & _
                     "DATE_FORMAT(fecha_alarma, '%Y%m%d') as fecha_alarma, " & _
                     "materiales, manodeobra, importe, factura,cod_tipo_service , " & _
                     "DATE_FORMAT(fechaterminado, '%Y%m%d') as fechaterminado, cod_estado, comentarios, prioridad, " & _
                     " cod_service, cod_tecnico, motivo_alta, motivo_baja, cod_estado, cod_falla, zona_modo, cod_comercial, dispositivo " & _
                     " from services " & _
                     " where cod_estado='" & estado.Text & "'" & _
                     " order by cod_grupo,cod_cuenta"
        End If

        ' _todos_ is set here only to name the file; it is replaced at the end.
        If cuenta_buscar.Text = "" Then
            cuenta_buscar.Text = "_todos_"
        End If
        ' fechax receives Now as text in the current culture. Slashes become dashes and colons
        ' become underscores so the text fits a file name, turning "14:30:00" into "14_30_00".
        fechax = Now
        fechax = Replace(fechax, "/", "-")
        fechax = Replace(fechax, "-", "-")
        fechax = Replace(fechax, ":", "_")


        Dim punto As String = ".txt"
        Dim ruta As String = "\REPORTES\"


        ' The report folder defaults to \REPORTES\. It is replaced by the first field of ruta.cfg
        ' in the working directory when that file can be read.
        Try
            FileOpen(1, ".\ruta.cfg", OpenMode.Input)
            Input(1, ruta)
            FileClose(1)
        Catch
            ' An empty or unreadable file is closed too, so number 1 is free for the report.
            FileClose(1)
        End Try

        archivo = ruta & Linea & punto

        ' The file name is folder, account text, " - ", timestamp and .txt, with _todos_ when all
        ' accounts are listed. File number 1 stays open through the whole loop and is closed after
        ' it.
        archivo = ruta & cuenta_buscar.Text & " - " & fechax & ".txt"
        FileOpen(1, archivo, OpenMode.Output)

        ' For a logged-in installer, the query's single "where" is replaced by " where
        ' cod_instalador = '…' and ", so the state filter follows the installer filter. This must
        ' run after both query forms are built.
        If Minorista_loged <> "" Then
            Dim where_instalador As String
            where_instalador = " where cod_instalador = '" & MySqlHelper.EscapeString(Minorista_loged) & "' and "
            strsql = Replace(strsql, "where", where_instalador)
        End If

        Debug.Print("STRSQL" & strsql)

        OpenRS(LeeRs, strsql)

        Dim ind As Integer
        Dim indi As Integer
        Dim servicio As String
        Dim txtcuentaGrupo As String
        Dim txtcuentaCuenta As String
        Dim instalador As String
        Dim tecnico As String
        Dim fechapedido As String
        Dim fechaatendido As String
        Dim fechaterminado As String
        Dim horaatendido As String
        Dim operador As String
        Dim motivo_alta As String
        Dim motivo_baja As String
        Dim comentarios As String
        Dim falla As String
        Dim nro_factura As String
        Dim importe_total As String
        Dim dispositivo As String
        Dim zona_modo As String
        Dim materiales_usados As String
        Dim mano_obra As String
        Dim estado_servicio As String
        ' Each row yields one text block. It holds the account header, the service and date lines,
        ' the reasons, remarks, fault and invoice line, materials and labour, then the account's
        ' zones.
        If LeeRs.Rows.Count > 0 Then
            For indi = 0 To LeeRs.Rows.Count - 1
                Dim reporte_servicio As String = ""

                servicio = LeeRs.Rows(indi)("cod_service").ToString
                txtcuentaGrupo = LeeRs.Rows(indi)("cod_grupo").ToString
                txtcuentaCuenta = LeeRs.Rows(indi)("cod_cuenta").ToString

                ' The header below reads txtNombre, txtApellido, txtDireccion, txtTelefono and the
                ' account type combos right after this call with the row's group and account, so
                ' this call must stay ahead of them.
                TraeDatos(LeeRs.Rows(indi)("cod_grupo").ToString, LeeRs.Rows(indi)("cod_cuenta").ToString)


                instalador = LeeRs.Rows(indi)("cod_instalador").ToString

                tecnico = LeeRs.Rows(indi)("cod_tecnico").ToString

                fechapedido = LeeRs.Rows(indi)("fechapedido").ToString
                fechaatendido = LeeRs.Rows(indi)("fechaatendido").ToString
                fechaterminado = LeeRs.Rows(indi)("fechaterminado").ToString

                horaatendido = LeeRs.Rows(indi)("horaatendido").ToString
                operador = LeeRs.Rows(indi)("cod_operador").ToString

                motivo_alta = LeeRs.Rows(indi)("motivo_alta").ToString
                motivo_baja = LeeRs.Rows(indi)("motivo_baja").ToString
                comentarios = LeeRs.Rows(indi)("comentarios").ToString
                falla = LeeRs.Rows(indi)("cod_falla").ToString

                nro_factura = LeeRs.Rows(indi)("factura").ToString

                importe_total = LeeRs.Rows(indi)("importe").ToString

                dispositivo = LeeRs.Rows(indi)("dispositivo").ToString
                zona_modo = LeeRs.Rows(indi)("zona_modo").ToString

                materiales_usados = LeeRs.Rows(indi)("materiales").ToString
                mano_obra = LeeRs.Rows(indi)("manodeobra").ToString

                estado_servicio = LeeRs.Rows(indi)("cod_estado").ToString

                mensaje = "Cuenta: " & txtcuentaGrupo & "-" & txtcuentaCuenta & vbNewLine
                mensaje = mensaje & " Nombre: " & txtNombre.Text & " " & txtApellido.Text & vbNewLine &
                                                 "Dirección: " & txtDireccion.Text & vbNewLine & _
                                                 " Telefono: " & txtTelefono.Text & vbNewLine
                mensaje = mensaje & "Tipo de cuenta " & cmbTipoCuenta.Text & " Tipo de Alarma:" & cmbTipoAlarma.Text & vbNewLine
                mensaje = mensaje & " estado : " & estado_servicio

                Auxi1 = "service Nº: " & servicio & " --- cuenta: " &
                                        txtcuentaGrupo & "-" &
                                        txtcuentaCuenta & " --- instalador: " &
                                        instalador & " --- tecnico: " &
                                        tecnico
                Auxi2 = "fecha ped.: " & fechapedido & " --- fe atendidio : " & _
                              fechaatendido & " --- H atendido: " & _
                              horaatendido & " --- fe terminado: " & _
                              fechaterminado & " --- operador: " & operador

                Dim motivoalta As String
                motivoalta = "motivo alta: " & motivo_alta
                Dim motivobaja As String
                motivobaja = "motivo baja: " & motivo_baja
                Dim observaciones As String
                observaciones = "observaciones: " & comentarios
                Dim falla_factura As String
                falla_factura = "cod falla: " & falla & " --- dispositivo : " & dispositivo & " --- zona/modo: " & zona_modo & " --- factura: " & nro_factura & "  --- importe: " & importe_total
                Dim material As String
                material = "materiales: " & materiales_usados
                Dim mano_de_obra As String
                mano_de_obra = "mano de obra: " & mano_obra


                reporte_servicio = ""
                reporte_servicio = reporte_servicio & mensaje & vbNewLine
                reporte_servicio = reporte_servicio & Auxi1 & vbNewLine
                reporte_servicio = reporte_servicio & Auxi2 & vbNewLine
                reporte_servicio = reporte_servicio & motivoalta & vbNewLine
                reporte_servicio = reporte_servicio & motivobaja & vbNewLine
                reporte_servicio = reporte_servicio & observaciones & vbNewLine
                reporte_servicio = reporte_servicio & falla_factura & vbNewLine
                reporte_servicio = reporte_servicio & material & vbNewLine
                reporte_servicio = reporte_servicio & mano_de_obra & vbNewLine
                reporte_servicio = reporte_servicio & vbNewLine

                ' estado.Text grows with each block. The query is already built, so this does not
                ' change the filter, and the box is cleared at the end.
                estado.Text = estado.Text & reporte_servicio

                ' Zones are looked up per service row, so two services of the same account list
                ' the same zones twice.
                strsql_zona = "select * from zonas where cod_cuenta ='" & MySqlHelper.EscapeString(txtcuentaCuenta) & _
                                "' and cod_grupo ='" & MySqlHelper.EscapeString(txtcuentaGrupo) & _
                                "' order by nro_zona"
                OpenRS(LeeRsZonas, strsql_zona)

                Dim linea_zonas As String = ""
                If LeeRsZonas.Rows.Count > 0 Then
                    For ind = 0 To LeeRsZonas.Rows.Count - 1
                        Dim Auxinro_zona As String
                        Dim Auxinombre As String
                        Dim Auxidesc As String
                        Auxinro_zona = LeeRsZonas.Rows(ind)("nro_zona").ToString
                        Auxinombre = LeeRsZonas.Rows(ind)("nombre").ToString
                        Auxidesc = LeeRsZonas.Rows(ind)("descripcion").ToString
                        ' Each zone gets one line; the description part is added only when it is
                        ' not empty.
                        linea_zonas = linea_zonas & "Zona Numero: " & Auxinro_zona & "  --- Zona Nombre: " & Auxinombre
                        If Auxidesc <> "" Then
                            linea_zonas = linea_zonas & "  ---- Zona descripcion: " & Auxidesc
                        End If
                        linea_zonas = linea_zonas & vbCrLf
                    Next
                End If
                reporte_servicio = reporte_servicio & vbCrLf & " Zonas: " + vbCrLf & linea_zonas + vbCrLf + vbCrLf

                ' Writes the whole block, zones included, to file number 1 opened above.
                Write(1, reporte_servicio)

                ' The same table is reused for every account, so its rows are cleared before the
                ' next account's zones are loaded.
                LeeRsZonas.Clear()

            Next
        Else
            ' With no matching rows the file is still created, left empty and opened.
            estado.Text = " No hay registros para mostrar ...  "
        End If

        FileClose(1)
        Linea = 0
        ' The path is wrapped in double quotes because the file name contains spaces.
        Shell("notepad.exe """ & archivo & """", vbMinimizedFocus)

        MsgBox(" archivo generado ")
        If InStr(cuenta_buscar.Text, "Todos...") <> 0 Or InStr(cuenta_buscar.Text, "todos") <> 0 Then
            cuenta_buscar.Text = "Todos..."
        End If
        estado.Text = ""
        LeeRs.Clear()

    End Sub

End Class
