' Lists subscriber accounts in a grid and exports them. On load, the form fills the retailer
' filter combo from the minoristas table, reusing the group and retailer filter fragments held in
' Module1. Consultar runs leer, which queries cuentas, counts every row per status code into the
' counter labels, and copies into the Cuentas grid only the rows whose status checkbox is ticked.
' The export stays disabled until leer has run once. The export then walks the grid, writes each
' row to a new Excel workbook and to a text summary, and saves both under one timestamp-based name
' in a reports folder.
Imports Excel = Microsoft.Office.Interop.Excel
Public Class frmAbonadosEntorno
    ''' <summary>
    ''' Excel instance used only by the export handler, which sets it to Nothing after quitting on
    ''' both the success and the failure path.
    ''' </summary>
    Dim objxl As Excel.Application
    ''' <summary>
    ''' Written as the first line of the exported text file; set on load.
    ''' </summary>
    Dim destinatario As String

    Private Sub Consultar_Click(sender As System.Object, e As System.EventArgs) Handles Consultar.Click
        leer()

    End Sub

    Private Sub frmcuentaslocales_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim rs2 As New DataTable
        Dim min_n As Integer
        Debug.Print("Filtro Grupo " + Module1.OP_sql_gr)
        Debug.Print("Filtro minorista " + Module1.OP_sql_mi)
        Minorista_actual.Text = Module1.Minorista_loged
        ' Export stays disabled until leer has filled the grid and re-enables it at its end.
        Exportar_excel.Enabled = False
        destinatario = "monitoreo@centro.example"
        If Module1.OP_sql_gr <> "" Then
            ' The minoristas table names its group column grupo, so the fragment is rewritten;
            ' with OP_sql_gr = "cod_grupo = 3" the query becomes select cod_minorista from
            ' minoristas where grupo = 3.
            strsql = "select cod_minorista from minoristas where " + Module1.OP_sql_gr.Replace("cod_grupo", "grupo")
            If Module1.OP_sql_mi <> "" Then
                ' Both fragments are joined with and, and the retailer fragment's column minorista
                ' is renamed to cod_minorista to match this table.
                strsql = strsql + " and " + Module1.OP_sql_mi.Replace("minorista", "cod_minorista")
            End If
        Else
            strsql = "select cod_minorista from minoristas"
            If Module1.OP_sql_mi <> "" Then
                strsql = strsql + " where " + Module1.OP_sql_mi.Replace("minorista", "cod_minorista")
            End If
        End If
        ' Sorting by code keeps the combo entries in code order.
        strsql = strsql + " order by cod_minorista"
        ' Only wholesale users, users with a blank retailer code, or users with code KEE load and
        ' see the retailer combo; for everyone else it is hidden and never filled.
        If Module1.op_mayorista = True Or Module1.C_minorista.Trim = "" Or Module1.C_minorista.Trim = "KEE" Then

            OpenRS(rs2, strsql)

            If rs2.Rows.Count > 0 Then
                For min_n = 0 To rs2.Rows.Count - 1
                    ' Rows with a blank code are skipped, so the combo holds no empty entry.
                    If rs2.Rows(min_n).Item("cod_minorista").ToString.Trim <> "" Then
                        cmbFiltro.Items.Add(rs2.Rows(min_n).Item("cod_minorista").ToString)
                    End If
                Next

            End If
            Label3.Visible = True
            cmbFiltro.Visible = True
        Else
            Label3.Visible = False
            cmbFiltro.Visible = False
        End If

        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Rebuilds the grid. It picks one query from the combo and the Module1 filters, maps each
    ''' row's numeric status to a label and a counter, and shows a row only when the checkbox for
    ''' its status is ticked.
    ''' </summary>
    Private Sub leer()
        Dim cuenta As String
        Dim cod_grupo As String
        Dim fecha_desde As String
        Dim fecha_hasta As String
        Dim dias_hasta As String
        Dim cod_estado As String
        Dim tabla As New DataTable
        Dim rs2 As New DataTable
        Dim tabla2 As New DataTable
        Dim tabla3 As New DataTable
        Dim rs As New DataTable
        Dim fe As New DataTable
        Dim fila_datos As String
        Dim desde As String
        Dim hasta As String
        Dim mi As String
        Dim p_estado As String
        Dim estado As String
        Dim cancelar As Boolean
        Dim fila_rs As Integer
        Dim fila_tabla As Integer
        Dim muestra_linea As Boolean
        Consultar.Enabled = False
        cancelar = False
        dias_hasta = "00"
        cod_grupo = "00"
        ' Resets the grid to eight columns with the given widths; the placeholder in row 0 is
        ' overwritten by the first shown row or by the empty message.
        Call Module1.iniTabla(Cuentas, "cuenta, estado, F. Alta, Apellido, Nombre, Direccion, Barrio, Minorista", "90,90,90,250,250,300,170,90", "")
        Cuentas.Rows(0).Cells(0).Value = "consultando datos..."
        If Minorista_loged <> "" Then
            mi = Module1.Minorista
            strsql = "select cod_grupo, cod_cuenta, DATE_FORMAT(fecha_alta, '%Y:%m:%d') as fecha_alta, cod_estado, minorista, apellido, nombre, direccion, email, barrio from cuentas where minorista ='" + Minorista_loged.Replace("\", "\\").Replace("'", "''") + "'"
        End If


        ' A specific retailer chosen in the combo takes precedence over the Module1 filters;
        ' backslashes and single quotes are doubled so the name stays inside the SQL string
        ' literal.
        If cmbFiltro.Text <> "Todos" Then
            strsql = "select cod_grupo, cod_cuenta, DATE_FORMAT(fecha_alta, '%Y:%m:%d') as fecha_alta, cod_estado, minorista, apellido, nombre, direccion, email, barrio from cuentas where  minorista = '" + cmbFiltro.Text.Replace("\", "\\").Replace("'", "''") + "'"


        ElseIf Module1.OP_sql_gr <> "" Then
            ' Unlike the load query, the fragments are appended unchanged here, since they are
            ' written against the cuentas column names.
            strsql = "select cod_grupo, cod_cuenta, DATE_FORMAT(fecha_alta, '%Y:%m:%d') as fecha_alta, cod_estado, minorista, apellido, nombre, direccion, email, barrio from cuentas where " + Module1.OP_sql_gr

            If Module1.OP_sql_mi <> "" Then
                strsql = strsql + " and " + Module1.OP_sql_mi
            End If
        Else
            strsql = "select cod_grupo, DATE_FORMAT(fecha_alta, '%Y:%m:%d') as fecha_alta, cod_cuenta, cod_estado, minorista, apellido, nombre, direccion, email, barrio from cuentas "

            If Module1.OP_sql_mi <> "" Then
                strsql = strsql + " where " + Module1.OP_sql_mi
            End If

        End If

        ' Ordering by status, then group, then account keeps each status together in the grid.
        strsql = strsql + " order by cod_estado, cod_grupo, cod_cuenta "

        OpenRS(tabla, strsql)
        fila.Text = "0"
        fila_debaja.Text = "0"
        fila_habilitados.Text = "0"
        fila_suspendidos.Text = "0"
        Fila_falla.Text = "0"
        fila_Disponible.Text = "0"


        fila_datos = Format(Now.Year, "0000") + Format(Now.Month, "00") + Format(Now.Day, "00") + cod_grupo + dias_hasta + "00"
        fila_rs = 0
        If tabla.Rows.Count > 0 Then
            For fila_tabla = 0 To tabla.Rows.Count - 1
                muestra_linea = False
                cod_grupo = tabla.Rows(fila_tabla).Item("cod_grupo").ToString
                ' An empty group is shown as 000, so the first grid cell reads for example
                ' 000-1234.
                If cod_grupo = "" Then
                    cod_grupo = "000"
                End If
                cuenta = tabla.Rows(fila_tabla).Item("cod_cuenta").ToString
                cod_estado = tabla.Rows(fila_tabla).Item("cod_estado").ToString
                mi = tabla.Rows(fila_tabla).Item("minorista").ToString
                ' Codes 0, 1, 2, 4 and 5 each add to their own counter whether or not the row is
                ' shown; any other code, 3 included, is counted only in fila and is never shown.
                If cod_estado = "0" Then
                    cod_estado = "No Habilitado"
                    ' Val reads the label back, so the label text itself serves as the running
                    ' counter.
                    fila_debaja.Text = Val(fila_debaja.Text) + 1
                    If c_baja.Checked = True Then
                        muestra_linea = True
                    End If

                End If
                If cod_estado = "1" Then
                    cod_estado = "Habilitado"
                    fila_habilitados.Text = Val(fila_habilitados.Text) + 1
                    If c_habilitados.Checked = True Then
                        muestra_linea = True
                    End If

                End If
                If cod_estado = "2" Then
                    cod_estado = "Suspendido"
                    fila_suspendidos.Text = Val(fila_suspendidos.Text) + 1
                    If c_suspendidos.Checked = True Then
                        muestra_linea = True
                    End If

                End If
                If cod_estado = "4" Then
                    cod_estado = "En Falla"
                    Fila_falla.Text = Val(Fila_falla.Text) + 1
                    If c_falla.Checked = True Then
                        muestra_linea = True
                    End If

                End If
                If cod_estado = "5" Then
                    cod_estado = "Disponible"
                    fila_Disponible.Text = Val(fila_Disponible.Text) + 1
                    If c_disponible.Checked = True Then
                        muestra_linea = True
                    End If
                End If


                ' Each shown row is written into the current last grid row and then a blank row is
                ' appended, so fila_rs always points at that trailing blank row.
                If muestra_linea = True Then
                    Cuentas.Rows(fila_rs).Cells(0).Value = cod_grupo + "-" + tabla.Rows(fila_tabla).Item("cod_cuenta").ToString
                    Cuentas.Rows(fila_rs).Cells(1).Value = cod_estado
                    Cuentas.Rows(fila_rs).Cells(2).Value = tabla.Rows(fila_tabla).Item("fecha_alta").ToString

                    Cuentas.Rows(fila_rs).Cells(3).Value = tabla.Rows(fila_tabla).Item("apellido").ToString
                    Cuentas.Rows(fila_rs).Cells(4).Value = tabla.Rows(fila_tabla).Item("nombre").ToString
                    Cuentas.Rows(fila_rs).Cells(5).Value = tabla.Rows(fila_tabla).Item("direccion").ToString
                    Cuentas.Rows(fila_rs).Cells(6).Value = tabla.Rows(fila_tabla).Item("barrio").ToString
                    Cuentas.Rows(fila_rs).Cells(7).Value = tabla.Rows(fila_tabla).Item("minorista").ToString
                    Cuentas.Rows.Add()
                    fila_rs = fila_rs + 1
                End If

                ' fila counts every row read, shown or not; DoEvents lets the labels repaint
                ' during long loads.
                fila.Text = fila_tabla + 1
                System.Windows.Forms.Application.DoEvents()
                If cancelar = True Then
                    Exit For
                End If
            Next
            Try
                ' Setting RowCount to fila_rs removes the trailing blank row; any error from this
                ' resize is ignored.
                Cuentas.RowCount = fila_rs
            Catch
            End Try

        Else
            ' The placeholder row is reused for the no-records message.
            Cuentas.Rows(0).Cells(0).Value = "No hay registros para mostrar ..."
        End If

        Exportar_excel.Enabled = True
        Consultar.Enabled = True
        tabla.Clear()
        fila.BackColor = Color.Yellow
    End Sub

    ''' <summary>
    ''' Opens a visible Excel instance, copies each grid row to the sheet and to a text block, then
    ''' saves an .xlsx and a .txt with the same base name in the reports folder.
    ''' </summary>
    Private Sub Exportar_excel_Click(sender As System.Object, e As System.EventArgs) Handles Exportar_excel.Click
        Dim nombre_archivo As String
        Dim extencion As String
        Dim ruta As String
        Dim ruta_completa As String
        Dim ruta_reportes As String
        Dim fila As Integer
        Dim codigo As String
        Dim estado As String
        Dim fecha_alta As String
        Dim apellido As String
        Dim nombre As String
        Dim Direccion As String
        Dim barrio As String
        Dim minorista As String
        Dim fila_excel As Integer
        Dim fila_texto As String
        Dim l_cuenta As String
        Dim l_estado As String
        Dim l_fecha_alta As String
        Dim l_Apellido_Nombre As String
        Dim l_Direccion As String
        Dim l_barrio As String
        Dim l_minorista As String

        Try
            Exportar_excel.Enabled = False
            objxl = New Excel.Application
            objxl.Visible = True
            objxl.Workbooks.Add()
            ' Styles the header row A1:H1 through the selection; the alignment set further down
            ' applies to this same selection.
            objxl.Range("A1:H1").Select()
            objxl.Selection.Font.Bold = True
            objxl.Selection.Interior.ColorIndex = 1
            objxl.Selection.Interior.Pattern = 1
            objxl.Selection.Font.ColorIndex = 2
            objxl.Selection.Font.Size = 10
            objxl.Columns(1).ColumnWidth = 10
            objxl.Columns(2).ColumnWidth = 20
            objxl.Columns(3).ColumnWidth = 20
            objxl.Columns(4).ColumnWidth = 20
            objxl.Columns(5).ColumnWidth = 20
            objxl.Columns(6).ColumnWidth = 40
            objxl.Columns(7).ColumnWidth = 20
            objxl.Columns(8).ColumnWidth = 10
            objxl.Columns(9).ColumnWidth = 5
            objxl.Columns(10).ColumnWidth = 30
            objxl.Columns(11).ColumnWidth = 30
            objxl.Columns(12).ColumnWidth = 30
            objxl.Selection.VerticalAlignment = -4108
            objxl.Selection.HorizontalAlignment = -4108
            objxl.Cells(1, 1).Value = "Cuenta"
            objxl.Cells(1, 2).Value = "Estado"
            objxl.Cells(1, 3).Value = "Fecha Alta"
            objxl.Cells(1, 4).Value = "Apellido"
            objxl.Cells(1, 5).Value = "Nombre"
            objxl.Cells(1, 6).Value = "Direccion"
            objxl.Cells(1, 7).Value = "Barrio"
            objxl.Cells(1, 8).Value = "Minorista"

            ' fila_excel is the worksheet row. It starts at 1 so the first account lands on row 2,
            ' under the headings.
            fila_excel = 1
            fila = 0
            fila_texto = ""
            ' Each cell is read with ToString, so a grid cell holding Nothing raises an exception
            ' and ends the export in the Catch below.
            While fila < Cuentas.Rows.Count
                Application.DoEvents()
                codigo = Cuentas.Item(0, fila).Value.ToString
                estado = Cuentas.Item(1, fila).Value.ToString
                fecha_alta = Cuentas.Item(2, fila).Value.ToString
                apellido = Cuentas.Item(3, fila).Value.ToString
                nombre = Cuentas.Item(4, fila).Value.ToString
                Direccion = Cuentas.Item(5, fila).Value.ToString
                barrio = Cuentas.Item(6, fila).Value.ToString
                minorista = Cuentas.Item(7, fila).Value.ToString
                l_cuenta = "Cuenta: " + codigo + "    - Estado:" + estado + vbNewLine
                l_Apellido_Nombre = " Apellido y Nombre: " + apellido + nombre + vbNewLine
                l_Direccion = "   Dirección: " + Direccion + vbNewLine
                l_barrio = "      Barrio: " + barrio + vbNewLine
                l_minorista = "         min: " + minorista + vbNewLine
                fila = fila + 1
                ' The worksheet row runs one ahead of the grid row, so grid row 0 lands on sheet
                ' row 2.
                fila_excel = fila_excel + 1
                Me.fila.Text = Val(Me.fila.Text) - 1
                objxl.Cells(fila_excel, 1).Value = codigo
                objxl.Cells(fila_excel, 2).Value = estado
                objxl.Cells(fila_excel, 3).Value = fecha_alta
                objxl.Cells(fila_excel, 4).Value = apellido
                objxl.Cells(fila_excel, 5).Value = nombre
                objxl.Cells(fila_excel, 6).Value = Direccion
                objxl.Cells(fila_excel, 7).Value = barrio
                objxl.Cells(fila_excel, 8).Value = minorista
                ' Each account adds two blank lines followed by five labelled lines to the text
                ' block.
                fila_texto = fila_texto + vbNewLine + vbNewLine + l_cuenta + l_Apellido_Nombre + l_Direccion + l_barrio + l_minorista

            End While

            extencion = ".xls"
            ' The name is built from the local string form of Now; colons and slashes are replaced
            ' so that it is usable as a file name, for example 14:20:11 becomes 14_20_11.
            nombre_archivo = "Cuentas - " + Now
            nombre_archivo = Replace(nombre_archivo, ":", "_")
            nombre_archivo = Replace(nombre_archivo, "/", "_")
            ruta = My.Application.Info.DirectoryPath
            ruta_completa = ruta + nombre_archivo + extencion
            ' The default folder is replaced by the first value read from ruta.cfg in the working
            ' directory when that file can be read. The value is concatenated directly with the
            ' file name, so it must end in a separator.
            ruta_reportes = "\REPORTES\"
            Try
                FileOpen(1, ".\ruta.cfg", OpenMode.Input)
                Input(1, ruta_reportes) '-- lee el valor de la variable que se ha definido
                FileClose(1)
            Catch
                ' Closes file number 1 if the open succeeded but the read failed.
                FileClose(1)
            End Try

            Try
                ' MkDir raises an error when the folder already exists, and that error is ignored.
                MkDir(ruta_reportes) ' Crea el directorio
            Catch
            End Try
            extencion = ".xlsx"
            ruta_completa = ruta_reportes + nombre_archivo + extencion
            ' The workbook is saved and closed and Excel quits before the text file is written, so
            ' an error while writing the text file still leaves the .xlsx saved.
            objxl.ActiveWorkbook.SaveAs(ruta_completa)
            objxl.ActiveWorkbook.Close()
            objxl.Quit()
            extencion = ".txt"
            ruta_completa = ruta_reportes + nombre_archivo + extencion
            FileOpen(3, ruta_completa, OpenMode.Output)
            ' The text file starts with the destinatario line, followed by the account block built
            ' in the loop.
            PrintLine(3, destinatario)

            PrintLine(3, fila_texto)
            FileClose(3)
            fila_texto = ""
            Me.Cursor = Cursors.Default

            objxl.Quit()
            objxl = Nothing
        Catch ex As Exception
            ' Any failure is only written to debug output, and Excel is closed. The button stays
            ' disabled until the next query.
            Debug.Print("Error al generar archivo de excel " + ex.ToString)
            If objxl IsNot Nothing Then objxl.Quit()
            objxl = Nothing
        End Try
    End Sub
End Class
