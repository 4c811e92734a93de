Imports System.Security.Cryptography
Imports System.IO
Imports MySql.Data.MySqlClient
Imports Microsoft.Win32
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports System.Net
Imports System.Data
Imports ZalteTix.Admin_Web


Module Module1
    Public saltear_llave As Boolean
    Public modificado As Boolean
    Public estaba_en_disponible As Boolean
    Public OPcode As Integer
    Public dias_historico As Integer

    Public OPname As String
    Public OP_sql_gr As String
    Public razon_social_cambiada As Boolean
    Public OP_sql_mi As String
    Public op_sql_solo_lectura As Boolean
    Public op_mayorista As Boolean
    Public lengua As String

    Public Minorista As String
    Public C_minorista As String
    Public Codigo_grupo As String
    Public codminorista As String
    Public derechos As Integer
    Public flag_minorista As Boolean
    Public flag_actualizando As Boolean
    Public mysql As MySqlConnection
    Public mysql2 As MySqlConnection
    Public coordenadas_modificadas As Boolean

    Public login As New Object_Login
    Public precarga As New Object_Precarga
    Public WebService As New Admin
    Public tab As DataTable
    Public tab2 As DataTable
    Public mad As MySqlDataAdapter
    Public mad2 As MySqlDataAdapter

    Public lector As MySqlDataReader
    Public CODigo_MINORISTA As String
    Public ultima As String
    Public conectado_a_SRV As Integer
    Public MYSQL_HOST As String
    Public MYSQL_HOST2 As String
    Public MYSQL_HOST3 As String
    Public MYSQL_PORT As String
    Public MYSQL_USER As String
    Public MYSQL_PASS As String
    Public MYSQL_DB As String
    Public SQL As String
    Public Minorista_loged As String
    Public minorista_horarios As Boolean
    Public Versión As String
    Public NivelRequeridoMinimo As Integer
    Public grupox As String
    Public cuentax As String
    Public fechax As String
    Public strsql As String
    Public habilitado As Integer
    Public minorista_actual As String
    Public l As Long
    Public relleno As String
    Public random As String
    Public hkestado As String
    Public conexion As String
    Public buffer As String
    Public OK As Boolean
    Public nota_seleccionada As String

    Public gmap1 As String
    Public gmap2 As String

    'declara la función del HK
    Declare Ansi Function HARDkey Lib "hkey-w32.dll" ( _
        ByVal buf As String) As Long

    Public bufferhk, rando, rellenohk, hkestadohk, conexionhk As String
    Public lhk As Long

    'tabla de substituciones
    Public sBox1() As Integer = {&H85, &HB7, &H69, &H4F, &HD, &H8A, &H4D, &H5D, &H65, &HBB, _
                                 &H6B, &H43, &H99, &HE6, &H8, &H82, &HB5, &HAB, &HF9, &HF0, _
                                 &H89, &HB, &H9D, &HD4, &H25, &H35, &H39, &H1A, &H16, &HAE, _
                                 &HEF, &HB4, &HA5, &H9C, &HC1, &H1E, &H2D, &H59, &H15, &HE7, _
                                 &HD5, &H54, &H6, &H7A, &HE5, &H49, &H24, &HC6, &H20, &H42, _
                                 &H5F, &H71, &H51, &HE9, &HA3, &HEB, &H10, &H5B, &HB9, &H3B, _
                                 &H3A, &H1, &HBD, &HD2, &HC5, &H3E, &H7F, &HCF, &HA1, &H8D, _
                                 &H23, &HAD, &H0, &H92, &H14, &H1D, &H3C, &HFF, &H22, &H47, _
                                 &H2C, &H61, &H12, &H75, &H55, &HB8, &H37, &HA, &H28, &H76, _
                                 &H45, &H63, &HF1, &HF4, &H9B, &HF2, &H50, &H30, &H97, &H18, _
                                 &HDD, &H9F, &H46, &H4A, &H58, &HFB, &H19, &HD0, &HCD, &HC7, _
                                 &HC3, &HEE, &H38, &HC0, &HFD, &H5C, &H6C, &H4E, &HA7, &H73, _
                                 &H74, &HA8, &H4C, &HD9, &H1C, &H6D, &HE3, &H3, &H48, &HDF, _
                                 &HD1, &HC4, &HB1, &HE, &H5E, &H44, &HF5, &HE2, &H84, &HEA, _
                                 &HF, &H91, &H34, &HA4, &H8E, &H52, &H2B, &HBC, &H53, &H77, _
                                 &H72, &H93, &H96, &H2E, &H5, &H4, &H90, &H60, &H3D, &H6A, _
                                 &H21, &HA9, &HA0, &HE1, &H7B, &HB2, &H26, &HAC, &H70, &HF8, _
                                 &H81, &HF7, &H31, &HFE, &H7D, &HDE, &H40, &H9A, &H78, &H8F, _
                                 &H88, &HBE, &H64, &H8B, &HA2, &HCE, &H2, &H1B, &H68, &H17, _
                                 &H8C, &HCC, &HB0, &HFA, &HDB, &H66, &H95, &HAF, &HCB, &HC9, _
                                 &H7C, &HCA, &H36, &H9E, &H62, &H87, &H56, &HD3, &H1F, &H3F, _
                                 &H27, &HBF, &HED, &H86, &H80, &HC2, &HB6, &HEC, &H98, &H33, _
                                 &H4B, &HFC, &HBA, &H2A, &HC8, &H94, &HD7, &HE4, &H57, &H67, _
                                 &H11, &HD8, &H7E, &HE8, &H6E, &HD6, &H41, &HDA, &HE0, &HB3, _
                                 &HC, &H79, &H5A, &H13, &HF3, &HF6, &HAA, &H32, &H2F, &H9, _
                                 &H7, &HA6, &H29, &H6F, &HDC, &H83}

    Public sBox2() As Integer = {&H5, &H27, &HC1, &H17, &H69, &H9A, &H63, &HFB, _
                                 &H65, &HFC, &H6F, &H51, &H4D, &H57, &H89, &H4A, _
                                 &H25, &H9, &H8D, &HE9, &H35, &HD6, &H33, &HDF, _
                                 &HDD, &H46, &H99, &H49, &HC9, &HF0, &H77, &H71, _
                                 &HE5, &H53, &H13, &H2, &H41, &H6B, &H1, &HBE, _
                                 &H7D, &H20, &H7F, &HB5, &H55, &H9B, &H1C, &HD0, _
                                 &H2C, &H7E, &H23, &HBC, &HD1, &H12, &H29, &HF9, _
                                 &H28, &HAF, &H18, &H50, &H95, &HC3, &H8, &H5B, _
                                 &H85, &H0, &H3E, &H5F, &H34, &HB4, &H38, &H3F, _
                                 &H3A, &H2E, &H1E, &HA5, &HA1, &H74, &HB3, &HBD, _
                                 &H36, &H9F, &H83, &HBB, &H4C, &HFA, &H4F, &HCB, _
                                 &HAD, &HCC, &H32, &H52, &H22, &H7B, &H4, &H98, _
                                 &H4B, &H6, &H67, &HAA, &H79, &H64, &H1F, &H9D, _
                                 &H3B, &HEA, &H4E, &HE8, &H2B, &H48, &HD5, &HCA, _
                                 &H6C, &HD8, &HD, &H88, &H5A, &HE2, &HEB, &HA, _
                                 &H40, &HD2, &HF3, &HF2, &HCD, &HD9, &H7C, &H78, _
                                 &H2A, &H8F, &HDB, &HC6, &H56, &H8E, &HB7, &H90, _
                                 &HFD, &HA3, &HAB, &HF7, &HED, &H16, &H82, &H72, _
                                 &H70, &H93, &H97, &H62, &HB9, &H68, &H54, &HA6, _
                                 &H60, &HC5, &HEF, &H5D, &HF5, &HB, &H6E, &HF6, _
                                 &H3C, &H19, &H9C, &H14, &H8C, &HC, &HC7, &H91, _
                                 &H6D, &HFE, &H7, &HB2, &H5C, &H24, &H6A, &HA8, _
                                 &H87, &HEC, &H37, &HD4, &H84, &H86, &HF1, &HDC, _
                                 &HA4, &HB0, &HD3, &HE6, &H8A, &H7A, &HAC, &HC2, _
                                 &H1A, &H11, &HA0, &HBF, &H96, &H21, &HE1, &HC8, _
                                 &HB8, &H76, &HCF, &HEE, &H92, &H43, &H39, &HF4, _
                                 &H9E, &H75, &HC4, &H47, &HA2, &HE, &H61, &HE7, _
                                 &HCE, &H1B, &HAE, &HB6, &H59, &H58, &H73, &H66, _
                                 &H3D, &H44, &HE0, &H2D, &H26, &H45, &H8B, &HBA, _
                                 &HDA, &H2F, &H80, &H10, &HDE, &HFF, &H15, &H3, _
                                 &H42, &HF, &H1D, &HA9, &HE3, &H5E, &H81, &HD7, _
                                 &HB1, &H94, &HE4, &H31, &HF8, &HA7, &H30, &HC0}

    Public passwordHK As String = "HARDKEY_PASSWORD"


    Private Sub Initbufferhk()
        Randomize()

        rellenohk = Space(200)

        bufferhk = ""
        'inicializa un buffer de 10 caracteres aleatorios
        For i = 1 To 10
            bufferhk += Chr(Int(Rnd() * 255 + 1))
        Next i
    End Sub


    'Llamada al HK
    Public Sub Iniciarconexion_Click()
        'LLAMADA 4
        'esta llamada siempre funciona
        '
        'devuelve:
        '10 caracteres aleatorios din¿micos, luego vienen:
        'numero de puerto de conexion asignado
        '"-"
        'Prot. Flag
        'Error Flag
        'status
        'length
        'connstatus
        'connrequest
        'elapsed
        'resptfulllen
        'resptoutlen
        'resptbuff
        '
        '
        Initbufferhk()

        bufferhk += " 00000000 02319 07271 0009 00000 00001 00000 00000 00000 00000 00000 00000"

        'rellena con espacios
        bufferhk += rellenohk

        'encripta el buffer

        bufferhk = EncriptaString(bufferhk, passwordHK)

        'envia la llave a la aplicacion externa 'hkey-w32.dll'
        ' 
        'al enviar la variable al comando externo, modifica la variable
        'que le pasamos
        'esta vuelve a nosotros DEVUELTA con el mensaje de estado de la aplicacion
        lhk = HARDkey(bufferhk)

        Initbufferhk()

        'guarda una copia
        rando = bufferhk

        'completa el mensaje que recibir¿ la llamada 12
        '"00000000"      'numero de puerto de conexion (aún no asignado, reservado)
        '"-"             'Prot.
        '"00000"         'los 5 digitos con el estado de la llamada
        '"00"            'llamada devuelta OK flag
        '"0"             'llamada devuelta Error flag

        bufferhk += " 00000000 02319 07271 0000 00 0"
        'rellena con espacios
        bufferhk += rellenohk

        'encripta el buffer y lo envia
        bufferhk = EncriptaString(bufferhk, passwordHK)
        lhk = HARDkey(bufferhk)

        'según la respuesta, descifra al receptor con la llave de respuesta
        bufferhk = DesencriptaString(bufferhk, passwordHK)

        'dispara la validacion del buffer
        'devuelve VERDADERO si el comando llego sano y salvo
        If ValidaString(bufferhk, rando) Then
            'asigna el numero de puerto de conexion actual
            'que se busca en los caracteres indicados
            conexionhk = Mid(bufferhk, 12, 8)
        Else
            conexionhk = "00000000"
        End If
    End Sub

    Public Function LeerCadena() As String
        Dim valor As String
        'LLAMADA 11
        'esta llamada siempre funciona
        '
        'devuelve:
        'numero de puerto de conexion asignado
        'Prot. Flag
        'Error Flag
        'status
        'length
        'connstatus
        'connrequest
        'elapsed
        'resptfulllen
        'resptoutlen
        'resptbuff
        '
        '
        Initbufferhk()

        rando = bufferhk
        'completa el buffer aleatorio con lo que necesita

        bufferhk += " " + conexionhk + " 02319 07271 0005 00044 00063"

        'rellena con espacios
        bufferhk += rellenohk

        'encripta el buffer
        bufferhk = EncriptaString(bufferhk, passwordHK)
        'envia la llave a la aplicacion externa 'hkey-w32.dll'
        ' 
        'al enviar la variable al comando externo, modifica la variable
        'que le pasamos
        'esta vuelve a nosotros DEVUELTA con el mensaje de estado de la aplicacion
        lhk = HARDkey(bufferhk)

        'según la respuesta, descifra al receptor con la llave de respuesta
        bufferhk = DesencriptaString(bufferhk, passwordHK)

        'dispara la validacion del buffer
        'devuelve VERDADERO si el comando llego sano y salvo
        If ValidaString(bufferhk, rando) Then
            valor = bufferhk
        Else
            valor = ""
        End If
        Return valor
    End Function

    Public Sub Finconexionhk_Click()
        'LLAMADA 2
        'esta llamada siempre funciona
        '
        'devuelve:
        'Prot. Flag
        'Error Flag
        'status
        'length
        'connstatus
        'connrequest
        'elapsed
        'resptfulllen
        'resptoutlen
        'resptbuff
        '
        '
        Initbufferhk()

        rando = bufferhk

        bufferhk += " " + conexionhk + " 00000 00000 0002 00"

        'rellena con espacios
        bufferhk += rellenohk

        'encripta el buffer
        bufferhk = EncriptaString(bufferhk, passwordHK)
        lhk = HARDkey(bufferhk)

        bufferhk = DesencriptaString(bufferhk, passwordHK)
        If ValidaString(bufferhk, rando) Then
        End If
    End Sub

    Public Function EncriptaString( _
        ByVal bufferhk As String, _
        ByVal password As String) As String

        Dim i As Integer
        Dim xorByte As Integer
        Dim valor As Integer
        ' 
        'inicializa el valor del vector de entrada
        'replica el utilizado por el programa
        xorByte = 0
        EncriptaString = ""
        For i = 0 To 199
            valor = Asc(Mid(bufferhk, i + 1, 1))
            If (valor < 0) Then
                valor = valor + 256
            End If
            valor = valor Xor sBox1(xorByte)
            'encripta el valor registrado en la contraseña (16 valores)
            For j = 0 To 15
                Dim pwd As Integer
                pwd = Asc(Mid(password, j + 1, 1))
                If (j Mod 2 = 1) Then
                    valor = valor Xor sBox1(sBox2(pwd))
                    valor = sBox2(valor)
                Else
                    valor = valor Xor sBox2(sBox1(pwd))
                    valor = sBox1(valor)
                End If
            Next
            valor = valor Xor sBox1(i)
            'aplica el recrutamiento al valor encriptado, para la siguiente llamada
            xorByte = valor
            EncriptaString = EncriptaString + Chr(valor)
        Next i
    End Function
    Public Function DesencriptaString( _
        ByVal bufferhk As String, _
        ByVal password As String) As String

        Dim i As Integer
        Dim xorByte As Integer
        Dim valor As Integer
        'inicializa el valor del vector de entrada
        'replica el utilizado por el programa
        xorByte = 0
        DesencriptaString = ""
        For i = 0 To 199
            valor = Asc(Mid(bufferhk, i + 1, 1))
            If (valor < 0) Then
                valor = valor + 256
            End If
            valor = valor Xor sBox1(xorByte)
            'encripta el valor registrado en la contraseña (16 valores)
            For j = 0 To 15
                Dim pwd As Integer
                pwd = Asc(Mid(password, j + 1, 1))
                If (j Mod 2 = 1) Then
                    valor = valor Xor sBox1(sBox2(pwd))
                    valor = sBox2(valor)
                Else
                    valor = valor Xor sBox2(sBox1(pwd))
                    valor = sBox1(valor)
                End If
            Next
            valor = valor Xor sBox1(i)
            'aplica el recrutamiento al valor encriptado, para la siguiente llamada
            xorByte = Asc(Mid(bufferhk, i + 1, 1))
            DesencriptaString = DesencriptaString + Chr(valor)
        Next i
    End Function

    Public Function ValidaString( _
        ByVal bufferhk As String, _
        ByVal rand As String) _
            As Boolean

        Dim bval As Boolean = False

        Try
            Dim i As Integer
            'decodifica la cadena de confirmación
            For i = 1 To 10
                'verifica que el caracter recibido en el decodificador aleatorio es correcto
                'recordemos que a medida que eso se cumple, el emisor modifica el siguiente
                'caracter de acuerdo al valor decodificado este
                Mid(bufferhk, i, 1) = Chr(sBox2(Asc(Mid(bufferhk, i, 1))))

            Next i

            bval = True
            'verifica que el rando coincida con el estado enviado al interlocutor
            'es decir valida el codigo aleatorio dinamico
            For i = 1 To 10
                If Mid(bufferhk, i, 1) <> Mid(rand, i, 1) Then
                    bval = False
                End If
            Next i

            If Mid(bufferhk, 11, 1) <> " " Then
                bval = False
            End If
            If Mid(bufferhk, 20, 1) <> " " Then
                bval = False
            End If
            If Mid(bufferhk, 26, 1) <> " " Then
                bval = False
            End If
            If Mid(bufferhk, 31, 1) <> "-" Then
                bval = False
            End If
            If Val(Mid(bufferhk, 21, 5)) <> 0 Then
                'No est¿ incluido en los códigos de retorno
                'y causa un ERROR GENERAL
                bval = False
            End If

            '
            'interpreta los códigos en un mensaje identificativo
            Dim status As String
            status = Mid(bufferhk, 21, 5)
            If status = "00000" Then hkestadohk = "El comando se completó con exito"
            If status = "00002" Then hkestadohk = "No se encontró protector"
            If status = "00004" Then hkestadohk = "Formato de cadena o parámetro incorrecto"
            If status = "00010" Then hkestadohk = "Número de conexión no válida"
            If status = "00011" Then hkestadohk = "Se superó límite de usuarios permitidos"
            If status = "00012" Then hkestadohk = "Módulo yá en uso por la aplicación"
            If status = "00013" Then hkestadohk = "Módulo no levantado por la aplicación"
            If status = "00020" Then hkestadohk = "No hay drivers HARDkey instalados"
            If status = "00021" Then hkestadohk = "Versión de drivers obsoleta"
            If status = "00022" Then hkestadohk = "No hay drivers SuperPro instalados"

        Catch ex As Exception
            MsgBox(" error al validar " & ex.ToString)
        End Try
        ValidaString = bval
    End Function

    Public Function ConvertAsciiToUnicode(ByVal asciiString As String) As String
        Return asciiString
    End Function

    Public Function valida_ascii(ByVal analiza As String) As String
        Return analiza
    End Function


    Public Sub actualizacion(ByVal param As Integer)
        If frmMain.Visible = False And param = 0 Or flag_actualizando Then Exit Sub
        flag_actualizando = True
        frmMain.actualiza_timer.Enabled = False

        Try
            Kill(".\*.$$$")
        Catch ex As FileNotFoundException
        Catch ex As Exception
            flag_actualizando = False
            Exit Sub
        End Try
        frmMain.Grupo_actualizacion.Visible = True
        Application.DoEvents()
        dias_historico = login.diasHistorico
        Dim actualizo As Boolean
        Dim descargo As Boolean
        descargo = False
        actualizo = False
        frmMain.rotulo_segunda_barra.Text = "Fase 2 de 4"
        System.Windows.Forms.Application.DoEvents()
        frmMain.segunda_barra.Value = 33
        frmMain.rotulo_primer_barra.Text = "Procesando Archivo "
        Dim version_nueva As String
        'descarga el archivo de actualizacion
        version_nueva = login.version_admin_nueva.Trim
        If Val(Mid(version_nueva, 1, 2) > My.Application.Info.Version.Major) Then
            descargo = True
        ElseIf Val(Mid(version_nueva, 1, 2) = My.Application.Info.Version.Major) Then

            If Val(Mid(version_nueva, 3, 2) > My.Application.Info.Version.Minor) Then
                descargo = True
            ElseIf Val(Mid(version_nueva, 3, 2) = My.Application.Info.Version.Minor) Then
                If Val(Mid(version_nueva, 5, 3) > My.Application.Info.Version.Revision) Then
                    descargo = True
                End If
            End If
        End If

        If descargo And login.tamanio_admin > 0 Then
            Try
                Kill(".\" & login.nombre_exe & "_")
            Catch
            End Try
            If DescargarArchivoFTP(login.nombre_exe, CStr(login.tamanio_admin)) = 1 Then actualizo = True Else actualizo = False
        End If

        frmMain.rotulo_segunda_barra.Text = "Fase 3 de 4"
        System.Windows.Forms.Application.DoEvents()
        frmMain.segunda_barra.Value = 66
        If actualizo Then
            version_nueva = login.version_admin_nueva
            If Val(Mid(version_nueva, 1, 2) > My.Application.Info.Version.Major) Then
                descargo = True
            ElseIf Val(Mid(version_nueva, 1, 2) = My.Application.Info.Version.Major) Then

                If Val(Mid(version_nueva, 3, 2) > My.Application.Info.Version.Minor) Then
                    descargo = True
                ElseIf Val(Mid(version_nueva, 3, 2) = My.Application.Info.Version.Minor) Then
                    If Val(Mid(version_nueva, 5, 3) > My.Application.Info.Version.Revision) Then
                        descargo = True
                    End If
                End If
            End If
            If descargo Then
                Try
                    Rename(".\" & login.nombre_exe, ".\" & login.nombre_exe & ".$$$")
                Catch
                End Try
                Try
                    Rename(".\" & login.nombre_exe & "_", ".\" & login.nombre_exe)
                Catch
                End Try
            End If

        End If
        frmMain.rotulo_segunda_barra.Text = "Fase 4 de 4"
        System.Windows.Forms.Application.DoEvents()
        frmMain.segunda_barra.Value = 100
        If actualizo Then
            If (MessageBox.Show("El software se ha actualizado, presione aceptar para cerrarlo.", "Software de Administración Evdavan", MessageBoxButtons.OK)) Then
                frmLogin.Close()
            End If

        End If
        gmap1 = login.gmap1
        gmap2 = login.gmap2
        frmMain.Grupo_actualizacion.Visible = False
        flag_actualizando = False
        If param = 1 Then frmLogin.Close()

    End Sub

    Public Function DescargarArchivoFTP(ByVal NombreArchivo As String, ByVal tamanio As String) As Integer
        Debug.Print(NombreArchivo & " " & tamanio)
        Dim Retorno As Integer = 0
        Dim conexionFTP As System.Net.FtpWebRequest

        Dim pathdestino As String

        pathdestino = ".\" & NombreArchivo & "_"
        Dim pathOrigenftp As String
        If MYSQL_HOST.StartsWith("192.168.0.2") Then

            pathOrigenftp = My.MySettings.Default.Ftp_Actualizacion_Local


        Else
            pathOrigenftp = My.MySettings.Default.Ftp_Actualizacion

        End If
        Dim uri As String
        uri = pathOrigenftp & NombreArchivo
        conexionFTP = CType(WebRequest.Create(uri), System.Net.FtpWebRequest)
        conexionFTP.Timeout = 30000
        conexionFTP.Credentials = New System.Net.NetworkCredential("<FTP_USER>", "<FTP_PASSWORD>")
        conexionFTP.KeepAlive = False
        conexionFTP.UseBinary = True
        conexionFTP.UsePassive = True
        conexionFTP.Method = System.Net.WebRequestMethods.Ftp.DownloadFile

        Try
            Debug.Print("Conectando a " & uri)
            'Establece conexion con el servidor FTP
            Using response As FtpWebResponse = CType(conexionFTP.GetResponse(), System.Net.FtpWebResponse)
                Debug.Print("Conectado")
                Using sourceStream = response.GetResponseStream
                    Debug.Print("maximo total " & conexionFTP.GetResponse.ContentLength.ToString)
                    'El actualizador deberá tener el mismo nombre que el programa
                    Using targetStream As New FileStream(pathdestino, FileMode.Create)
                        frmMain.primer_barra.Maximum = Val(tamanio)
                        Dim FTPTentativos As Integer = 0
                        Dim buffer(2047) As Byte
                        Dim bytesRead As Integer = 0
                        Do
                            bytesRead = sourceStream.Read(buffer, 0, buffer.Length)
                            If bytesRead > 0 Then
                                targetStream.Write(buffer, 0, bytesRead)
                            Else
                                FTPTentativos += 1
                            End If
                            Debug.Print("Valor " & targetStream.Length & " leidos " & bytesRead.ToString & " intentos " & FTPTentativos)
                            frmMain.primer_barra.Value = targetStream.Length
                        Loop While FTPTentativos <= 0
                        sourceStream.Close()
                        targetStream.Flush()
                        targetStream.Close()
                        frmMain.primer_barra.Value = frmMain.primer_barra.Maximum
                        Retorno = 1
                    End Using
                    sourceStream.Close()
                End Using
                response.Close()
            End Using
        Catch ex As Exception
            Debug.Print("Error en ftp " & ex.Message)
        End Try

        Return Retorno



    End Function

    Function traerusuario(ByVal descripcion As String)
        Dim valor2 As String
        Dim valor As String = descripcion.ToLower
        valor2 = "G"
        For ww = 0 To precarga.tipoUsuario.Length - 1
            Try
                If valor.Equals(precarga.tipoUsuario(ww).ToLower) Then
                    valor2 = precarga.tipoUsuario_cod(ww).ToString
                    Exit For
                End If
            Catch ex As Exception
            End Try
        Next
        Return valor2
    End Function

    Public Function mysql_execute(ByVal cadena As String) As Integer
        Dim l As Integer = 0
        Debug.Print("Ejecuta " & cadena)
        l = WebService.ejecutaGenerico(cadena)
        ultima = ""
        If InStr(cadena.ToUpper, "TEST") < 1 Then
            ultima = cadena
        End If

        Return l
    End Function

    Public Sub OpenRS(ByRef Data As DataTable, ByVal cadena As String)
        Debug.Print(" OpenRS_2 " & cadena)
        Try
            Data = WebService.abrirGenerico(cadena, False)
        Catch ex As ArgumentNullException
            Debug.Print("NULO")
        Catch ex As Exception
            Debug.Print("Error 1 " & ex.ToString)
            MsgBox("No se pudo consultar el servidor: " & ex.Message, MsgBoxStyle.Critical, Nothing)
            Exit Sub
        End Try
    End Sub

    Public Sub OpenRS_A(ByRef Data As DataTable, ByVal cadena As String)
        Debug.Print(" OpenRS_Principal " & cadena)
        Try
            Data = WebService.abrirGenerico(cadena, True)
        Catch ex As ArgumentNullException
            Debug.Print("NULO")
        Catch ex As Exception
            Debug.Print("Error 1 " & ex.ToString)
            MsgBox("No se pudo consultar el servidor: " & ex.Message, MsgBoxStyle.Critical, Nothing)
            Exit Sub
        End Try
    End Sub
    
    Public Sub iniTabla(ByRef tab As DataGridView, ByVal titulos As String, ByVal tama As String, Optional ByVal VISI As String = "")

        Dim valores() As String = titulos.Split(",")
        Dim tamano() As String = tama.Split(",")
        Dim vi() As String
        With tab
            .RowTemplate.Height = 17
            .ColumnHeadersHeight = 20
            .Columns.Clear()
            .DataSource = Nothing
            .ColumnCount = valores.Length
            .Rows.Insert(0)
            'Cabeceras
            For ww = 0 To .ColumnCount - 1
                .Item(ww, 0).Value = ""
            Next
            .RowCount = 1
            For ww = 0 To tamano.Length - 1
                .Columns(ww).Width = Math.Max(Val(tamano(ww)), .Columns(ww).MinimumWidth)
            Next
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            For ww = 0 To valores.Length - 1
                .Columns(ww).HeaderText = valores(ww)
                .Columns(ww).SortMode = DataGridViewColumnSortMode.Programmatic
            Next
            If VISI <> "" Then
                vi = VISI.Split(",")
                For ww = 0 To vi.Length - 1
                    Try
                        .Columns(ww).Visible = vi(ww).ToUpper = "T"
                    Catch
                    End Try
                Next
            End If
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .ColumnHeadersDefaultCellStyle.Font = New Font("Verdana", 8, FontStyle.Bold)
            .DefaultCellStyle.Font = New Font("Verdana", 8, FontStyle.Regular)
        End With
    End Sub

    Public Sub iniTabla_obj(ByRef tab As DataGridView, ByVal titulos As String, ByVal tama As String, Optional ByVal VISI As String = "", Optional ByVal CENTRA As String = "")

        Dim valores() As String = titulos.Split(",")
        Dim tamano() As String = tama.Split(",")
        Dim vi() As String
        With tab
            .RowTemplate.Height = 17
            .ColumnHeadersHeight = 20
            For ww = 0 To tamano.Length - 1
                Try
                    'como se cuentan desde 0
                    If Val(tamano(ww)) = -1 Then
                        Try
                            .Columns(ww).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                        Catch
                        End Try
                    Else
                        .Columns(ww).Width = Val(tamano(ww))

                    End If
                Catch ex As Exception

                End Try
            Next
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            For ww = 0 To valores.Length - 1
                Try
                    .Columns(ww).HeaderText = valores(ww)
                    .Columns(ww).SortMode = DataGridViewColumnSortMode.Programmatic
                Catch ex As Exception

                End Try
            Next
            If VISI <> "" Then
                vi = VISI.Split(",")
                For ww = 0 To vi.Length - 1
                    Try
                        .Columns(ww).Visible = vi(ww).ToUpper = "T"
                    Catch
                    End Try
                Next
            End If
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            If CENTRA <> "" Then
                Dim VC() As String
                VC = CENTRA.Split(",")
                For ww = 0 To VC.Length - 1
                    Try
                        Select Case VC(ww).ToUpper
                            Case "I"
                            Case "C"
                                .Columns(ww).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                            Case "D"
                                .Columns(ww).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        End Select
                    Catch ex As Exception
                    End Try
                Next
            End If
            .ColumnHeadersDefaultCellStyle.Font = New Font("Verdana", 8, FontStyle.Bold)
            .DefaultCellStyle.Font = New Font("Verdana", 8, FontStyle.Regular)
        End With
    End Sub

    Public Sub llenarGrid_obj(ByVal targetGrid As DataGridView, ByVal datos As DataTable)

        targetGrid.DataSource = Nothing
        targetGrid.Columns.Clear()
        targetGrid.ColumnCount = datos.Columns.Count
        targetGrid.RowCount = datos.Rows.Count

        For fila As Integer = 0 To datos.Rows.Count - 1
            For col As Integer = 0 To datos.Columns.Count - 1
                Try
                    targetGrid.Item(col, fila).Value = datos.Rows(fila).Item(col).ToString()
                Catch ex As Exception
                End Try
            Next
        Next

        If datos.Columns(0).ColumnName = "est" Then
            For fila As Integer = 0 To targetGrid.Rows.Count - 1
                Try
                    If targetGrid.Item(0, fila).Value.ToString.Trim <> "" Then
                        If Val(targetGrid.Item(0, fila).Value.ToString) = 1 Then
                            targetGrid.Item(0, fila).Style.BackColor = Color.Green
                        Else
                            targetGrid.Item(0, fila).Style.BackColor = Color.Red
                        End If
                        targetGrid.Item(0, fila).Value = ""
                    End If
                Catch ex As Exception
                End Try
            Next
        End If

    End Sub

    Public Sub LlenarGrid(ByVal Grid As DataGridView, ByVal tabla As String, ByVal campos As String, ByVal Criterio As String, ByVal Orden As String)

        Dim col() As String
        Dim tab As DataTable = New DataTable
        Dim l As Integer, c As Integer
        Dim con As Integer = 0
        Dim strsql As String
        col = Split(campos, ";")
        If col(0) = "?" Then
            con = 1
            campos = campos.Replace("?;", "")
        End If
        For w = 0 To col.Length - 1
            If col(w).ToUpper.Contains("DATE_FORMAT") Then
                'se debe eliminar la cadena de formato y comillas
                'la ultima parte está posterior al AS
                col(w) = Mid(col(w), InStr(col(w).ToUpper, " AS ") + 3).Trim
            End If
        Next
        Grid.RowCount = 1
        If Grid.ColumnCount < col.Length Then
            Grid.ColumnCount = col.Length
        End If
        strsql = "select " & campos.Replace(";", ",") & " from " & tabla
        If Criterio <> "" And Criterio <> "Limpiar" Then
            strsql = strsql & " where " & Criterio
        Else
            strsql = "select " & campos & " from " & tabla
        End If
        If Orden <> "" Then
            strsql = strsql & " order by " & Orden
        End If
        strsql = strsql.Replace(";", ",")

        OpenRS(tab, strsql)

        If tab.Rows.Count > 0 Then
            With tab
                If .Rows.Count <= 1000 Then
                    Grid.RowCount = .Rows.Count
                Else
                    Grid.RowCount = 1000
                End If
                c = tab.Columns.Count
                If c > Grid.ColumnCount Then c = Grid.ColumnCount
                Dim w As Integer
                For l = 0 To Grid.RowCount - 1
                    If con > 0 Then
                        Grid.Item(0, l).Style.BackColor = Color.Blue
                    End If
                    For w = 0 To c - 1
                        Try
                            If InStr((col(w + con)), "chk_") > 0 Then
                                If col(w + con) = "chk_hab" Then
                                    If Trim(CStr(tab.Rows(l).Item(col(w + con)))) = "0" Or Trim(CStr(tab.Rows(l).Item(col(w + con)))) = "FALSE" Then
                                        Grid.Item(0, l).Style.BackColor = Color.Red
                                        Debug.Print("LO PUSE EN ROJO")
                                    End If
                                Else
                                    Debug.Print(col(w + con))
                                    If Trim(CStr(tab.Rows(l).Item(col(w + con)))) = "1" Or Trim(CStr(tab.Rows(l).Item(col(w + con)))) = "TRUE" Then
                                        Grid.Item(w + con, l).Value = "SI"
                                    Else
                                        Grid.Item(w + con, l).Value = "NO"
                                    End If
                                End If
                            Else
                                Dim inctemp As Integer
                                inctemp = 0
                                If col(w + con) = "cod_usuario_permitido" Then
                                    inctemp = 7
                                End If
                                Grid.Item(w + con + inctemp, l).Value = Trim(CStr(tab.Rows(l).Item(col(w + con))))
                            End If

                        Catch ex As Exception
                            Grid.Item(w + con, l).Value = (ex.ToString)
                        End Try
                    Next
                Next

            End With
        End If
        tab.Clear()
    End Sub

    Public Function readTimestamp(ByRef timestamp As String) As String
        Dim anio As String = Mid(timestamp, 1, 4)
        Dim mes As String = Mid(timestamp, 5, 2)
        Dim dia As String = Mid(timestamp, 7, 2)
        Dim hora As String = Mid(timestamp, 9, 2)
        Dim minutos As String = Mid(timestamp, 11, 2)
        Dim segundos As String = Mid(timestamp, 13, 2)
        readTimestamp = dia & "/" & mes & "/" & anio & " " & hora & ":" & minutos & ":" & segundos
    End Function

    Public Function ReadConfig(ByVal filename As String)
        ' lee el archivo de configuracion del HardLock

        Dim datos() As String
        Dim str As String = ""
        Dim Linea As String
        ReadConfig = Split(";", ";")
        datos = ReadConfig

        Try
            FileOpen(1, My.Application.Info.DirectoryPath & "\" & filename, OpenMode.Input)
            Do While EOF(1) = False
                Linea = ""
                Input(1, Linea)
                str = SimpleCrypt(Linea)

                If Mid(str, 1, 1) <> "#" Then
                    datos = Split(str, ";")
                End If
            Loop
            ReadConfig = datos
            FileClose(1)

        Catch ex As Exception
            MsgBox("No se encontró el archivo: " & vbCrLf & My.Application.Info.DirectoryPath & "\" & filename, MsgBoxStyle.Critical, "No se pudo abrir el archivo de configuración")
            Exit Function
        End Try
    End Function


    Public Function SimpleCrypt(ByVal Text As String) As String
        'cuando lee el archivo de configuracion lo CRYPTA
        'cuando cambia datos en el SQL lo DECRIPTA
        Dim i As Integer
        Dim cambio As String
        cambio = ""
        For i = 1 To Len(Text)
            If Asc(Mid(Text, i, 1)) < 128 Then
                cambio = Asc(Mid(Text, i, 1)) + 128
            ElseIf Asc(Mid(Text, i, 1)) > 128 Then
                cambio = Asc(Mid(Text, i, 1)) - 128
            End If
            Mid$(Text, i, 1) = Chr(cambio)
        Next i
        SimpleCrypt = Text
    End Function


    Public Function readTimestampDAY(ByVal timestamp As String) As String

        Dim nombre_dia As String

        Dim anio As String = Mid(timestamp, 1, 4)
        Dim mes As String = Mid(timestamp, 5, 2)
        Dim dia As String = Mid(timestamp, 7, 2)
        Dim hora_ As String = Mid(timestamp, 9, 2)
        Dim minutos As String = Mid(timestamp, 11, 2)
        Dim segundos As String = Mid(timestamp, 13, 2)
        nombre_dia = New Date(Val(anio), Val(mes), Val(dia)).ToString("ddd")
        readTimestampDAY = nombre_dia & Chr(9) & dia & "/" & mes & "/" & anio & " " & hora_ & ":" & minutos & ":" & segundos & Chr(9)
    End Function

    Public Function ExisteCodigo(ByVal tabla As String, ByVal campo As String, ByVal valor As String) As Boolean
        Dim tab As New DataTable
        Dim strsql As String
        strsql = "select " & campo & " from " & tabla & " where " & campo & "='" & Replace(Replace(valor, "\", "\\"), "'", "''") & "'"
        OpenRS(tab, strsql)
        If tab.Rows.Count > 0 Then
            ExisteCodigo = True
        Else
            ExisteCodigo = False
        End If
        tab.Clear()
    End Function

End Module
