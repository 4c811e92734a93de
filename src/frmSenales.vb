' Edits alarm signal templates in a grid backed by MySQL. load_nueva_plantilla fills a six-column
' layout, either from the signal catalogue or from an existing template's msg_alarmas rows.
' load_plantilla fills a nine-column layout from one template's n_m_grupal rows. btnGrabar_Click
' walks the grid and picks an insert or an update by column count, writes an audit row for each
' grid row, then refreshes the combos through inisenales. All SQL is built by concatenating values
' passed through SqlText into the shared strsql string, and Button1_Click separately lists logged
' events that have no alarm or call comments.
Imports MySql.Data.MySqlClient

Public Class frmSenales

    ''' <summary>
    ''' Appends one row and writes columns 0 to 5 by position, upper-cased, which matches the
    ''' six-column layout built by load_nueva_plantilla; column 5 keeps its default alignment.
    ''' </summary>
    Private Sub btnAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAgregar.Click
        With Grilla
            .Rows.Add()
            .Item(0, .RowCount() - 1).Value = UCase(txtNombre.Text)
            .Item(0, .RowCount() - 1).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Item(1, .RowCount() - 1).Value = UCase(txtEvento.Text)
            .Item(1, .RowCount() - 1).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Item(2, .RowCount() - 1).Value = UCase(txtParametro.Text)
            .Item(2, .RowCount() - 1).Style.Alignment = DataGridViewContentAlignment.MiddleCenter

            .Item(3, .RowCount() - 1).Value = UCase(Evento.Text)
            .Item(3, .RowCount() - 1).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Item(4, .RowCount() - 1).Value = UCase(Parametro.Text)
            .Item(4, .RowCount() - 1).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Item(5, .RowCount() - 1).Value = UCase(CodAccion.Text)
        End With
    End Sub

    ''' <summary>
    ''' Turns Nothing into an empty string and otherwise escapes the value with
    ''' MySqlHelper.EscapeString, so it can sit inside the single-quoted literals every query here
    ''' is built from.
    ''' </summary>
    Private Function SqlText(ByVal valor As String) As String
        If valor Is Nothing Then Return ""
        Return MySqlHelper.EscapeString(valor)
    End Function

    Private Sub btnGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGrabar.Click
        Me.Cursor = Cursors.WaitCursor

        Dim x As Integer
        Dim p0, p1, p2, p3, p4, prot As String
        Dim p5 As Object
        Dim fallidas As Integer
        ' The protocol comes from the first row only and is used for every row;
        ' load_nueva_plantilla fills column 0 of each row with the same name. The grid needs at
        ' least one row with a value here, or ToString fails before anything is written.
        prot = Grilla.Item(0, 0).Value.ToString
        Dim tabla_auditoria As New DataTable
        ProgressBar.Value = 0
        ' Maximum is the last row index, so the ProgressBar.Value = x step inside the loop stays
        ' within range.
        ProgressBar.Maximum = Grilla.Rows.Count - 1
        With Grilla
            For x = 0 To Grilla.Rows.Count - 1

                ' Convert.ToString turns an empty cell (Nothing) into an empty string before Trim.
                ' Meanings shift with the layout: in six columns p0 to p4 are event text,
                ' parameter text, event code, parameter code and an action "code:name". In nine
                ' columns they are PARAM, Descripción, TIPO, the action "name:code" and COD_R.
                p0 = Convert.ToString(.Item(1, x).Value).Trim
                p1 = Convert.ToString(.Item(2, x).Value).Trim
                p2 = Convert.ToString(.Item(3, x).Value).Trim
                p3 = Convert.ToString(.Item(4, x).Value).Trim
                p4 = Convert.ToString(.Item(5, x).Value).Trim
                ' Splitting the "code:name" action keeps the code in element 0, so "0:NO
                ' REQUERIDA" yields "0" for cod_accion.
                p5 = Split(p4, ":")

                strsql = "insert into msg_alarmas(protocolo,desc_codigo,desc_parametro,codigo,parametro,cod_accion) values('" & SqlText(prot) & "','" & SqlText(p0) & "','" & SqlText(p1) & "','" & SqlText(p2) & "','" & SqlText(p3) & "','" & SqlText(Trim(p5(0))) & "');"
                ' A template loaded by load_plantilla (nine columns, actions read "name:code") is saved
                ' back to its rows in n_m_grupal instead.
                If .ColumnCount = 9 Then
                    ' The action code is the text after the last colon, so "NO REQUERIDA:0" has
                    ' its colon at position 13 and Mid from 14 gives "0". Without a colon,
                    ' InStrRev returns 0 and the whole text is kept. The row is matched on the
                    ' template code taken from characters 2 to 4 of the combo ("[ABC] ..." gives
                    ' "ABC"), on column 0 as codigo and on column 1 as parametro.
                    strsql = "update n_m_grupal set descripcion='" & SqlText(p1) & "',UZ='" & SqlText(p2) & _
                             "',cod_accion='" & SqlText(Mid(p3, InStrRev(p3, ":") + 1)) & "',r_codigo='" & SqlText(p4) & _
                             "',r_parametro='" & SqlText(Convert.ToString(.Item(6, x).Value).Trim) & "',trestaura='" & SqlText(Convert.ToString(.Item(7, x).Value).Trim) & _
                             "',r_cod_accion='" & SqlText(Mid(Convert.ToString(.Item(8, x).Value), InStrRev(Convert.ToString(.Item(8, x).Value), ":") + 1)) & _
                             "' where cod_grupal='" & SqlText(Mid(cmbPlantillas.Text, 2, 3)) & "' and codigo='" & SqlText(Convert.ToString(.Item(0, x).Value).Trim) & "' and parametro='" & SqlText(p0) & "'"
                End If

                ' From here on, a runtime error moves on to the next statement. A failed insert
                ' does not stop the loop or the audit insert; it is counted (an error in the call
                ' runs the Then part too) and reported in place of the final message.
                On Error Resume Next
                If mysql_execute(strsql) = -1 Then fallidas += 1
                ProgressBar.Value = x

                ' The audit text is the statement just run, with quotes, double quotes, backticks
                ' and character 180 stripped; it is then stored with an "N" prefix.
                audit.Text = strsql
                ' Audit rows written from this form always carry group "000" and account "0000".
                grupox = "000"
                cuentax = "0000"
                audit.Text = Replace(audit.Text, "'", "")
                audit.Text = Replace(audit.Text, Chr(34), "")
                audit.Text = Replace(audit.Text, "'", "")
                audit.Text = Replace(audit.Text, "`", "")

                audit.Text = Replace(audit.Text, Chr(180), "")

                ' Timestamp from the local clock, formatted the way the auditoria insert embeds it
                ' as a literal.
                fechax = Format(Now, "yyyy-MM-dd HH:mm:ss")
                strsql = "insert into auditoria(cod_grupo,cod_cuenta,operador,fecha,dato) values ('" & grupox & "','" & cuentax & "','" & SqlText(OPname) & "','" & fechax & "','" & "N" & SqlText(audit.Text) & "')"

                mysql_execute(strsql)

            Next
        End With
        Me.Cursor = Cursors.Default
        ' The failure count decides which message is shown; even when some rows failed, the
        ' remaining rows and all audit inserts were still attempted.
        If fallidas > 0 Then
            MsgBox("Error al grabar " & fallidas & " filas de la plantilla", MsgBoxStyle.Critical, "Informe")
        Else
            MsgBox("Operación realizada", MsgBoxStyle.Information, "Informe")
        End If
        ' Rebuilds both template combos so a newly saved template can be picked; the grid itself
        ' is left as it is.
        inisenales()

    End Sub

    Private Sub frmSenales_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Shows the logged-in retailer, then fills the template combos before the option labels
        ' are set.
        Minorista_actual.Text = Minorista_loged

        ProgressBar.Value = 0
        inisenales()
        optPlantilla0.Text = "Modificar plantilla existente:"
        optPlantilla1.Text = "Nueva plantilla:"

    End Sub

    ''' <summary>
    ''' Fills both combos with "[cod_grupal] descripcion" entries, sorted by description, and
    ''' appends a placeholder as the last item; load_nueva_plantilla compares cmbBasado against that
    ''' exact placeholder text. When the query returns no rows, both combos keep their previous
    ''' items.
    ''' </summary>
    Public Sub inisenales()
        'Llenamos los combos que contienen las plantillas disponibles
        Dim tabla_plantillas As New DataTable
        strsql = "select cod_grupal, descripcion from n_m_grupos order by descripcion "
        OpenRS(tabla_plantillas, strsql)
        If tabla_plantillas.Rows.Count > 0 Then
            cmbPlantillas.Items.Clear()
            cmbBasado.Items.Clear()
            Dim x As Integer
            For x = 0 To tabla_plantillas.Rows.Count - 1
                cmbPlantillas.Items.Add("[" & tabla_plantillas.Rows(x).Item("cod_grupal").ToString & "] " & tabla_plantillas.Rows(x).Item("descripcion").ToString)
                cmbBasado.Items.Add("[" & tabla_plantillas.Rows(x).Item("cod_grupal").ToString & "] " & tabla_plantillas.Rows(x).Item("descripcion").ToString)
            Next
            cmbPlantillas.Items.Add("(seleccione una plantilla existente)")
            cmbBasado.Items.Add("(basado en alguna plantilla existente?)")
        End If
    End Sub

    Private Sub btnModificar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModificar.Click
        Me.Cursor = Cursors.WaitCursor
        load_plantilla(cmbPlantillas.Text)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnNueva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNueva.Click
        Me.Cursor = Cursors.WaitCursor
        load_nueva_plantilla(txtNombre.Text)
        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Leaves a single row and blanks each of its cells, whichever layout is active.
    ''' </summary>
    Private Sub ClearGrilla_Click()
        Grilla.RowCount = 1
        Dim x As Integer
        For x = 0 To Grilla.ColumnCount - 1
            Grilla.Item(x, 0).Value = ""
        Next

    End Sub

    Private Sub load_nueva_plantilla(plantilla As String)
        ProgressBar.Value = 0

        Dim basado_en_plantilla As Boolean
        Dim tablero As New DataTable
        Dim basado As New DataTable
        Dim acciones2 As DataGridViewComboBoxColumn
        Dim y As Integer

        With Grilla
            ' Builds the six-column layout (template, event, parameter, event code, parameter
            ' code, action), giving the headers and widths as comma-separated lists.
            iniTabla(Grilla, "PLANTILLA, EVENTO, PARAMETRO, CodEV, CodPAR, ACCION", "140,250,230,80,80,180", "")

            strsql = "select cod_accion,nom_accion from acciones"
            OpenRS(tablero, strsql)

            If tablero.Rows.Count > 0 Then
                acciones2 = New DataGridViewComboBoxColumn
                For y = 0 To tablero.Rows.Count - 1
                    acciones2.Items.Add(tablero.Rows(y).Item("cod_accion").ToString & ":" & tablero.Rows(y).Item("nom_accion").ToString)
                Next

                ' The action column is swapped for a combo only while it is still a text column.
                ' The combo items and the NullValue shown for empty cells both use "code:name",
                ' the form btnGrabar_Click splits on its first colon.
                If Grilla.Columns.Item(5).CellType.ToString = "System.Windows.Forms.DataGridViewTextBoxCell" Then
                    acciones2.HeaderText = "ACCIÓN"
                    acciones2.DefaultCellStyle.NullValue = "0:NO REQUERIDA"
                    Grilla.Columns.RemoveAt(5)
                    Grilla.Columns.Insert(5, acciones2)
                End If
            End If

            ' With the placeholder or an empty selection, rows come from the neptuno_senales
            ' catalogue. Otherwise they come from msg_alarmas rows whose protocolo equals the
            ' whole trimmed combo entry, bracketed code included.
            If Not cmbBasado.Text = "(basado en alguna plantilla existente?)" And Not cmbBasado.Text = "" Then
                basado_en_plantilla = True
                strsql = "select ma.cod_accion,protocolo,codigo,parametro,desc_codigo,desc_parametro,nom_accion from msg_alarmas ma left join acciones acc on ma.cod_accion=acc.cod_accion where protocolo='" & SqlText(Trim(cmbBasado.Text)) & "'"
            Else
                basado_en_plantilla = False
                strsql = "select codigo,parametro from neptuno_senales order by codigo,parametro"
            End If

            OpenRS(basado, strsql)
            If basado.Rows.Count > 0 Then
                ProgressBar.Maximum = basado.Rows.Count
                ' One grid row is made per result row, so the loop below indexes the grid and the
                ' table with the same y.
                .RowCount = basado.Rows.Count

                For y = 0 To .RowCount - 1
                    .Item(0, y).Value = UCase(txtNombre.Text)
                    ' Catalogue rows put codigo and parametro into the descriptive columns 1 and
                    ' 2, leave columns 3 and 4 empty and default the action to "0:NO REQUERIDA".
                    ' Template rows copy the descriptions, codes and the stored action.
                    If basado_en_plantilla = False Then

                        .Item(1, y).Value = basado.Rows(y).Item("codigo").ToString
                        .Item(2, y).Value = basado.Rows(y).Item("parametro").ToString
                    Else

                        .Item(1, y).Value = basado.Rows(y).Item("desc_codigo").ToString
                        .Item(2, y).Value = basado.Rows(y).Item("desc_parametro").ToString
                    End If

                    If basado_en_plantilla = True Then
                        .Item(3, y).Value = basado.Rows(y).Item("codigo").ToString
                        .Item(4, y).Value = basado.Rows(y).Item("parametro").ToString
                        .Item(5, y).Value = basado.Rows(y).Item("cod_accion").ToString & ":" & basado.Rows(y).Item("nom_accion").ToString
                    Else
                        .Item(5, y).Value = "0:NO REQUERIDA"
                    End If
                    ProgressBar.Value = y
                Next
            End If
        End With
    End Sub

    ''' <summary>
    ''' Keeps characters 2 to 4 of the combo text, so "[ABC] Description" becomes "ABC"; this
    ''' assumes three-character template codes.
    ''' </summary>
    Private Sub load_plantilla(plantilla As String)
        ProgressBar.Value = 0

        plantilla = Mid(plantilla, 2, 3)
        Dim tablero As New DataTable
        Dim accionable As New DataTable
        Dim sql As String
        Dim acciones1, acciones2 As DataGridViewComboBoxColumn
        Dim y As Integer

        With Grilla
            ' Builds the nine-column layout that btnGrabar_Click recognises by its column count.
            iniTabla(Grilla, "CODIGO, PARAM, Descripción, TIPO, COD_Acción, COD_R, PARAM_R, Min., R_COD_Acción", "60,60,160,40,70,50,70,35,70", "")

            sql = "select nom_accion,cod_accion from acciones"
            OpenRS(accionable, sql)
            If accionable.Rows.Count > 0 Then
                acciones1 = New DataGridViewComboBoxColumn
                acciones2 = New DataGridViewComboBoxColumn
                For y = 0 To accionable.Rows.Count - 1
                    ' Items here read "name:code", the reverse of load_nueva_plantilla; btnGrabar_Click
                    ' takes the code after the last colon for rows loaded by this method.
                    acciones1.Items.Add(accionable.Rows(y).Item("nom_accion").ToString & ":" & accionable.Rows(y).Item("cod_accion").ToString)
                    acciones2.Items.Add(accionable.Rows(y).Item("nom_accion").ToString & ":" & accionable.Rows(y).Item("cod_accion").ToString)
                Next
                ' Column 4 is replaced in place. Column 8 is removed and then appended, which puts
                ' it back at index 8 because it is the last column.
                If Grilla.Columns.Item(4).CellType.ToString = "System.Windows.Forms.DataGridViewTextBoxCell" Then
                    acciones1.HeaderText = "ACCIÓN"
                    acciones1.DefaultCellStyle.NullValue = "NO REQUERIDA:0"
                    Grilla.Columns.RemoveAt(4)
                    Grilla.Columns.Insert(4, acciones1)
                End If

                If Grilla.Columns.Item(8).CellType.ToString = "System.Windows.Forms.DataGridViewTextBoxCell" Then
                    acciones2.HeaderText = "R_ACCIÓN"
                    acciones2.DefaultCellStyle.NullValue = "NO REQUERIDA:0"
                    Grilla.Columns.RemoveAt(8)
                    Grilla.Columns.Add(acciones2)
                End If
            End If

            ' The restore action uses an inner join, so a template row whose r_cod_accion has no
            ' match in acciones is not loaded. The main action uses a left join and keeps such
            ' rows.
            sql = "select mg.*, acc.nom_accion, ac1.nom_Accion as nom_Accion1 from n_m_grupal mg left join acciones acc on mg.cod_accion=acc.cod_accion join acciones ac1 on mg.r_cod_accion=ac1.cod_accion where mg.cod_grupal='" & SqlText(plantilla) & "'"

            OpenRS(tablero, sql)
            If tablero.Rows.Count > 0 Then
                ProgressBar.Maximum = tablero.Rows.Count
                .RowCount = tablero.Rows.Count
                For y = 0 To tablero.Rows.Count - 1
                    .Item(0, y).Value = tablero.Rows(y).Item("codigo").ToString
                    .Item(1, y).Value = tablero.Rows(y).Item("parametro").ToString
                    .Item(2, y).Value = tablero.Rows(y).Item("descripcion").ToString
                    .Item(3, y).Value = tablero.Rows(y).Item("UZ").ToString
                    ' Both action cells are written as "name:code" to match the combo items, so
                    ' saving reads the code back after the last colon.
                    .Item(4, y).Value = tablero.Rows(y).Item("nom_accion").ToString & ":" & tablero.Rows(y).Item("cod_accion")
                    .Item(5, y).Value = tablero.Rows(y).Item("r_codigo").ToString
                    .Item(6, y).Value = tablero.Rows(y).Item("r_parametro").ToString
                    .Item(7, y).Value = tablero.Rows(y).Item("trestaura").ToString
                    .Item(8, y).Value = tablero.Rows(y).Item("nom_accion1").ToString & ":" & tablero.Rows(y).Item("r_cod_accion")
                    ProgressBar.Value = y

                Next
                ' The bar is reset after loading; load_nueva_plantilla leaves it at the last
                ' index.
                ProgressBar.Value = 0
            End If
        End With
    End Sub

    Private Sub cmbBasado_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBasado.SelectedIndexChanged
        Me.Cursor = Cursors.WaitCursor
        load_nueva_plantilla(txtNombre.Text)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        'buscar eventos
        Dim enviomanual As Boolean

        ' Lists logged events that have pending messages but no comment in either comment table.
        Dim tablero_log_eventos As New DataTable
        Dim tablero_detail_sim As New DataTable
        ' Only events with mensajes strictly between 0 and 99 are checked, ordered by group and
        ' account.
        strsql = "SELECT le.cod_grupo, le.cod_cuenta, le.cod_evento " & _
                     "FROM log_eventos le " & _
                     "where le.mensajes > 0 and le.mensajes < 99 " & _
                     "order by le.cod_grupo, le.cod_cuenta"
        Label4.Text = "Abriendo recordset"
        OpenRS(tablero_log_eventos, strsql)
        For y = 0 To tablero_log_eventos.Rows.Count - 1
            ' The total shown is the last index, so ten events display "Procesando 0 de 9" through
            ' "Procesando 9 de 9"; DoEvents lets the label repaint during the loop.
            Label4.Text = "Procesando " & y.ToString & " de " & tablero_log_eventos.Rows.Count - 1
            System.Windows.Forms.Application.DoEvents()

            enviomanual = True
            strsql = "select * from log_comentarios_alarmas where cod_evento = '" & SqlText(tablero_log_eventos.Rows(y).Item("cod_evento").ToString()) & "'"
            ' The table is emptied before each reuse so the row count reflects only the current
            ' lookup, not rows left over from the previous event or query.
            tablero_detail_sim.Clear()
            OpenRS(tablero_detail_sim, strsql)
            If tablero_detail_sim.Rows.Count > 0 Then
                enviomanual = False
            End If
            strsql = "select * from log_comentarios_llamadas where cod_evento = '" & SqlText(tablero_log_eventos.Rows(y).Item("cod_evento").ToString()) & "'"
            tablero_detail_sim.Clear()
            OpenRS(tablero_detail_sim, strsql)
            If tablero_detail_sim.Rows.Count > 0 Then
                enviomanual = False
            End If
            ' An event is appended to TextBox1 as "group-account event" only when neither comment
            ' table returned a row for it.
            If enviomanual = True Then
                TextBox1.Text = TextBox1.Text & vbCrLf & tablero_log_eventos.Rows(y).Item("cod_grupo").ToString() & "-" & tablero_log_eventos.Rows(y).Item("cod_cuenta").ToString() & " " & tablero_log_eventos.Rows(y).Item("cod_evento").ToString()
            End If

        Next
    End Sub


End Class
