Imports MySql.Data.MySqlClient

''' <summary>
''' Login form: a successful check sets the shared OK flag, operator name and code, records the
''' switch in login history, then hides rather than closes the form.
''' </summary>
Public Class frmSesion
    ''' <summary>
    ''' Operator code that was active before this login, kept so the logout row names the previous
    ''' operator.
    ''' </summary>
    Dim lastopcode As String
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim TestTableLogin As New DataTable

        ' Any failure in the query, the code conversion or the inserts jumps to Err_DBClick, which
        ' shows the error and leaves the form visible.
        On Error GoTo Err_DBClick

        strsql = "select ape_operador,nom_operador,cod_operador from n_operadores where username='" & MySqlHelper.EscapeString(txtUsername.Text) & "' and clave='" & MySqlHelper.EscapeString(txtPassword.Text) & "'"
        OpenRS(TestTableLogin, strsql)
        ' No matching row means a wrong username or password, so focus returns to the password and
        ' no shared state changes.
        If TestTableLogin.Rows.Count < 1 Then
            MsgBox("Contraseña inválida  o el nombre de usuario no existe, intentelo nuevamente", MsgBoxStyle.Exclamation, "Login")
            txtPassword.Focus()
            Exit Sub
        End If

        OK = True
        ' Captured before OPcode is overwritten below.
        lastopcode = CStr(OPcode)
        OPname = TestTableLogin.Rows(0).Item("nom_operador").ToString & ", " & TestTableLogin.Rows(0).Item("ape_operador").ToString
        OPcode = CInt(TestTableLogin.Rows(0).Item("cod_operador").ToString)

        '*** insert into login history
        strsql = "insert into login_history(datetime,app,cod_operador,out_in) values (now(),'ADMIN'," & lastopcode & ",'out')"
        mysql_execute(strsql)

        strsql = "insert into login_history(datetime,app,cod_operador,out_in) values (now(),'ADMIN'," & CStr(OPcode) & ",'in')"
        mysql_execute(strsql)
        '-----------hide the window
        Me.Hide()

        Exit Sub
Err_DBClick:
        MsgBox("No se puede conectar debido al siguiente Error " & vbCr & vbCr & " Nº: " & Str(Err.Number) & vbCr & " Descripción: " & Err.Description & vbCr & vbCr & " Compruebe sus conexiones de red.", MsgBoxStyle.Critical, Nothing)
        Exit Sub


    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Cancel clears OK so that no login is reported.
        OK = False
        Me.Hide()
    End Sub

    Private Sub frmSesion_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.GotFocus
        ' Clears the credentials each time the form regains focus, so a reshown form starts blank.
        txtUsername.Text = ""
        txtPassword.Text = ""
        txtUsername.Focus()
    End Sub

    Private Sub frmSesion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtUsername.Text = ""
        txtPassword.Text = ""
    End Sub
End Class
