''' <summary>
''' Lists the records returned by WebService.novedades in the faltadetest grid and exports them
''' either as one Excel workbook per e-mail address or as a single comma-joined text file. The leer
''' handler fills the grid from a date-and-time cut-off and an optional retailer code, then enables
''' gen_archivo. cmdSend refuses to run until the grid's first row has a value in column 8. Both
''' exports read the output folder from the first field of .\ruta.cfg and keep a fixed default
''' folder when that file cannot be read. The load handler decides whether the query is filtered by
''' retailer, according to whether a logged-in retailer is set.
''' </summary>
Public Class frmNovedades


    Dim objxl As Microsoft.Office.Interop.Excel.Application
    Dim Desde As String
    Dim desdea As String
    Dim desdem As String
    Dim desded As String
    Dim desdeH As String
    Dim desdeN As String
    Public Cancela As Boolean
    Dim enviando As Boolean
    Dim html_texto As Boolean
    Dim servidor, clave, usuario, departede, empresa, destinatario, mensaje As String
    Dim misdocupath As String


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles leer.Click
        Dim minor As String
        Dim recset As DataTable


        ' After the fill, the same headers are applied again with a wider first column, 90 instead
        ' of 30.
        iniTabla(faltadetest, "Cuenta,Estado,Fecha,Restablecido,Descrip.,Estado,Minor,Nombre,Correo,Ultima Señal,Per. Test", "30,250,150,150,260,80,50,170,340,340,90", "")

        ' leer is enabled again only on failure. After a successful read it stays disabled, so
        ' each opening of the form makes one query.
        leer.Enabled = False

        faltadetest.Item(1, 0).Value = "Consultando datos... Por favor espere..."
        faltadetest.Refresh()



        recset = New DataTable

        ' A disabled combo means no retailer filter, and an empty string is sent. The load handler
        ' disables it when no retailer is logged in.
        If cmbMinorista.Enabled = True Then
            minor = cmbMinorista.Text
        Else
            minor = ""
        End If


        Try
            ' The cut-off is 8 date digits, 4 hour-and-minute digits and a fixed "00" for seconds,
            ' 14 characters in all, in the pattern yyyyMMddHHmm00.
            recset = WebService.novedades(OP_sql_gr, OP_sql_mi, Op_mayorista, Fecha.Value.ToString("yyyyMMdd") & Hora.Value.ToString("HHmm") & "00", minor)

        Catch ex As Exception
            Debug.Print(ex.ToString)
            ' The waiting message is cleared so that no export takes it for a report, and leer
            ' stays available to try again.
            faltadetest.Rows.Clear()
            leer.Enabled = True
            MsgBox("Error al consultar las novedades", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End Try

        registros.Text = recset.Rows.Count


        Try
            llenarGrid_obj(faltadetest, recset)
            iniTabla_obj(faltadetest, "Cuenta,Estado,Fecha,Restablecido,Descrip.,Estado,Minor,Nombre,Correo,Ultima Señal,Per. Test", "90,190,150,150,260,80,50,170,340,340,90", "", "")

        Catch ex As Exception
            Debug.Print(ex.ToString)
            leer.Enabled = True
            MsgBox("Error al mostrar las novedades", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End Try

        ' Only a successful fill makes the text export available.
        gen_archivo.Enabled = True

    End Sub

    Private Sub frmGenerafaltatest_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        desdea = Format(Now.Year, "0000")
        desdem = Format(Now.Month, "00")
        desded = Format(Now.Day, "00")

        ' carga combos
        LlenaCombo_obj(cmbMinorista, precarga.codigoMinorista)
        minorista_actual.Text = Minorista_loged

        If Minorista_loged = "" Then
            cmbMinorista.Enabled = False
            minorista_actual.BackColor = Color.Red

        Else
            minorista_actual.BackColor = Color.Black
            ' With a retailer logged in, the combo is preset to that retailer and kept enabled but
            ' hidden, as is seleminorista, so every query is filtered by it.
            cmbMinorista.Text = Minorista_loged
            seleminorista.Visible = False
            seleminorista.Enabled = True
            cmbMinorista.Enabled = True
            cmbMinorista.Visible = False

        End If
        ' ini
        cmdSend.Visible = True
        Cancela = False

        gen_archivo.Enabled = False

        cmdSend.Enabled = True
        enviando = False
        html_texto = True

        ' Of these mail settings, only mensaje reaches the form, through txtmsg.
        servidor = "smtp.arnetbiz.com.ar"
        clave = "CLAVE_SMTP"
        usuario = "usuario_smtp"
        departede = "reportes@monitor-demo.example"
        empresa = "Central de Monitoreo"
        destinatario = "destino@correo-demo.example"
        mensaje = " Mail / SMS "

        txtmsg.Text = mensaje


        Me.Cursor = Cursors.Default

    End Sub
    Private Sub Cancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancelar.Click
        ' Cancela is public, so the code that opened the form can read it after Close.
        Cancela = True
        cmdSend.Enabled = True
        cmbMinorista.Enabled = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds one .xlsx per distinct e-mail address in the grid, each with a header row and that
    ''' address's rows, named after the address plus the current day and minute.
    ''' </summary>
    Private Sub cmdSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSend.Click
        Dim fila As Integer
        Dim comput, direc, email As String

        ' si la tabla esta vacia no hace nada 

        Try
            ' Reading column 8 of row 0 throws when the grid has no rows or that cell has no
            ' value, and that is taken to mean no report exists yet.
            email = faltadetest.Item(8, 0).Value.ToString
        Catch
            MsgBox("Debe generar primero el reporte")
            Exit Sub
        End Try

        ' Sorting by e-mail puts equal addresses next to each other, and the loop depends on this
        ' because it starts a new workbook each time the address changes.
        faltadetest.Sort(faltadetest.Columns(8), System.ComponentModel.ListSortDirection.Ascending)

        Debug.Print("Entrando en gen_archivo_xls")
        Dim archivo As String
        archivo = ""

        Debug.Print("cantidad de renglones " & faltadetest.Rows.Count)
        Dim Cta_actual_comp As String
        Dim ext, Hoy_arh, nom_arch As String
        Dim Status As String
        Dim Fechar As String
        Dim Hrr As String
        Dim Cuenta, estado, Fechah, Min, restablecido, descripcion, minor, NombreCli, ultima_senal, periodo_test As String
        ' This local hides the form-level objxl, so the instances created here never reach that
        ' field.
        Dim objxl As Microsoft.Office.Interop.Excel.Application


        ' The first instance is quit at once; the one actually used comes from CreateObject.
        objxl = New Microsoft.Office.Interop.Excel.Application()
        objxl.Quit()
        objxl = CreateObject("Excel.Application")
        encabezado_xls(objxl)
        Me.Cursor = Cursors.Default

        Dim hago_otro_archivo As Integer
        Dim Cta_recset As Integer
        hago_otro_archivo = -1
        fila = 1

        Cta_recset = 1
        email = ""
        email = faltadetest.Item(8, 0).Value.ToString.Trim
        ' Cta_actual_comp holds the address of the group being written, and comput holds the
        ' address whose workbook is about to be saved.
        Cta_actual_comp = email
        comput = Cta_actual_comp

        Hoy_arh = " " & Now.ToString("dd_MM_yy HH_mm")

        nom_arch = comput & " - " & Hoy_arh
        direc = "\reportes\"
        Try
            ' Input reads only the first field of ruta.cfg into direc. If the file cannot be read,
            ' the error is swallowed and the default folder stays. The folder is joined directly
            ' to the file name, so it must end in a backslash.
            FileOpen(1, ".\ruta.cfg", OpenMode.Input)
            Input(1, direc)
            FileClose(1)

        Catch
            FileClose(1)
        End Try

        ext = ".xlsx"

        archivo = direc & nom_arch & ext

        For Cta_recset = 0 To faltadetest.Rows.Count - 1

            System.Windows.Forms.Application.DoEvents()

            Cuenta = faltadetest.Item(0, Cta_recset).Value.ToString
            estado = faltadetest.Item(1, Cta_recset).Value.ToString
            Fechah = faltadetest.Item(2, Cta_recset).Value.ToString
            Fechar = ""
            ' Compact values are read as yyyyMMddHHmm at fixed positions, with the hour at
            ' characters 9-10 and the minute at 11-12. Dashed values are read as yyyy-MM-dd HH:mm,
            ' with the hour at 12-13 and the minute at 15-16. Both come out as yyyy-MM-dd HH:mm.
            If InStr(Fechah, "-") = 0 Then
                ' no tiene guión
                Hrr = Mid(Fechah, 9, 2)
                Min = Mid(Fechah, 11, 2)
                Fechar = Mid(Fechah, 1, 4) & "-" & Mid(Fechah, 5, 2) & "-" & Mid(Fechah, 7, 2)
            Else
                Hrr = Format(Mid(Fechah, 12, 2), "00")
                Min = Format(Mid(Fechah, 15, 2), "00")
                Fechar = Mid(Fechah, 1, 4) & "-" & Mid(Fechah, 6, 2) & "-" & Mid(Fechah, 9, 2)
            End If
            Fechah = Fechar & " " & Hrr & ":" & Min

            restablecido = faltadetest.Item(3, Cta_recset).Value.ToString
            descripcion = faltadetest.Item(4, Cta_recset).Value.ToString
            Status = faltadetest.Item(5, Cta_recset).Value.ToString
            minor = faltadetest.Item(6, Cta_recset).Value.ToString
            NombreCli = faltadetest.Item(7, Cta_recset).Value.ToString
            email = faltadetest.Item(8, Cta_recset).Value.ToString.Trim

            ultima_senal = faltadetest.Item(9, Cta_recset).Value.ToString.Trim
            periodo_test = faltadetest.Item(10, Cta_recset).Value.ToString.Trim


            ' Row 1 of the sheet is the header, so data starts at row 2, and fila is reset to 2
            ' whenever a new workbook starts.
            fila = fila + 1


            ' The second condition holds for every index the loop reaches, so the choice rests
            ' only on whether the address matches the current group.
            If Trim(Cta_actual_comp) = Trim(email) And Cta_recset <= faltadetest.Rows.Count - 1 Then

                objxl.Cells(fila, 1).Value = Cuenta
                objxl.Cells(fila, 2).Value = estado
                objxl.Cells(fila, 3).Value = Fechah
                objxl.Cells(fila, 4).Value = restablecido
                objxl.Cells(fila, 5).Value = descripcion
                objxl.Cells(fila, 6).Value = Status
                objxl.Cells(fila, 7).Value = minor
                objxl.Cells(fila, 8).Value = NombreCli
                objxl.Cells(fila, 9).Value = email
                objxl.Cells(fila, 10).Value = ultima_senal
                objxl.Cells(fila, 11).Value = periodo_test

                Cta_actual_comp = email

            Else



                ' An empty address ends the current group. Its workbook is saved under the
                ' previous address, Excel is quit, and the empty address becomes the current
                ' group.
                If email = "" Then

                    comput = Cta_actual_comp

                    Cta_actual_comp = email
                    nom_arch = comput & " - " & Hoy_arh
                    archivo = direc & nom_arch & ext


                    ' If the name is taken, the current seconds are appended, giving "<address> -
                    ' dd_MM_yy HH_mm_07.xlsx" at second 07. The check is then repeated once with
                    ' the same rule.
                    If Dir(archivo) <> "" Then
                        nom_arch = comput & " - " & Hoy_arh & "_" & Now.ToString("ss")
                        archivo = direc & nom_arch & ext
                    End If

                    If Dir(archivo) <> "" Then

                        nom_arch = comput & " - " & Hoy_arh & "_" & Now.ToString("ss")
                        archivo = direc & nom_arch & ext
                    End If
                    objxl.ActiveWorkbook.SaveAs(archivo)
                    objxl.ActiveWorkbook.Close(False)


                    objxl.Quit()



                Else

                    ' For a new non-empty address, the finished group is saved under its own
                    ' address, and a fresh instance with a header takes the new row at sheet row
                    ' 2.
                    fila = 2

                    comput = Cta_actual_comp

                    Cta_actual_comp = email
                    nom_arch = comput & " - " & Hoy_arh
                    archivo = direc & nom_arch & ext


                    ' hago_otro_archivo is -1 until the first change of address, 0 while a group
                    ' opened by a change is unsaved, and 1 right after a save. At the first change
                    ' this If is skipped, and the Try block below does the save.
                    If hago_otro_archivo > -1 Then


                        If Dir(archivo) <> "" Then
                            nom_arch = comput & " - " & Hoy_arh & "_" & Now.ToString("ss")
                            archivo = direc & nom_arch & ext
                        End If

                        If Dir(archivo) <> "" Then

                            nom_arch = comput & " - " & Hoy_arh & "_" & Now.ToString("ss")
                            archivo = direc & nom_arch & ext
                        End If

                        objxl.ActiveWorkbook.SaveAs(archivo)
                        objxl.ActiveWorkbook.Close(False)

                        objxl.Quit()

                        hago_otro_archivo = 1

                    End If
                    hago_otro_archivo = 0

                    ' Errors are ignored here, so the loop goes on to a new instance whether or
                    ' not this save succeeds.
                    Try
                        objxl.ActiveWorkbook.SaveAs(archivo)
                        objxl.ActiveWorkbook.Close(False)

                        objxl.Quit()
                        objxl = Nothing

                    Catch ex As System.Exception

                    End Try


                    objxl = CreateObject("Excel.Application")
                    encabezado_xls(objxl)

                    objxl.Cells(fila, 1).Value = Cuenta
                    objxl.Cells(fila, 2).Value = estado
                    objxl.Cells(fila, 3).Value = Fechah
                    objxl.Cells(fila, 4).Value = restablecido
                    objxl.Cells(fila, 5).Value = descripcion
                    objxl.Cells(fila, 6).Value = Status
                    objxl.Cells(fila, 7).Value = minor
                    objxl.Cells(fila, 8).Value = NombreCli
                    objxl.Cells(fila, 9).Value = email
                    objxl.Cells(fila, 10).Value = ultima_senal
                    objxl.Cells(fila, 11).Value = periodo_test

                End If

            End If

        Next

        ' A value of 0 means the last group was opened by an address change and is still unsaved.
        ' It is saved under the last address with the same collision rule.
        If hago_otro_archivo = 0 Then
            comput = Cta_actual_comp
            archivo = direc & comput & " - " & Hoy_arh & ext

            If Dir(archivo) <> "" Then
                nom_arch = comput & " - " & Hoy_arh & "_" & Now.ToString("ss")
                archivo = direc & nom_arch & ext
            End If

            If Dir(archivo) <> "" Then

                nom_arch = comput & " - " & Hoy_arh & "_" & Now.ToString("ss")
                archivo = direc & nom_arch & ext
            End If

            objxl.ActiveWorkbook.SaveAs(archivo)
            objxl.ActiveWorkbook.Close(False)

            objxl.Quit()

            hago_otro_archivo = 1

        End If


        Me.Cursor = Cursors.Default

        ' When every row shared one address, hago_otro_archivo is still -1, and this block saves
        ' the single workbook to the path built before the loop. Errors are ignored.
        Try
            objxl.ActiveWorkbook.SaveAs(archivo)
            objxl.ActiveWorkbook.Close(False)

            objxl.Quit()
            objxl = Nothing

        Catch ex As System.Exception

        End Try


        Debug.Print("Saliendo en gen_archivo_xls")


    End Sub


    ''' <summary>
    ''' Hides Excel, adds a workbook and writes an 11-column header in A1:K1, in the same column
    ''' order cmdSend uses for its data.
    ''' </summary>
    Private Sub encabezado_xls(ByRef objxl As Microsoft.Office.Interop.Excel.Application)


        objxl.Visible = False
        objxl.Workbooks.Add()

        objxl.Range("A1:K1").Select()

        objxl.Selection.Font.Bold = True
        ' In the default palette, ColorIndex 1 is black and 2 is white, so the header is bold
        ' white text on a black band.
        objxl.Selection.Interior.ColorIndex = 1
        objxl.Selection.Interior.Pattern = 1

        objxl.Selection.Font.ColorIndex = 2
        objxl.Selection.Font.Size = 10

        objxl.Columns(1).ColumnWidth = 10
        objxl.Columns(2).ColumnWidth = 25
        objxl.Columns(3).ColumnWidth = 20
        objxl.Columns(4).ColumnWidth = 25
        objxl.Columns(5).ColumnWidth = 50
        objxl.Columns(6).ColumnWidth = 30
        objxl.Columns(7).ColumnWidth = 10
        objxl.Columns(8).ColumnWidth = 40
        objxl.Columns(9).ColumnWidth = 30
        ' Column 10 holds the last-signal value, and it is 1 character wide with a blank header.
        objxl.Columns(10).ColumnWidth = 1
        objxl.Columns(11).ColumnWidth = 7


        objxl.Cells(1, 1).Value = "Cuenta"
        objxl.Cells(1, 2).Value = "Estado"
        objxl.Cells(1, 3).Value = "Fecha"
        objxl.Cells(1, 4).Value = "Rest."
        objxl.Cells(1, 5).Value = "Descripcion"
        objxl.Cells(1, 6).Value = "Estado"
        objxl.Cells(1, 7).Value = "Mino"
        objxl.Cells(1, 8).Value = "Nombre"
        objxl.Cells(1, 9).Value = "e-mail"
        objxl.Cells(1, 10).Value = " "
        objxl.Cells(1, 11).Value = "P. Test"


        ' -4108 is Excel's centre alignment constant, and it applies to the header range that is
        ' still selected.
        objxl.Selection.VerticalAlignment = -4108
        objxl.Selection.HorizontalAlignment = -4108

    End Sub
    Private Sub cambiacolorboton()
        ' Each call switches cmdSend between red and black.
        If cmdSend.BackColor <> Color.Red Then

            cmdSend.BackColor = Color.Red
            cmdSend.Refresh()
        Else
            cmdSend.BackColor = Color.Black
            cmdSend.Refresh()
        End If
    End Sub


    ''' <summary>
    ''' Writes the grid to novedades.txt as one comma-joined line per row.
    ''' </summary>
    Private Sub gen_archivo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gen_archivo.Click

        ' The button stays disabled after writing, and only a successful read enables it again.
        gen_archivo.Enabled = False

        Dim Cta, Estado, Fecha, Descr, Minoc, Nombre As String
        Dim i As Integer

        Dim datos As String
        Dim Detall_last As String
        Dim Restablece As String
        Dim Status, Correo As String
        Dim pusodirec As String = "\REPORTES\"
        Try

            ' This is the same folder lookup as in cmdSend, with an upper-case default.
            FileOpen(1, ".\ruta.cfg", OpenMode.Input)
            Input(1, pusodirec)
            FileClose(1)
        Catch
            FileClose(1)
        End Try


        ' An empty first field in ruta.cfg falls back to misdocupath.
        If pusodirec = "" Then
            pusodirec = misdocupath
        End If

        ' Output mode replaces any existing novedades.txt.
        FileOpen(1, pusodirec & "novedades.txt", OpenMode.Output)


        i = 0
        Detall_last = ""

        Do While i < faltadetest.Rows.Count

        Cta = faltadetest.Item(0, i).Value.ToString
        Estado = faltadetest.Item(1, i).Value.ToString
        Fecha = faltadetest.Item(2, i).Value.ToString

        ' A cell with no value makes ToString throw, and it is then treated as empty.
        Try
            Restablece = faltadetest.Item(3, i).Value.ToString
        Catch
            Restablece = ""
        End Try

        ' Detall_last carries the last non-empty Restablecido forward. Rows with values X, empty
        ' and Y are written as X, X and Y.
        If Restablece <> "" Then
            Detall_last = Restablece
        End If

        Try
            Descr = faltadetest.Item(4, i).Value.ToString
        Catch
            Descr = ""
        End Try

        Status = faltadetest.Item(5, i).Value.ToString
        Minoc = faltadetest.Item(6, i).Value.ToString
        Nombre = faltadetest.Item(7, i).Value.ToString
        Correo = faltadetest.Item(8, i).Value.ToString

        ' Only grid columns 0 to 8 are written. The last-signal and test-period columns are left
        ' out.
        datos = Cta & "," & Estado & "," & Fecha & "," & Detall_last & "," & Descr & "," & Status & "," & Minoc & "," & Nombre & "," & Correo

        PrintLine(1, datos)

        i = i + 1
        ' archivados shows how many lines have been written so far.
        archivados.Text = i
        archivados.Refresh()
        Loop

        FileClose(1)
        gen_archivo.Text = "Archivo Generado"
        gen_archivo.Enabled = False
        archivados.BackColor = Color.Red

    End Sub

    Private Sub seleminorista_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles seleminorista.Click
        ' Enabling the combo makes the next read filter by the retailer selected in it.
        cmbMinorista.Enabled = True

    End Sub
End Class
