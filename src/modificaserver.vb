''' <summary>
''' Writes the database connection settings typed into this form to db.ini as a single line
''' encrypted by frmMain.SimpleCrypt. The new values take effect only after a restart. Button2 hides
''' the form rather than closing it, so the typed values remain for the next time it is shown.
''' </summary>
Public Class modificaserver
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim linea As String
        Try
            ' A ";" inside a value would shift every later field of the file: such a value is not saved.
            If InStr(server.Text & port.Text & user.Text & password.Text & database.Text & server2.Text & server3.Text & txtCodMinorista.Text, ";") > 0 Then
                MsgBox("Los datos no pueden contener "";""", MsgBoxStyle.Exclamation, "ADVERTENCIA")
                Exit Sub
            End If

            ' Output mode replaces any existing db.ini, and the relative path resolves against the
            ' current working directory.
            FileOpen(1, ".\db.ini", OpenMode.Output)
            ' Eight fields in a fixed order, each followed by ";", then a line break, all
            ' encrypted together.
            linea = server.Text & ";" & port.Text & ";" & user.Text & ";" & password.Text & ";" & database.Text & ";" & server2.Text & ";" & server3.Text & ";" & txtCodMinorista.Text & ";" & vbNewLine
            PrintLine(1, frmMain.SimpleCrypt(linea))
            FileClose(1)
            MsgBox("Grabación exitosa!" & vbNewLine & "Reinicie la aplicación para que tome los cambios.")

        Catch ex As Exception
            MsgBox("Error al guardar la configuración " & ex.Message, MsgBoxStyle.Critical, "No se pudo abrir el archivo de configuración")
            ' Closes file number 1 if FileOpen succeeded before the failure; the empty Catch
            ' absorbs the error when it was never opened.
            Try
                FileClose(1)
            Catch ex2 As Exception
            End Try
        End Try
    End Sub

    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub

    Private Sub modificaserver_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
