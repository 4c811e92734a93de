' Search form for accounts: typing in txtBuscar restarts timerBusqueda, and when the timer fires
' the checked Criterio radio button and the typed text are sent to WebService.busquedaGenerica,
' whose data and labels are bound to tablaResultados. Double-clicking a result row splits its
' first cell on the hyphen into group and account, writes them into frmAltadeCuentas, fires that
' form's account lost-focus logic and hides this form. Load and FormClosed both set the same
' three-column grid layout, and each search rebuilds the columns from the returned data and
' restyles them.
Option Strict Off
Option Explicit On
Imports System.Data.Odbc
Friend Class frmBusqueda
    Inherits System.Windows.Forms.Form

    Private Sub frmBusqueda_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Try
            ' Builds an empty three-column grid with the header style used throughout the form.
            ' Any exception here is swallowed so the rest of Load still runs.
            With tablaResultados
                .ColumnCount = 3
                .RowTemplate.Height = 17

                .Columns.Item(0).Width = 110
                .Columns.Item(1).Width = 200
                .Columns.Item(2).Width = 200

                .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .ColumnHeadersDefaultCellStyle.Font = New Font("Verdana", 8, FontStyle.Bold)
                .ColumnHeadersDefaultCellStyle.BackColor = Color.Gray
                .ColumnHeadersDefaultCellStyle.ForeColor = Color.LightYellow
                .ColumnHeadersHeight = 17

                .DefaultCellStyle.Font = New Font("Verdana", 8, FontStyle.Regular)

                .Columns.Item(0).HeaderText = "CUENTA"
                .Columns.Item(1).HeaderText = "APELLIDO, NOMBRE"
                .Columns.Item(2).HeaderText = "DOMICILIO"

                .Columns.Item(0).SortMode = DataGridViewColumnSortMode.Programmatic
                .Columns.Item(1).SortMode = DataGridViewColumnSortMode.Programmatic
                .Columns.Item(2).SortMode = DataGridViewColumnSortMode.Programmatic
            End With
        Catch
        End Try

        ' Criterio7 is offered only when Minorista_loged is blank or equals one of the two listed
        ' codes; for every other value that option stays hidden.
        If Minorista_loged.Trim = "" Or Minorista_loged = "RON" Or Minorista_loged = "CMC" Then
            Criterio7.Visible = True
        Else
            Criterio7.Visible = False
        End If
        Me.Text = "Busqueda"
        lbl.Text = "Grupo-Cuenta"

        Frame3.Text = "Criterio"

        Criterio0.Text = "Grupo-cuenta"
        Criterio1.Text = "Apellido"
        Criterio2.Text = "Domicilio"
        Criterio3.Text = "Clave"

    End Sub

    Private Sub frmBusqueda_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        txtBuscar.Text = ""

        Try
            ' Resets the grid to one row and the Load layout when the form closes. Any exception
            ' is swallowed, so closing always proceeds.
            With tablaResultados
                .RowCount = 1
                .ColumnCount = 3

                .Columns.Item(0).HeaderText = "CUENTA"
                .Columns.Item(1).HeaderText = "APELLIDO, NOMBRE"
                .Columns.Item(2).HeaderText = "DOMICILIO"

                .Columns.Item(0).SortMode = DataGridViewColumnSortMode.Programmatic
                .Columns.Item(1).SortMode = DataGridViewColumnSortMode.Programmatic
                .Columns.Item(2).SortMode = DataGridViewColumnSortMode.Programmatic

                .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .ColumnHeadersDefaultCellStyle.Font = New Font("Verdana", 8, FontStyle.Bold)
                .ColumnHeadersDefaultCellStyle.BackColor = Color.Gray
                .ColumnHeadersDefaultCellStyle.ForeColor = Color.LightYellow
                .ColumnHeadersHeight = 17

                .RowTemplate.Height = 17
            End With
        Catch
        End Try
    End Sub

    Private Sub tablaResultados_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tablaResultados.DoubleClick
        Dim cuenta_normal As String

        Try
            ' Reads column 0 of the current row. If there is no current cell or its value is
            ' Nothing, the exception ends the handler without hiding the form.
            cuenta_normal = tablaResultados.Item(0, tablaResultados.CurrentCell.RowIndex).Value.ToString.Trim
        Catch
            Exit Sub
        End Try

        If cuenta_normal <> "" Then
            ' The account is expected as group-hyphen-code, e.g. "12-345" gives "12" for cmbGrupo
            ' and "345" for txtCodCuenta.
            Dim array() As String = cuenta_normal.Split("-")
            frmAltadeCuentas.cmbGrupo.Text = array(0)
            frmAltadeCuentas.txtCodCuenta.Text = array(1)
            ' Calling the other form's lost-focus handler lets it act on the newly set group and
            ' code as if the user had left the field.
            frmAltadeCuentas.txtCodCuenta_LostFocus(sender, e)
        End If
        ' Hide keeps this form's instance, so its last text and results are still there when it is
        ' shown again.
        Me.Hide()

    End Sub

    Private Sub tablaResultados_MouseMoveEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles tablaResultados.MouseMove
        Try
            tablaResultados.ClearSelection()
            ' Highlights the row under the pointer. When HitTest falls outside any row, Rows
            ' throws and the catch leaves the selection cleared.
            tablaResultados.Rows(Me.tablaResultados.HitTest(eventArgs.X, eventArgs.Y).RowIndex).Selected = True
        Catch
        End Try
    End Sub

    Private Sub txtBuscar_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBuscar.TextChanged
        ' Toggling Enabled off and on restarts the interval on each keystroke, so the search runs
        ' only after typing pauses for a full timer interval.
        timerBusqueda.Enabled = False
        timerBusqueda.Enabled = True
    End Sub

    ''' <summary>
    ''' Handling MouseDown, MouseUp and MouseClick all checks the button and copies its caption into
    ''' lbl, which names the active criterion. The handlers below do the same for Criterio1 to
    ''' Criterio7.
    ''' </summary>
    Private Sub Criterio0_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Criterio0.MouseClick, Criterio0.MouseDown, Criterio0.MouseUp
        Criterio0.Checked = True
        lbl.Text = Criterio0.Text
    End Sub

    Private Sub Criterio1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Criterio1.MouseClick, Criterio1.MouseDown, Criterio1.MouseUp
        Criterio1.Checked = True
        lbl.Text = Criterio1.Text
    End Sub

    Private Sub Criterio2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Criterio2.MouseClick, Criterio2.MouseDown, Criterio2.MouseUp
        Criterio2.Checked = True
        lbl.Text = Criterio2.Text
    End Sub

    Private Sub Criterio3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Criterio3.MouseClick, Criterio3.MouseDown, Criterio3.MouseUp
        Criterio3.Checked = True
        lbl.Text = Criterio3.Text
    End Sub

    Private Sub Criterio4_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Criterio4.MouseClick, Criterio4.MouseDown, Criterio4.MouseUp
        Criterio4.Checked = True
        lbl.Text = Criterio4.Text
    End Sub

    Private Sub Criterio5_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Criterio5.MouseClick, Criterio5.MouseDown, Criterio5.MouseUp
        Criterio5.Checked = True
        lbl.Text = Criterio5.Text
    End Sub

    Private Sub Criterio6_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Criterio6.MouseClick, Criterio6.MouseDown, Criterio6.MouseUp
        Criterio6.Checked = True
        lbl.Text = Criterio6.Text
    End Sub

    Private Sub Criterio7_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Criterio7.MouseClick, Criterio7.MouseDown, Criterio7.MouseUp
        Criterio7.Checked = True
        lbl.Text = Criterio7.Text
    End Sub

    Private Sub timerBusqueda_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerBusqueda.Tick
        ' Disabling first makes each pause in typing produce exactly one search.
        timerBusqueda.Enabled = False
        CODigo_MINORISTA = Minorista_loged

        ' Stays -1 when no search should run, which clears the grid below.
        Dim criterio As Integer = -1


        ' Group-account search runs when the text has a hyphen followed by at least two
        ' characters, or has no hyphen and is longer than two characters.
        If Criterio0.Checked = True Then

            Dim busca As Boolean = False

            Dim valido As Boolean = False
            valido = InStr(txtBuscar.Text, "-") > 0

            Dim tiene_guion As Boolean = valido
            If valido = False Then
                If txtBuscar.Text.Length > 2 Then
                    valido = True
                End If
            End If


            If valido = True Then
                busca = True
                If tiene_guion Then
                    ' Counts the characters after the first hyphen. For "12-345", InStr gives 3
                    ' and Right takes 6-3=3 characters, "345", so the search runs. For "12-3" only
                    ' one character follows and criterio stays -1.
                    busca = (Len(Microsoft.VisualBasic.Right(txtBuscar.Text, Len(txtBuscar.Text) - InStr(txtBuscar.Text, "-"))) >= 2)
                End If
                If busca Then
                    criterio = 0
                End If
            End If

        ElseIf Criterio1.Checked = True Then
            criterio = 1
        ElseIf Criterio2.Checked = True Then
            criterio = 2
        ElseIf Criterio3.Checked = True Then
            criterio = 3
        ElseIf Criterio4.Checked = True Then
            criterio = 4
        ElseIf Criterio5.Checked = True Then
            criterio = 5
        ElseIf Criterio6.Checked = True Then
            criterio = 6
        ElseIf Criterio7.Checked = True Then
            criterio = 7
        End If

        ' Every criterion except 0 needs at least three typed characters. Criterion 0 is exempt
        ' because its length rules were applied above, so "1-23" still searches.
        If criterio > 0 Then
            If Len(txtBuscar.Text) < 3 Then
                criterio = -1
            End If
        End If

        If criterio > -1 Then

            With tablaResultados
                ' Removing the columns lets the grid generate new ones from the returned data
                ' source. The header lines below then require at least three data columns and
                ' three labels in rotulos.
                .Columns.Clear()

                Dim resultado As Admin_Web.Object_Busqueda
                resultado = New Admin_Web.Object_Busqueda
                ' Passes the criterion number, OP_sql_gr, OP_sql_mi and the raw text. The result's
                ' datos is bound as the grid source and its rotulos supply the headers.
                resultado = WebService.busquedaGenerica(criterio, OP_sql_gr, OP_sql_mi, txtBuscar.Text)

                tablaResultados.DataSource = resultado.datos
                tablaResultados.Columns.Item(0).HeaderText = resultado.rotulos(0)
                tablaResultados.Columns.Item(1).HeaderText = resultado.rotulos(1)
                tablaResultados.Columns.Item(2).HeaderText = resultado.rotulos(2)

                .Columns.Item(0).SortMode = DataGridViewColumnSortMode.Programmatic
                .Columns.Item(1).SortMode = DataGridViewColumnSortMode.Programmatic
                .Columns.Item(2).SortMode = DataGridViewColumnSortMode.Programmatic

                .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .ColumnHeadersDefaultCellStyle.Font = New Font("Verdana", 8, FontStyle.Bold)
                .ColumnHeadersDefaultCellStyle.BackColor = Color.Gray
                .ColumnHeadersDefaultCellStyle.ForeColor = Color.LightYellow

                ' Centers the first column, which holds the group-account value that the
                ' double-click handler splits.
                .Columns.Item(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                .Columns.Item(0).Width = 80
                .Columns.Item(1).Width = 190
                ' The third column fills whatever width remains after the fixed 80 and 190 pixel
                ' columns.
                .Columns.Item(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                .ColumnHeadersHeight = 17
                .RowTemplate.Height = 17
            End With
        Else
            ' Unbinding the source empties the grid, so results from an earlier search never
            ' remain beside text that no longer qualifies.
            tablaResultados.DataSource = Nothing
        End If
    End Sub


    Private Sub tablaResultados_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles tablaResultados.CellContentClick

    End Sub
End Class
