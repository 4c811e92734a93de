' Saves a note for an account from this form. On send it checks that the start date is not after
' the end date and builds one MySQL statement for the notas table: INSERT when the note code is
' zero, REPLACE when it is not. After the write succeeds it fetches the account's notes through
' WebService, refills the notes grid on frmAltadeCuentas and closes. On load, a new note gets a
' range from now to the same time tomorrow. It also gets its account text as "group-account" from
' frmAltadeCuentas, the format the send handler splits.
Option Strict Off
Option Explicit On
Imports MySql.Data.MySqlClient
Friend Class frmNota
	Inherits System.Windows.Forms.Form
    Private Sub btnEnviar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnEnviar.Click
        Dim strSql As String = ""

        ' Only the date pickers are compared here; the time parts come from Hdesde and hhasta and
        ' are not checked.
        If dtpDesde.Value > dtpHasta.Value Then
            MsgBox("Ud. indicó una fecha/hora -Hasta- MAYOR que -Desde-", MsgBoxStyle.Exclamation, "Error de usuario")
        Else
            ' The account text must contain a hyphen, so that "A-12" gives group "A" and account
            ' "12". Any further hyphens produce extra parts, which are ignored.
            Dim cuenta() As String = Split(txtCuenta.Text, "-")

            ' Val returns 0 for empty or non-numeric text, so such a code is saved as a new note.
            If Val(txtCodNota.Text) = 0 Then

                If dtpDesde.Value.ToString <> "" And dtpHasta.Value.ToString <> "" Then
                    ' Dates are written without zero padding: month 3, day 5 and hour 9 become
                    ' "3", "5" and "9". The title is cut to 100 characters and the operator to 40.
                    ' The temporal flag is 1 here, and emergente takes CheckState (0 unchecked, 1
                    ' checked).
                    strSql = "insert into notas(timestamp,cod_grupo,cod_cuenta,titulo,nota,desde,hasta,operador,temporal,emergente) " & _
                             "values(now(),'" & EscaparSql(cuenta(0)) & "','" & EscaparSql(cuenta(1)) & "'" & _
                             ",'" & EscaparSql(Mid(txtTitulo.Text, 1, 100)) & "','" & EscaparSql(txtCuerpo.Text) & "'" & _
                             ",'" & dtpDesde.Value.Year & "-" & dtpDesde.Value.Month & "-" & dtpDesde.Value.Day & " " & Hdesde.Value.Hour & ":" & Hdesde.Value.Minute & ":" & Hdesde.Value.Second & "'" & _
                             ",'" & dtpHasta.Value.Year & "-" & dtpHasta.Value.Month & "-" & dtpHasta.Value.Day & " " & hhasta.Value.Hour & ":" & hhasta.Value.Minute & ":" & hhasta.Value.Second & "'" & _
                             ",'" & EscaparSql(Mid(OPname, 1, 40)) & "',1," & chkemergente.CheckState & ")"
                Else
                    ' This branch writes zeroed dates with temporal 0, marking a note that has no
                    ' date range.
                    strSql = "insert into notas(timesatmp,cod_grupo,cod_cuenta,titulo,nota,desde,hasta,operador,temporal,emergente) " & _
                             "values(now(),'" & EscaparSql(cuenta(0)) & "','" & EscaparSql(cuenta(1)) & "'" & _
                             ",'" & EscaparSql(Mid(txtTitulo.Text, 1, 100)) & "','" & EscaparSql(txtCuerpo.Text) & "'" & _
                             ",'0000-00-00 00:00:00','0000-00-00 00:00:00'" & _
                             ",'" & EscaparSql(Mid(OPname, 1, 40)) & "',0," & chkemergente.CheckState & ")"

                End If
            Else
                If dtpDesde.Value.ToString <> "" And dtpHasta.Value.ToString <> "" Then
                    ' MySQL REPLACE deletes any row that clashes on a unique key and inserts this
                    ' one, so every column is rewritten and the timestamp is refreshed by now().
                    strSql = "replace notas(timestamp,cod_nota, cod_grupo,cod_cuenta,titulo,nota,desde,hasta,operador,temporal,emergente) " & _
                             "values(now()," & txtCodNota.Text & ",'" & EscaparSql(cuenta(0)) & "','" & EscaparSql(cuenta(1)) & "'" & _
                             ",'" & EscaparSql(Mid(txtTitulo.Text, 1, 100)) & "','" & EscaparSql(txtCuerpo.Text) & "'" & _
                             ",'" & dtpDesde.Value.Year & "-" & dtpDesde.Value.Month & "-" & dtpDesde.Value.Day & " " & Hdesde.Value.Hour & ":" & Hdesde.Value.Minute & ":" & Hdesde.Value.Second & "'" & _
                             ",'" & dtpHasta.Value.Year & "-" & dtpHasta.Value.Month & "-" & dtpHasta.Value.Day & " " & hhasta.Value.Hour & ":" & hhasta.Value.Minute & ":" & hhasta.Value.Second & "'" & _
                             ",'" & EscaparSql(Mid(OPname, 1, 40)) & "',1," & chkemergente.CheckState & ")"
                Else
                    strSql = "replace notas(timestamp,cod_nota, cod_grupo,cod_cuenta,titulo,nota,desde,hasta,operador,temporal,emergente) " & _
                             "values(now()," & txtCodNota.Text & ",'" & EscaparSql(cuenta(0)) & "','" & EscaparSql(cuenta(1)) & "'" & _
                             ",'" & EscaparSql(Mid(txtTitulo.Text, 1, 100)) & "','" & EscaparSql(txtCuerpo.Text) & "'" & _
                             ",'0000-00-00 00:00:00','0000-00-00 00:00:00'" & _
                             ",'" & EscaparSql(Mid(OPname, 1, 40)) & "',0," & chkemergente.CheckState & ")"

                End If
            End If
            ' A write that fails is told and keeps the form open with the note, without the reload
            ' and close below.
            Try
                ' A result of -1 from mysql_execute counts as a failed write.
                If mysql_execute(strSql) = -1 Then Throw New Exception("Error al grabar la nota.")
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical)
                Exit Sub
            End Try
            Try
                Dim rs As DataTable
                ' Reloads the notes for the same group and account. A failure here is only shown,
                ' and the form still closes.
                rs = WebService.traerNotasCuenta(cuenta(0), cuenta(1))

                llenarGrid_obj(frmAltadeCuentas.tablanotas, rs)


            Catch ex As Exception
                MsgBox("a2" & ex.ToString)
            End Try
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Nothing passes through unchanged; other values are escaped for use inside the single-quoted
    ''' literals above.
    ''' </summary>
    Private Function EscaparSql(ByVal valor As String) As String
        If valor Is Nothing Then Return valor
        Return MySqlHelper.EscapeString(valor)
    End Function
	
	Private Sub dtpDesde_Change(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles dtpDesde.ValueChanged
		If dtpDesde.Value.Equals(Convert.DBNull) Then
			' With Option Strict Off, the day/month/year string is converted to a Date under the
			' current culture.
			dtpHasta.MinDate = dtpDesde.Value.Day & "/" & dtpDesde.Value.Month & "/" & dtpDesde.Value.Year
		End If
        If dtpHasta.Enabled = True And dtpHasta.Value.Equals(Convert.DBNull) Then
            dtpHasta.Value = dtpDesde.Value
        End If

    End Sub
	
	Private Sub frmNota_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim fecha As Date
		
		' Only a new note (code 0) gets these defaults; otherwise the fields keep what they hold
		' when the form loads.
		If Val(txtCodNota.Text) = 0 Then
			dtpDesde.Value = Now
			' The end defaults to exactly one day after the start.
			fecha = DateAdd(DateInterval.Day, 1, Now)
			dtpHasta.Value = fecha
			txtTitulo.Text = ""
			txtCuerpo.Text = ""
			chkemergente.Checked = False
            txtCuenta.Text = frmAltadeCuentas.cmbGrupo.Text & "-" & frmAltadeCuentas.txtCodCuenta.Text
        End If
    End Sub
End Class
