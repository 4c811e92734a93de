''' <summary>
''' Quick report per retailer: how many accounts each retailer in scope has, by state.
''' </summary>
Public Class frmreporte_rapido_minorista

    ''' <summary>
    ''' When a retailer is logged in, the combo is fixed to that retailer and disabled.
    ''' Consultar_Click then always filters by it. An empty login leaves the combo open so any
    ''' retailer, or none, can be chosen.
    ''' </summary>
    Private Sub frmreporte_rapido_minorista_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Minorista_actual.Text = Module1.Minorista_loged
        LlenaCombo_obj(cmbMinorista, precarga.codigoMinorista)
        If Minorista_loged <> "" Then
            cmbMinorista.Text = Minorista_loged
            cmbMinorista.Enabled = False
        End If
    End Sub

    Private Sub Consultar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Consultar.Click
        Dim tabla As New DataTable
        Dim condicion As String = ""
        Call Module1.iniTabla(Cuentas, "Minorista, Cuentas, Habilitadas, No Habilitadas, Suspendidas, En Falla, Disponibles", "90,90,90,90,90,90,90", "")
        ' The operator's group and retailer scopes from Module1 become extra AND clauses after
        ' "where 1 = 1", so each piece can safely begin with " and ".
        If Module1.OP_sql_gr <> "" Then condicion = " and " + Module1.OP_sql_gr
        If Module1.OP_sql_mi <> "" Then condicion = condicion + " and " + Module1.OP_sql_mi
        If cmbMinorista.Text.Trim <> "" Then condicion = condicion + " and minorista = '" + Global.MySql.Data.MySqlClient.MySqlHelper.EscapeString(cmbMinorista.Text) + "'"
        ' In MySQL, each sum(cod_estado = n) counts the rows in state n, because the comparison
        ' yields 1 or 0. For example, states 1, 1 and 2 give habilitadas 2 and suspendidas 1.
        strsql = "select minorista, count(*) as total, sum(cod_estado = 1) as habilitadas, sum(cod_estado = 0) as no_habilitadas, sum(cod_estado = 2) as suspendidas, sum(cod_estado = 4) as falla, sum(cod_estado = 5) as disponibles from cuentas where 1 = 1" + condicion + " group by minorista order by minorista"
        OpenRS(tabla, strsql)
        Cuentas.Rows.Clear()
        For fila = 0 To tabla.Rows.Count - 1
            Cuentas.Rows.Add(tabla.Rows(fila).Item("minorista").ToString, tabla.Rows(fila).Item("total").ToString, tabla.Rows(fila).Item("habilitadas").ToString, tabla.Rows(fila).Item("no_habilitadas").ToString, tabla.Rows(fila).Item("suspendidas").ToString, tabla.Rows(fila).Item("falla").ToString, tabla.Rows(fila).Item("disponibles").ToString)
        Next
        ' An empty result leaves the grid empty and warns the operator.
        If tabla.Rows.Count = 0 Then MsgBox("No hay registros para mostrar ...")
    End Sub

End Class
