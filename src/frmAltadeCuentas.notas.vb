Partial Public Class frmAltadeCuentas

    ''' <summary>
    ''' "Agregar Nota temporal": frmNota para la cuenta cargada (su Load pone grupo-cuenta).
    ''' </summary>
    Private Sub btnNuevaNota_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuevaNota.Click
        If Not cuentaCargada() Then Exit Sub
        frmNota.Show()
    End Sub

    ''' <summary>
    ''' tablanotas trae de traerNotasCuenta: 0 cod_nota, 1 timestamp, 2 titulo, 3 nota, 4 desde,
    ''' 5 hasta, 6 operador, 7 temporal, 8 emergente. Solo una nota temporal se edita.
    ''' </summary>
    Private Sub tablanotas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tablanotas.Click
        If tablanotas.CurrentRow Is Nothing Then Exit Sub
        btnEditaNota.Enabled = (tablanotas.Item(7, tablanotas.CurrentRow.Index).Value & "" = "1")
        btnBorraNota.Enabled = True
    End Sub

    Private Sub tablanotas_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tablanotas.MouseMove
        'el texto entero de la nota bajo el puntero
        Dim celda As DataGridView.HitTestInfo = tablanotas.HitTest(e.X, e.Y)
        If celda.RowIndex >= 0 And celda.ColumnIndex >= 0 Then
            tablanotas.Item(celda.ColumnIndex, celda.RowIndex).ToolTipText = tablanotas.Item(3, celda.RowIndex).Value & ""
        End If
    End Sub

    ''' <summary>
    ''' "Editar Nota temporal": la nota elegida en frmNota; con txtCodNota distinto de 0 su Load no
    ''' la pisa y btnEnviar la reemplaza.
    ''' </summary>
    Private Sub btnEditaNota_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditaNota.Click
        If tablanotas.CurrentRow Is Nothing Then Exit Sub
        Dim fila As Integer = tablanotas.CurrentRow.Index
        If tablanotas.Item(7, fila).Value & "" <> "1" Then Exit Sub
        frmNota.txtCodNota.Text = tablanotas.Item(0, fila).Value
        frmNota.txtCuenta.Text = txtCodGrupoAnterior.Text & "-" & txtCodCuentaAnterior.Text
        frmNota.txtTitulo.Text = tablanotas.Item(2, fila).Value
        frmNota.txtCuerpo.Text = tablanotas.Item(3, fila).Value
        frmNota.dtpDesde.Value = CDate(tablanotas.Item(4, fila).Value)
        frmNota.Hdesde.Value = frmNota.dtpDesde.Value
        frmNota.dtpHasta.Value = CDate(tablanotas.Item(5, fila).Value)
        frmNota.hhasta.Value = frmNota.dtpHasta.Value
        frmNota.chkemergente.Checked = (tablanotas.Item(8, fila).Value & "" = "1")
        frmNota.Show()
    End Sub

    ''' <summary>
    ''' "Borrar notas temporales": todas las de la cuenta; las permanentes quedan.
    ''' </summary>
    Private Sub btnBorraNota_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBorraNota.Click
        If Not cuentaCargada() Then Exit Sub
        If MsgBox("¿ Borra las notas temporales de la cuenta ?", MsgBoxStyle.YesNo, "Notas") <> MsgBoxResult.Yes Then Exit Sub
        If mysql_execute("delete from notas where cod_grupo = '" & sqlTexto(txtCodGrupoAnterior.Text) & "' and cod_cuenta = '" & _
                         sqlTexto(txtCodCuentaAnterior.Text) & "' and temporal = 1") = -1 Then
            MsgBox("Error al borrar las notas temporales", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If
        llenarGrid_obj(tablanotas, WebService.traerNotasCuenta(txtCodGrupoAnterior.Text, txtCodCuentaAnterior.Text))
        btnEditaNota.Enabled = False
        btnBorraNota.Enabled = False
    End Sub

    ''' <summary>
    ''' Histórico del día de DTPicker (traerHistoricoCuenta): 0 fecha, 1 codigo, 2 parametro,
    ''' 3 descripcion, 4 estado, 5 restablecido, 6 operador, 7 mensajes, 8 cod_evento.
    ''' </summary>
    Private Sub DTPicker_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DTPicker.ValueChanged
        historico.Rows.Clear()
        tablaComentariosHistorico.Rows.Clear()
        txtComentarioHistorico.Text = ""
        If Not cuentaCargada() Then Exit Sub
        Try
            llenarGrid_obj(historico, WebService.traerHistoricoCuenta(txtCodGrupoAnterior.Text, txtCodCuentaAnterior.Text, DTPicker.Value.Date))
        Catch ex As Exception
            MsgBox("No se pudo traer el histórico : " & ex.Message, MsgBoxStyle.Critical, "Error...")
            Exit Sub
        End Try
        iniTabla_obj(historico, "Fecha,Código,Parámetro,Descripción,Estado,Restablecido,Operador,Mensajes,", _
                     "130,55,70,230,80,130,120,60,0", "T,T,T,T,T,T,T,T,F")
    End Sub

    Private Sub btnHistoricoAnterior_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHistoricoAnterior.Click
        DTPicker.Value = DTPicker.Value.AddDays(-1)
    End Sub

    Private Sub btnHistoricoSiguiente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHistoricoSiguiente.Click
        DTPicker.Value = DTPicker.Value.AddDays(1)
    End Sub

    ''' <summary>
    ''' Los comentarios del evento elegido (de alarmas y de llamadas).
    ''' </summary>
    Private Sub historico_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles historico.Click, historico.CellContentClick
        If historico.CurrentRow Is Nothing Then Exit Sub
        Dim evento As String = sqlTexto(historico.Item(8, historico.CurrentRow.Index).Value & "")
        Dim rs As New DataTable
        OpenRS(rs, "select fecha, operador, comentario from log_comentarios_alarmas where cod_evento = '" & evento & "' " & _
                   "union all select fecha, operador, comentario from log_comentarios_llamadas where cod_evento = '" & evento & "' order by fecha")
        llenarGrid_obj(tablaComentariosHistorico, rs)
        iniTabla_obj(tablaComentariosHistorico, "Fecha,Operador,Comentario", "130,150,520")
        txtComentarioHistorico.Text = ""
    End Sub

    Private Sub tablaComentariosHistorico_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tablaComentariosHistorico.Click
        If tablaComentariosHistorico.CurrentRow Is Nothing Then Exit Sub
        txtComentarioHistorico.Text = tablaComentariosHistorico.Item(2, tablaComentariosHistorico.CurrentRow.Index).Value & ""
    End Sub

    ''' <summary>
    ''' "Ver Filtros": frmFiltros para la cuenta (su Timer1 separa grupo-cuenta).
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If Not cuentaCargada() Then Exit Sub
        frmFiltros.txtCuenta.Text = cmbGrupo.Text & "-" & txtCodCuenta.Text
        frmFiltros.Show()
    End Sub

End Class
