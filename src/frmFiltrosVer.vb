''' <summary>
''' Shows a grid of filter records joined to their operator and account, limited to one retailer
''' when one is set. On load the form colors the retailer label, sets up the grid's seven columns
''' and fills it with actualizar. The button runs actualizar again to reload. Each reload clears the
''' grid down to one blank row and then refills it.
''' </summary>
Public Class frmFiltrosVer
    Private Sub frmFiltrosVer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Minorista_actual.Text = Minorista_loged
        ' With no logged-in retailer the label turns red and stays empty, so actualizar adds no
        ' retailer filter and lists every retailer.
        If Minorista_loged = "" Then
            Minorista_actual.BackColor = Color.Red
        Else
            Minorista_actual.BackColor = Color.Black
            Minorista_actual.ForeColor = Color.White
        End If
        iniTabla(tablaFiltros, "Creado,cuenta, Cant,Señal,Parametro,Cargado por,Minorista", "160,70,50,170,170,160,70", "")
        actualizar()
    End Sub

    Private Sub actualizar()
        Dim grupo As String
        Dim cuenta As String
        Dim creacion As String


        Dim t As New DataTable


        ' Keeping one blank row lets the first result reuse it; later rows are added only once
        ' cell (0,0) holds text.
        tablaFiltros.RowCount = 1

        For itCol = 0 To tablaFiltros.ColumnCount - 1

            tablaFiltros.Item(itCol, 0).Value = ""
        Next


        Dim sql As String

        sql = "select DATE_FORMAT(fi.creacion, '%d-%m-%Y %H:%i:%s') as creacion, cu.minorista, fi.cod_grupo, fi.cod_cuenta, fi.cantidad, fi.codigo as señal, fi.parametro, op.nom_operador, op.ape_operador from n_filtros fi, n_operadores op, cuentas cu where fi.operador = op.cod_operador and cu.cod_cuenta = fi.cod_cuenta and cu.cod_grupo = fi.cod_grupo "


        If Minorista_actual.Text.Trim <> "" Then
            ' Backslashes and single quotes are doubled so the retailer name stays inside the
            ' quoted literal.
            sql = sql & " and cu.minorista = '" & Minorista_actual.Text.Trim.Replace("\", "\\").Replace("'", "''") & "'"
        End If


        t.Clear()
        OpenRS(t, sql)
        If t.Rows.Count > 0 Then
            For i = 0 To t.Rows.Count - 1
                grupo = t.Rows(i)("cod_grupo").ToString
                cuenta = t.Rows(i)("cod_cuenta").ToString
                creacion = t.Rows(i)("creacion").ToString

                Try
                    If tablaFiltros.Item(0, 0).Value.ToString.Trim <> "" Then
                        tablaFiltros.Rows.Add()
                    End If
                Catch ex As Exception

                End Try
                With tablaFiltros
                    .Item(0, .RowCount - 1).Value = creacion
                    .Item(1, .RowCount - 1).Value = grupo & "-" & cuenta
                    .Item(2, .RowCount - 1).Value = t.Rows(i)("cantidad").ToString

                    ' Both lookups write column 3. A column name missing from the result throws,
                    ' and that error is swallowed, so the name that exists supplies the value.
                    Try
                        .Item(3, .RowCount - 1).Value = t.Rows(i)("señal").ToString
                    Catch
                    End Try
                    Try
                        .Item(3, .RowCount - 1).Value = t.Rows(i)("senal").ToString
                    Catch
                    End Try
                    .Item(4, .RowCount - 1).Value = t.Rows(i)("parametro").ToString
                    .Item(5, .RowCount - 1).Value = t.Rows(i)("nom_operador").ToString & " " & t.Rows(i)("ape_operador").ToString
                    .Item(6, .RowCount - 1).Value = t.Rows(i)("minorista").ToString

                End With

            Next
        End If

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        actualizar()
    End Sub
End Class
