' Handles the technical-service screen's new, delete and search buttons against the MySQL services
' table. The account comes from cuenta_buscar as a group-account string: characters 1–3 are the
' group and 5–8 the account, so "123-4567" gives group "123" and account "4567". Delete first
' checks through Busca_un_Servicio that the service code belongs to that account. It then removes
' the row, writes an auditoria record and reruns the search handler so the grid shows the change.
' Search builds its WHERE clause from the state filter, the account and, when C_minorista is set,
' Codigo_grupo, then fills tabla_service row by row.
Imports MySql.Data.MySqlClient

Partial Public Class frmModifServiciosTecnicos

    ''' <summary>
    ''' Public text boxes raised with events; of these, only txtcod_instalador is touched here, and
    ''' only when a new service is started.
    ''' </summary>
    Public WithEvents txtCodCuenta As System.Windows.Forms.TextBox
    Public WithEvents txtNombre As System.Windows.Forms.TextBox
    Public WithEvents txtTelefono As System.Windows.Forms.TextBox
    Public WithEvents txtApellido As System.Windows.Forms.TextBox
    Public WithEvents txtMail As System.Windows.Forms.TextBox
    Public WithEvents txtDireccion As System.Windows.Forms.TextBox
    Public WithEvents txtLocalidad As System.Windows.Forms.TextBox
    Public WithEvents txtCodPostal As System.Windows.Forms.TextBox
    Public WithEvents txtProvincia As System.Windows.Forms.TextBox
    Public WithEvents txtPais As System.Windows.Forms.TextBox
    Public WithEvents txtcod_instalador As System.Windows.Forms.TextBox
    Public WithEvents txtcod_estado_service As System.Windows.Forms.TextBox
    Public WithEvents txtBarrio As System.Windows.Forms.TextBox


    Private Sub cmdnuevoservice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdnuevoservice.Click

        ' Blanks every entry field so no value from the previously shown service carries into the
        ' new one; cmbEstado and Txtcod_service are cleared twice.
        Txtauto_solicitado.Text = ""
        Txtfecha_pedido.Text = ""
        Txthora_pedido.Text = ""
        Txtfecha_atendido.Text = ""
        Txthora_atendido.Text = ""
        txtfechaposterga.Text = ""
        TxtMateriales.Text = ""
        Txtmanodeobra.Text = ""
        Txtimporte.Text = ""
        txtfactura.Text = ""
        txtfechaterminado.Text = ""
        cmbEstado.Text = ""
        txtobservaciones.Text = ""
        Txtprioridad.Text = ""
        Txtposterga.Text = ""
        Txtcod_service.Text = ""
        txtcod_instalador.Text = ""
        Txtcod_Tecnico.Text = ""
        Txtmotivo_alta.Text = ""
        Txtmotivo_baja.Text = ""
        cmbEstado.Text = ""
        Txtcod_tipo_falla.Text = ""
        Txtdispositivo.Text = ""
        Txtzona_modo.Text = ""
        Txtcod_service.Text = ""
        txtcod_comercial.Text = ""
        Txtfecha_garantia.Text = ""
        Txtfecha_ultimo_serv.Text = ""
        Txtserv_tec_incluido.Text = ""

        ' Date.ToString gives the date with a midnight time part in the current culture's format,
        ' and TimeOfDay.ToString gives the time since midnight including fractional seconds.
        Txtfecha_pedido.Text = Now.Date.ToString
        Txthora_pedido.Text = Now.TimeOfDay.ToString
        '-------------------ESTADOS -------minoristas
        LlenaCombo_obj(Me.cmbMinorista, precarga.codigoMinorista)
        ' The combos are refilled on each new service from the precarga lists, so their items
        ' reflect those lists at click time.
        LlenaCombo_obj(Me.cmbEstado, precarga.estadoService)

        Me.Minorista_actual.Text = Minorista_loged
        ' A red label flags that no retailer is logged in.
        If Minorista_loged = "" Then
            Me.Minorista_actual.BackColor = Color.Red
        Else
            Me.Minorista_actual.BackColor = Color.Black
        End If
        ' A logged-in retailer is locked to its own code in the combo; with no retailer the combo
        ' stays open for any choice.
        If Minorista_loged.Trim <> "" Then
            Me.cmbMinorista.Text = Minorista_actual.Text
            Me.cmbMinorista.Enabled = False
        Else
            Me.cmbMinorista.Enabled = True    'minorista total..!!
        End If

    End Sub

    ''' <summary>
    ''' Reorders a compact year-month-day string into day-month-year by position: characters 1–4 are
    ''' the year, 5–6 the month and 7–8 the day, so "YYYYMMDD" becomes "DD-MM-YYYY". A shorter input
    ''' leaves the missing parts empty.
    ''' </summary>
    Private Function conviertefecha(ByVal campo) As String

        '-------------------convierte un campo sql en dd-mm-aaaa 
        Dim aaa As String
        Dim mes As String
        Dim dd As String
        Dim dfecha As String

        aaa = Mid(campo, 1, 4)
        mes = Mid(campo, 5, 2)
        dd = Mid(campo, 7, 2)

        dfecha = dd & "-" & mes & "-" & aaa

        Return dfecha
    End Function

    Private Sub cmdBorra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBorra.Click

        Dim resp As Integer
        Dim rs As New DataTable
        Dim existe As Object
        Dim i As Integer
        Dim strsql As String

        ' The lookup is scoped to the searched account, while the delete below filters only on
        ' cod_service, so this check is what keeps a code from another account from being removed.
        existe = Busca_un_Servicio()
        If existe = False Then
            MsgBox(" Nº de Service invalido ")
            Exit Sub
        End If

        ' MsgBox returns the button pressed; only Cancel stops the delete.
        resp = MsgBox("Seguro quiere borrar el servicio tecnico " & Txtcod_service.Text & " ?", MsgBoxStyle.OkCancel, i)
        If resp = vbCancel Then Exit Sub

        ' The service code is escaped and quoted, so it is compared as a string.
        strsql = "delete from services where cod_service =" & "'" & MySqlHelper.EscapeString(Txtcod_service.Text) & "'"
        mysql_execute(strsql)
        ' The executed statement itself becomes the audit text.
        audit.Text = strsql

        grupox = Mid(cuenta_buscar.Text, 1, 3)
        cuentax = Mid(cuenta_buscar.Text, 5, 4)
        ' Quote-like characters are stripped from the audited statement before it is embedded in
        ' the insert below.
        audit.Text = Replace(audit.Text, "'", "")
        audit.Text = Replace(audit.Text, Chr(34), "")
        audit.Text = Replace(audit.Text, "'", "")
        audit.Text = Replace(audit.Text, "`", "")
        audit.Text = Replace(audit.Text, Chr(180), "")

        ' This format matches MySQL's datetime literal layout, so the value is inserted without
        ' further conversion.
        fechax = Format(Now(), "yyyy-MM-dd HH:mm:ss")
        ' The stored dato is the stripped delete statement prefixed with "N"; the audit row is
        ' written after the delete, so a failed delete still gets logged if mysql_execute does not
        ' throw.
        strsql = "insert into auditoria(cod_grupo,cod_cuenta,operador,fecha,dato) values ('" & MySqlHelper.EscapeString(grupox) & "','" & MySqlHelper.EscapeString(cuentax) & "','" & MySqlHelper.EscapeString(OPname) & "','" & fechax & "','" & "N" & MySqlHelper.EscapeString(audit.Text) & "')"
        mysql_execute(strsql)

        ' Rerunning the search rebuilds the grid so the deleted service disappears, and the code
        ' box is then cleared so a second click cannot target the same code.
        Call CmdBuscaServicio_Click(sender, e)
        Txtcod_service.Text = ""

    End Sub


    ''' <summary>
    ''' Returns True when a services row matches the searched group, account and the code in
    ''' Txtcod_service, otherwise False; the result is untyped, so callers compare it as an Object.
    ''' </summary>
    Private Function Busca_un_Servicio()
        Dim rs As New DataTable
        Dim strsql As String
        Dim grupo, cuenta As String

        grupo = Mid(cuenta_buscar.Text, 1, 3)
        cuenta = Mid(cuenta_buscar.Text, 5, 4)

        strsql = "select cod_service  from services  where cod_cuenta = '" & MySqlHelper.EscapeString(cuenta) & "' and cod_grupo = '" & MySqlHelper.EscapeString(grupo) & "'  and cod_service = '" & MySqlHelper.EscapeString(Txtcod_service.Text) & "'  order by cod_service desc LIMIT 50 "
        OpenRS(rs, strsql)
        If rs.Rows.Count > 0 Then
            Busca_un_Servicio = True
        Else
            Busca_un_Servicio = False
        End If
        rs.Clear()
        rs = Nothing
    End Function

    ''' <summary>
    ''' Rebuilds tabla_service from the services table for the account in cuenta_buscar, or for all
    ''' accounts when it is blank, optionally narrowed to one cod_estado chosen in cmbfiltro.
    ''' </summary>
    Private Sub CmdBuscaServicio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdBuscaServicio.Click

        Dim fechax As String
        Dim fechas As String
        Dim strsql As String
        Dim i As Integer

        ' Nine column headers with nine matching pixel widths; the loop below writes exactly
        ' columns 0 to 8 in this order.
        iniTabla(Me.tabla_service, "Nº cuenta, instala, técnico, pedido, comentarios, motivo pedido, motivo baja, cod_estado, cod_service", "84,80,80,120,200,200,200,100,100", "")
        Dim rs As New DataTable
        Dim filtro As String
        Dim cuenta_filtro As String
        Dim grupo_filtro As String
        If (Me.cuenta_buscar.Text = "Todos...") Or (Me.cuenta_buscar.Text = "000-0000") Then
            Me.cuenta_buscar.Text = ""
        End If
        filtro = ""
        grupo_filtro = Mid(Me.cuenta_buscar.Text, 1, 3)
        cuenta_filtro = Mid(Me.cuenta_buscar.Text, 5, 4)
        ' "NADA" or an empty combo means no state filter.
        If (Me.cmbfiltro.Text = "NADA") Or (Me.cmbfiltro.Text = "") Then
            filtro = ""
        Else
            filtro = " cod_estado ='" & MySqlHelper.EscapeString(Me.cmbfiltro.Text) & "' "
        End If

        ' Both parts are empty only when cuenta_buscar is empty; this branch lists every account
        ' and has no LIMIT.
        If grupo_filtro = "" And cuenta_filtro = "" Then
            Me.cuenta_buscar.Text = "Todos..."
            If filtro <> "" Then
                If C_minorista.Trim = "" Then
                    filtro = " where " & filtro
                Else
                    filtro = " where cod_grupo = '" & Codigo_grupo & "' and " & filtro
                End If
            Else
                If C_minorista.Trim <> "" Then
                    filtro = " where cod_grupo = '" & Codigo_grupo & "' "
                End If
            End If

            strsql = "select  cod_grupo, cod_cuenta, DATE_FORMAT(fechapedido, '%Y%m%d%H%i%s') as fechapedido, cod_instalador, cod_tecnico, comentarios, motivo_alta, motivo_baja, cod_estado, cod_service  from services " & filtro & " order by cod_service desc  "
        Else
            ' The state condition is chained ahead of the account conditions, which always follow,
            ' so the WHERE clause stays well formed.
            If filtro <> "" Then
                filtro = filtro & " and "
            End If

            If C_minorista.Trim = "" Then
                strsql = "select cod_grupo, cod_cuenta,  DATE_FORMAT(fechapedido, '%Y%m%d%H%i%s') as fechapedido, cod_instalador, cod_tecnico, comentarios, motivo_alta, motivo_baja, cod_estado, cod_service   from services  where " & filtro & " cod_cuenta = '" & MySqlHelper.EscapeString(cuenta_filtro) & "' and cod_grupo = '" & MySqlHelper.EscapeString(grupo_filtro) & "' order by cod_service desc LIMIT 500 "
            Else
                ' A retailer sees only its own group's orders, as in the listing of every account.
                strsql = "select cod_grupo, cod_cuenta,  DATE_FORMAT(fechapedido, '%Y%m%d%H%i%s') as fechapedido, cod_instalador, cod_tecnico, comentarios, motivo_alta, motivo_baja, cod_estado, cod_service   from services  where " & filtro & " cod_cuenta = '" & MySqlHelper.EscapeString(cuenta_filtro) & "' and cod_grupo = '" & MySqlHelper.EscapeString(grupo_filtro) & "' and cod_grupo = '" & MySqlHelper.EscapeString(Codigo_grupo) & "' order by cod_service desc LIMIT 500 "
            End If
        End If

        Call rs.Clear()
        Debug.Print("***" & strsql)
        OpenRS(rs, strsql)


        With Me.tabla_service
            If rs.Rows.Count > 0 Then
                For i = 0 To rs.Rows.Count - 1
                    ' fechapedido comes back as "%Y%m%d%H%i%s", so its first 8 characters are
                    ' year, month and day, ready for conviertefecha.
                    fechas = Mid(rs.Rows(i).Item("fechapedido").ToString, 1, 8)
                    fechax = conviertefecha(fechas)
                    cuentax = rs.Rows(i).Item("cod_grupo").ToString & "-" & rs.Rows(i).Item("cod_cuenta").ToString
                    If Minorista_loged = "" Then
                        ' A blank top cell is filled in place; otherwise a new row is inserted at
                        ' the top. Each record goes to row 0, so the descending query order ends
                        ' up ascending in the grid.
                        If tabla_service.Item(0, 0).Value.ToString <> "" Then
                            tabla_service.Rows.Insert(0)
                        End If
                        .Item(0, 0).Value = cuentax
                        .Item(1, 0).Value = rs.Rows(i).Item("cod_instalador").ToString
                        .Item(2, 0).Value = rs.Rows(i).Item("cod_tecnico").ToString
                        .Item(3, 0).Value = fechax
                        .Item(4, 0).Value = rs.Rows(i).Item("comentarios").ToString
                        .Item(5, 0).Value = rs.Rows(i).Item("motivo_alta").ToString
                        .Item(6, 0).Value = rs.Rows(i).Item("motivo_baja").ToString
                        .Item(7, 0).Value = rs.Rows(i).Item("cod_estado").ToString
                        .Item(8, 0).Value = rs.Rows(i).Item("cod_service").ToString
                    Else
                        ' With a retailer logged in, only services whose installer code equals
                        ' that retailer's code are shown; the others are skipped even though the
                        ' query returned them.
                        If rs.Rows(i).Item("cod_instalador").ToString = Me.Minorista_actual.Text Then

                            If tabla_service.Item(0, 0).Value.ToString <> "" Then
                                tabla_service.Rows.Insert(0)
                            End If
                            .Item(0, 0).Value = cuentax
                            .Item(1, 0).Value = rs.Rows(i).Item("cod_instalador").ToString
                            .Item(2, 0).Value = rs.Rows(i).Item("cod_tecnico").ToString
                            .Item(3, 0).Value = fechax
                            .Item(4, 0).Value = rs.Rows(i).Item("comentarios").ToString
                            .Item(5, 0).Value = rs.Rows(i).Item("motivo_alta").ToString
                            .Item(6, 0).Value = rs.Rows(i).Item("motivo_baja").ToString
                            .Item(7, 0).Value = rs.Rows(i).Item("cod_estado").ToString
                            .Item(8, 0).Value = rs.Rows(i).Item("cod_service").ToString
                        End If
                    End If
                Next
            End If
        End With
        rs.Clear()
        rs = Nothing

    End Sub

End Class
