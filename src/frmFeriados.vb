' A form for maintaining yearly holidays, each stored as a day, a month and a description in the
' feriados table. Load sets up the grid and calls actualizar, which refills the grid from the
' table. Clicking a row highlights it and copies its values into fecha, txtID and txtDescripcion.
' Button3 inserts a holiday from the picker's day and month, and Button2 deletes the row whose ID
' is in txtID. Both then reset txtID to "0" and call actualizar again.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports MySql.Data.MySqlClient
Public Class frmFeriados

    Private Sub frmFeriados_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        iniTabla(detalle, "ID,DIA,MES,DESCRIPCION", "1,40,40,150", "F,T,T,T")
        ' With programmatic sort mode, clicking a header does not re-sort the grid, so rows keep
        ' the query's month-then-day order.
        detalle.Columns(1).SortMode = DataGridViewColumnSortMode.Programmatic
        detalle.Columns(2).SortMode = DataGridViewColumnSortMode.Programmatic

        detalle.Columns(3).SortMode = DataGridViewColumnSortMode.Programmatic
        detalle.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        detalle.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        detalle.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        detalle.Columns(3).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill


        actualizar()
    End Sub
    Public Sub actualizar()
        Dim dt As DataTable = New DataTable
        ' Sorting by mes and then dia puts the rows in calendar order, so 25/5 comes before 9/7.
        strsql = "select id,dia,mes,descripcion from feriados order by mes, dia"
        dt.Clear()

        ' If OpenRS throws, the error is swallowed and dt stays empty, so the grid is simply left
        ' cleared.
        Try
            OpenRS(dt, strsql)
        Catch ex As Exception

        End Try
        detalle.Rows.Clear()
        If (dt.Rows.Count > 0) Then
            For i As Integer = 0 To dt.Rows.Count - 1
                ' Values are added in the column order set in Load: ID, dia, mes, descripcion.
                detalle.Rows.Add(dt.Rows(i)("ID").ToString, dt.Rows(i)("dia").ToString, dt.Rows(i)("MES").ToString, dt.Rows(i)("descripcion").ToString)
            Next
        End If

    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub detalle_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles detalle.CellContentClick
        ' A value of -1 marks that there is no current cell, and the check further down relies on
        ' it.
        Dim fila As Integer = -1
        Try
            fila = detalle.CurrentCell.RowIndex
        Catch ex As Exception

        End Try

        With Me.detalle
            For i As Integer = 0 To .RowCount - 1

                ' Coloring starts at column 1, so the ID column is never recolored.
                For c As Integer = 1 To .ColumnCount - 1

                    If i = fila Then

                        .Item(c, i).Style.BackColor = System.Drawing.Color.LightGreen

                    Else

                        .Item(c, i).Style.BackColor = System.Drawing.Color.White
                    End If

                Next
            Next

            If fila > -1 Then
                Dim dia, mes, ano As Integer

                dia = Val(detalle.Item(1, fila).Value.ToString.Trim)
                mes = Val(detalle.Item(2, fila).Value.ToString.Trim)
                ano = Now.Year
                ' The date string is built with the day first and the current year, for example
                ' day 9 and month 7 give "9/7/<year>", so parsing follows the culture's date
                ' order.
                fecha.Value = DateTime.Parse(dia.ToString + "/" + mes.ToString + "/" + ano.ToString)
                txtID.Text = detalle.Item(0, fila).Value.ToString.Trim
                txtDescripcion.Text = detalle.Item(3, fila).Value.ToString.Trim
            End If
        End With

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim result As Integer
        txtID.Text = 0
        Try

            ' Only the day and month are stored, which makes the holiday repeat every year.
            ' Backslashes and single quotes are escaped before the description is embedded in the
            ' SQL literal.
            result = WebService.ejecutaGenerico("insert into feriados (dia,mes,descripcion) values (" & fecha.Value.Day.ToString & "," & fecha.Value.Month.ToString & _
                                                        ",'" & txtDescripcion.Text.Replace("\", "\\").Replace("'", "''") & "')")
            If result < 0 Then
                MsgBox("Hubo un error al grabar", MsgBoxStyle.Critical)
            End If

        Catch
            MsgBox("Hubo un error al grabar", MsgBoxStyle.Critical)
        End Try
        txtID.Text = "0"
        actualizar()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim result As Integer
        ' Val returns 0 for empty or non-numeric text, so a row must have been clicked first.
        If Val(txtID.Text) > 0 Then
            Try
                ' Passing the ID through CLng(Val(...)) means only a number goes into the SQL.
                result = WebService.ejecutaGenerico("delete from feriados where id = " & CLng(Val(txtID.Text)).ToString)
                If result < 0 Then
                    MsgBox("Hubo un error al grabar", MsgBoxStyle.Critical)
                End If

            Catch
                MsgBox("Hubo un error al grabar", MsgBoxStyle.Critical)
            End Try
        Else
            MsgBox("Debe seleccionar un día")
        End If

        txtID.Text = "0"
        actualizar()
    End Sub
End Class
