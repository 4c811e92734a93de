''' <summary>
''' Counts the log events of each group and account over the last 24 hours and lists in a grid those
''' whose count exceeds the per-day amount typed by the user. A timer tick or the analizar button
''' each disable the timer and run verifica once. Button1 sets terminar and closes the form. The
''' scan loop checks terminar after each DoEvents, so a running scan stops. Load clears terminar and
''' sets up the grid columns.
''' </summary>
Public Class frmVerifica_senales_exceso
    Dim terminar As Boolean
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        verifica()
    End Sub
    Private Sub verifica()
        Dim dt As New DataTable
        Dim dt2 As New DataTable
        Dim fecha_ini, mes, dia, sql, cod_grupo, cod_cuenta As String
        Dim nro_dia, nro_mes As Integer
        ' The window starts exactly one day before now, as a sortable yyyyMMddHHmmss string that
        ' is compared as text with datetime.
        fecha_ini = Format(DateAdd("d", -1, Now), "yyyyMMddHHmmss")

        If OP_sql_gr <> "" Then
            ' With a group filter, log_eventos is joined to cuentas, so cod_grupo gets the le
            ' prefix to keep the column unambiguous.
            sql = "select count(*) as cuenta, le.cod_grupo, le.cod_cuenta, minorista from log_eventos le , cuentas cu where le.cod_cuenta = cu.cod_cuenta and le.cod_grupo = cu.cod_grupo and ( datetime > '" & fecha_ini & "' and (" & OP_sql_gr.Replace("cod_grupo", "le.cod_grupo") & "))"
            If OP_sql_mi <> "" Then
                sql &= " and (" & OP_sql_mi & ")"
            End If
        Else
            sql = "select count(*) as cuenta, cod_grupo, cod_cuenta from log_eventos where datetime > '" & fecha_ini & "'"
            If OP_sql_mi <> "" Then
                sql &= " and (" & OP_sql_mi & ")"
            End If
        End If
        ' Val gives 0 for empty text and reads the leading number otherwise, so "12abc" gives a
        ' threshold of 12.
        sql &= " group by cod_grupo, cod_cuenta having count(*) > " & Val(cantidad_x_dia.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
        OpenRS(dt, sql)
        nro_mes = Now.Month
        nro_dia = Now.Day
        If nro_dia > 1 Then
            nro_dia = nro_dia - 1
        ElseIf nro_mes > 1 Then
            nro_mes = nro_mes - 1
        End If
        ' Each match fills the grid's last, blank row and then appends a new blank one.
        tabla.RowCount = 1
        For i As Integer = 0 To dt.Rows.Count - 1
            cod_grupo = dt.Rows(i).Item("cod_grupo").ToString()
            cod_cuenta = dt.Rows(i).Item("cod_cuenta").ToString()
            dt2.Clear()
            txtCPolicial.Text = "consultando... "
            txtCPolicial.Refresh()
            txtArea.Text = cod_grupo & "-" & cod_cuenta
            txtArea.Refresh()
            ' DoEvents lets a Button1 click run mid-scan and set terminar.
            Application.DoEvents()
            If terminar Then Exit Sub
            If Val(dt.Rows(i).Item("CUENTA").ToString()) > Val(cantidad_x_dia.Text) Then
                tabla.Item(0, tabla.RowCount - 1).Value = Now().ToString
                tabla.Item(1, tabla.RowCount - 1).Value = cod_grupo & "-" & cod_cuenta
                tabla.Item(2, tabla.RowCount - 1).Value = dt.Rows(i).Item("cuenta").ToString()
                ' The two last columns record the queried window, from fecha_ini to the present
                ' time.
                tabla.Item(3, tabla.RowCount - 1).Value = fecha_ini
                tabla.Item(4, tabla.RowCount - 1).Value = Format(Now, "yyyyMMddHHmmss")
                tabla.Rows.Add()
            End If
        Next
        txtCPolicial.Text = "Listo. "
        txtArea.Text = ""
        dt2.Clear()
        dt.Clear()
    End Sub
    Private Sub frmVerifica_senales_exceso_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        terminar = False
        iniTabla(tabla, "HORA-FECHA, CUENTA, Cantidad, Hora desde, Hora hasta,,,", "180,100,140,140,140,80,80,200", "")
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        terminar = True
        Me.Close()
    End Sub

    Private Sub analizar_Click(sender As Object, e As EventArgs) Handles analizar.Click
        Timer1.Enabled = False
        verifica()
    End Sub
End Class
