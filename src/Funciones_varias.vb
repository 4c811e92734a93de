''' <summary>
''' Helpers for Windows Forms screens: filling a combo box from a string array, selecting a text
''' box's content, looking up a group code by name in the database, and cleaning and checking phone
''' numbers. The group lookup builds its query in the shared strsql variable and passes it to
''' OpenRS, which fills a DataTable. The two phone routines scan the input one character at a time
''' with 1-based Mid and keep only allowed characters.
''' </summary>
Module Funciones_varias

    ''' <summary>
    ''' An array with fewer than two entries disables the box and adds nothing, so SelectedIndex = 0
    ''' then throws and the outer Catch leaves the list empty with no selection.
    ''' </summary>
    Public Sub LlenaCombo_obj(ByVal cmb As ComboBox, ByVal contenido() As String)
        cmb.Items.Clear()
        Try
            If contenido.Length < 2 Then
                cmb.Enabled = False
            Else
                cmb.Enabled = True
                For x As Integer = 0 To contenido.Length - 1
                    Try

                        cmb.Items.Add(contenido(x))

                    Catch
                    End Try

                Next
            End If
            cmb.SelectedIndex = 0
        Catch

        End Try
    End Sub

    Public Sub SelTXT(ByVal Ctrl As System.Windows.Forms.TextBox)
        Ctrl.SelectAll()
    End Sub

    Public Function ConsultarCod_Grupo(ByVal nombre As String) As String
        Dim dt As New DataTable
        ' "000" is what callers get when no group has this name.
        ConsultarCod_Grupo = "000"
        ' A Nothing name becomes an empty string, and EscapeString escapes quotes so the name
        ' stays inside the SQL literal.
        strsql = "select cod_grupo from grupos where nombre='" & Global.MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(nombre, "")) & "'"
        OpenRS(dt, strsql)
        If dt.Rows.Count > 0 Then
            ConsultarCod_Grupo = dt.Rows(0)("cod_grupo").ToString
        End If

    End Function

    Public Function valida_telefono(ByVal telefono As String) As String
        Dim aux_tel As String = ""
        Dim validos As String = "0123456789() -"


        ' Example: "(011) 4555-12ab" keeps everything but "ab", giving "(011) 4555-12".
        For j = 1 To telefono.Length

            If InStr(validos, Mid(telefono, j, 1)) > 0 Then

                aux_tel = aux_tel + Mid(telefono, j, 1)

            End If
        Next j
        valida_telefono = aux_tel
    End Function


    Public Function numero_DDN(ByVal telefono As String) As Boolean
        Dim aux_tel As String = ""
        Dim agregado As Boolean = False
        Dim validos As String = "0123456789"

        For j = 1 To telefono.Length

            If InStr(validos, Mid(telefono, j, 1)) > 0 Then

                aux_tel = aux_tel + Mid(telefono, j, 1)
            End If

        Next j

        aux_tel = aux_tel.Trim()
        ' Only digits count here: "011 4555-1234" gives 11 digits starting with 0, so True; "11
        ' 4555-1234" gives 10 digits, also True.
        If aux_tel.StartsWith("0") Then
            If aux_tel.Length = 11 Then
                Return True
            End If
        Else
            If aux_tel.Length = 10 Then
                Return True
            End If
        End If

        Return False
    End Function
End Module
