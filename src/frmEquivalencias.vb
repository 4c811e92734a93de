''' <summary>
''' Keeps the equivalencias table, which maps an input driver and account to an output group and
''' account, in step with a grid and an edit panel. Loading fills the grid in in_cuenta-then-id
''' order and fills cmbGS. Clicking a row copies its five cells into the panel. txtID holds the
''' state shared by the buttons: "-1" makes saving insert and then reload, while any other value
''' makes saving update, and a positive value lets delete act on that row.
''' </summary>
Public Class frmEquivalencias
    Private Sub frmEquivalencias_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        traegrilla()
        LlenaCombo_obj(cmbGS, precarga.codigoGrupo)
    End Sub

    Sub traegrilla()
        Dim zrs As New DataTable, cad As String
        Dim i, j As Int32

        ' The header list and the second list each have five entries, in the same order as the
        ' cells filled below. Column 0 holds the id that the click, delete and update handlers
        ' read back.
        Call iniTabla(DatosEquivalencias, "ID,Driver Ingreso,Cuenta Ingreso,Grupo Salida,Cuenta Salida", "1,97,117,93,96", "")
        strsql = "Select * from equivalencias order by in_cuenta, id"
        zrs.Clear()
        Call OpenRS(zrs, strsql)
        cad = ""
        With DatosEquivalencias
            ' With no rows, one row of empty strings is written so that the click handler's
            ' Value.ToString reads "" instead of meeting empty cell values.
            If zrs.Rows.Count > 0 Then
                .RowCount = zrs.Rows.Count
                For i = 0 To zrs.Rows.Count - 1 ' recorre las filas
                    .Item(0, i).Value = zrs.Rows(i)("ID").ToString
                    .Item(1, i).Value = zrs.Rows(i)("in_drv").ToString
                    .Item(2, i).Value = zrs.Rows(i)("in_cuenta").ToString
                    .Item(3, i).Value = zrs.Rows(i)("out_grupo").ToString
                    .Item(4, i).Value = zrs.Rows(i)("out_cuenta").ToString
                Next
            Else
                .RowCount = 1
                For j = 0 To .ColumnCount - 1
                    .Item(j, 0).Value = ""
                Next
            End If
        End With
    End Sub

    Private Sub DatosEquivalencias_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DatosEquivalencias.Click
        Dim sel As Int32 = -1
        With DatosEquivalencias
            Try
                ' When no cell is current the call throws, and sel stays -1, so no row is
                ' highlighted and the panel keeps its contents.
                sel = .CurrentCell.RowIndex
            Catch ex As Exception
            End Try
            For i = 0 To .RowCount - 1
                ' Column 0 is never recoloured. Every other cell of the selected row turns light
                ' green and all other rows turn white.
                For j = 1 To .ColumnCount - 1
                    If i = sel Then
                        .Item(j, i).Style.BackColor = Color.LightGreen
                    Else
                        .Item(j, i).Style.BackColor = Color.White
                    End If
                Next
            Next
            If sel > -1 Then
                txtID.Text = .Item(0, sel).Value.ToString.Trim
                txtDriver.Text = .Item(1, sel).Value.ToString.Trim
                txtCI.Text = .Item(2, sel).Value.ToString.Trim
                cmbGS.Text = .Item(3, sel).Value.ToString.Trim
                txtCS.Text = .Item(4, sel).Value.ToString.Trim
            End If
        End With
    End Sub

    Private Sub btnNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuevo.Click
        ' "-1" puts the panel in the new-record state, so the next save takes the insert branch.
        txtID.Text = "-1"
        txtDriver.Text = ""
        txtCI.Text = ""
        cmbGS.Text = "Elija..."
        txtCS.Text = ""
    End Sub

    Private Sub btnBorraSel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBorraSel.Click
        ' Val gives 0 for empty or non-numeric text, so both the blank state and the "-1"
        ' new-record state refuse deletion.
        If Val(txtID.Text) > 0 Then
            strsql = "delete from equivalencias where id = '" & SqlTexto(txtID.Text) & "'"
            Debug.Print(strsql)
            mysql_execute(strsql)
            ' Only the first grid row whose id matches by Val is removed, so "12" matches "12 ".
            ' The panel then returns to the new-record state.
            For i = 0 To DatosEquivalencias.RowCount - 1
                If Val(txtID.Text) = Val(DatosEquivalencias.Item(0, i).Value.ToString) Then
                    DatosEquivalencias.Rows.RemoveAt(i)
                    Exit For
                End If
            Next
            txtID.Text = "-1"
            txtDriver.Text = ""
            txtCI.Text = ""
            cmbGS.Text = "Elija..."
            txtCS.Text = ""
            MsgBox("Equivalencia eliminada")
        Else
            MsgBox("Por favor elija una del listado para eliminarla")
        End If
    End Sub

    Private Sub btnAgregaGraba_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAgregaGraba.Click
        Dim resultado As Int32
        With DatosEquivalencias
            resultado = -1
            ' Only a value of exactly -1 inserts. Any other value, including 0 from an empty box,
            ' takes the update branch.
            If Val(txtID.Text) = -1 Then
                strsql = "insert into equivalencias(in_drv,in_cuenta, out_grupo,out_cuenta) values('" & SqlTexto(txtDriver.Text) & "','" & SqlTexto(txtCI.Text.Trim) & "','" & SqlTexto(cmbGS.Text.Trim) & "','" & SqlTexto(txtCS.Text.Trim) & "')"
                resultado = mysql_execute(strsql)
                ' The reload brings the id the database gave the new row into column 0 and puts
                ' the row in its sorted place. The panel is reset whether or not the insert
                ' succeeded.
                traegrilla()
                txtID.Text = "-1"
                txtDriver.Text = ""
                txtCI.Text = ""
                cmbGS.Text = "Elija..."
                txtCS.Text = ""
                ' mysql_execute gives the rows written, -1 on error: that is shown in the error
                ' message.
                If resultado >= 0 Then
                    MsgBox("Creada con exito")
                Else
                    MsgBox("Error al grabar " & resultado.ToString)
                End If
            Else
                strsql = "update equivalencias set in_drv = '" & SqlTexto(txtDriver.Text) & "', in_cuenta = '" & SqlTexto(txtCI.Text.Trim) & "', out_grupo = '" & SqlTexto(cmbGS.Text.Trim) & "', out_cuenta = '" & SqlTexto(txtCS.Text.Trim) & "' where id = '" & SqlTexto(txtID.Text) & "'"
                resultado = mysql_execute(strsql)
                ' A saved update changes the matching grid row in place instead of reloading. The
                ' row keeps its position even if in_cuenta changed, until the next reload.
                If resultado >= 0 Then
                    For i = 0 To DatosEquivalencias.RowCount - 1
                        If Val(txtID.Text) = Val(DatosEquivalencias.Item(0, i).Value.ToString) Then
                            .Item(1, i).Value = txtDriver.Text.Trim
                            .Item(2, i).Value = txtCI.Text.Trim
                            .Item(3, i).Value = cmbGS.Text.Trim
                            .Item(4, i).Value = txtCS.Text.Trim
                            Exit For
                        End If
                    Next
                End If
                If resultado >= 0 Then
                    MsgBox("Actualizada con exito")
                Else
                    MsgBox("Error al grabar " & resultado.ToString)
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Doubles each backslash and each single quote so the value can sit between single quotes in
    ''' the SQL text; for example O'Br\x becomes O''Br\\x. Nothing becomes an empty string.
    ''' </summary>
    Private Function SqlTexto(ByVal valor As String) As String
        If valor Is Nothing Then Return ""
        Return valor.Replace("\", "\\").Replace("'", "''")
    End Function

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        ' Closes the form without saving pending panel edits.
        Me.Close()
    End Sub

    Private Sub DatosEquivalencias_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DatosEquivalencias.CellContentClick

    End Sub
End Class
