' Stand-in for the missing Admin web service: a small HttpListener
' server on http://127.0.0.1:8181/ that answers the SOAP 1.1 calls of the client's proxy
' (src/Admin_Web/Admin.vb), computing every answer from MariaDB (stubs/db).
' This file: the listener, the SOAP envelope and the database helpers; the operations are in
' Operaciones.vb.
Imports System.Configuration
Imports System.Net
Imports System.Threading
Imports System.Xml
Imports System.Xml.Serialization
Imports MySql.Data.MySqlClient

''' <summary>
''' Answers SOAP 1.1 calls over an HttpListener on a port taken from an environment variable, then
''' appSettings, then a default, and computes each answer through the MySQL client helpers below.
''' Main builds the shared connection string, then loops accepting requests and hands each to
''' Atender on a thread pool worker, so handlers and the SyncLock-guarded serializer cache run
''' concurrently. Atender takes the first element under the SOAP Body as the operation, flattens its
''' child elements into a name-to-text dictionary, routes it through Despachar to Operaciones and
''' wraps the result with Sobre; an exception becomes a 500 soap:Fault. Tabla, Escalar and Ejecutar
''' each open their own connection through Abrir, which clears sql_mode first.
''' </summary>
Module Servidor

    Public Const NS As String = "http://www.alarmcentral.example/"
    Const SOAP_NS As String = "http://schemas.xmlsoap.org/soap/envelope/"

    Public Conexion As String
    Private serializadores As New Dictionary(Of String, XmlSerializer)

    Sub Main()
        Console.OutputEncoding = New UTF8Encoding(False)
        Dim puerto As String = Ajuste_inicio("ZT_PORT", "Puerto", "8181")
        Dim cadena As String = Ajuste_inicio("ZT_DB", "Db", "server=127.0.0.1;port=3307;user=zaltetix;password=zaltetix;database=zaltetix")
        ' The client's SQL stores zero dates ('0000-00-00') and may carry '@' in its texts.
        Dim b As New MySqlConnectionStringBuilder(cadena)
        b.ConvertZeroDateTime = True
        b.AllowUserVariables = True
        b.CharacterSet = "utf8mb4"
        b("SslMode") = "Disabled"
        Conexion = b.ConnectionString

        Dim oyente As New HttpListener()
        oyente.Prefixes.Add("http://127.0.0.1:" & puerto & "/")
        oyente.Start()
        Console.WriteLine(Now.ToString("yyyy-MM-dd HH:mm:ss") & " Admin stand-in listening on http://127.0.0.1:" & puerto & "/Admin/Admin.asmx (database " & b.Server & ":" & b.Port & "/" & b.Database & ")")
        Do
            Try
                Dim ctx As HttpListenerContext = oyente.GetContext()
                ThreadPool.QueueUserWorkItem(AddressOf Atender, ctx)
            Catch ex As Exception
                Console.WriteLine(Now.ToString("HH:mm:ss") & " ERROR listener: " & ex.Message)
            End Try
        Loop
    End Sub

    ' An environment variable, else an appSettings key of AdminServer.exe.config, else the default.
    Function Ajuste_inicio(variable As String, clave As String, defecto As String) As String
        Dim v As String = Environment.GetEnvironmentVariable(variable)
        If v Is Nothing OrElse v.Trim = "" Then v = ConfigurationManager.AppSettings(clave)
        If v Is Nothing OrElse v.Trim = "" Then v = defecto
        Return v.Trim
    End Function

    Sub Atender(estado As Object)
        Dim ctx As HttpListenerContext = CType(estado, HttpListenerContext)
        Dim op As String = ""
        Try
            If ctx.Request.HttpMethod <> "POST" Then
                Responder(ctx, 200, "text/plain; charset=utf-8", "ZalteTix Admin web service stand-in: POST SOAP 1.1 calls to /Admin/Admin.asmx" & vbLf)
                Return
            End If
            Dim doc As New XmlDocument()
            doc.Load(ctx.Request.InputStream)
            Dim llamada As XmlElement = Nothing
            Dim cuerpo As XmlNodeList = doc.GetElementsByTagName("Body", SOAP_NS)
            If cuerpo.Count > 0 Then
                For Each n As XmlNode In cuerpo(0).ChildNodes
                    If TypeOf n Is XmlElement Then
                        llamada = CType(n, XmlElement)
                        Exit For
                    End If
                Next
            End If
            If llamada Is Nothing Then Throw New Exception("no SOAP body")
            op = llamada.LocalName
            Dim p As New Dictionary(Of String, String)
            For Each n As XmlNode In llamada.ChildNodes
                If TypeOf n Is XmlElement Then p(n.LocalName) = n.InnerText
            Next
            Console.WriteLine(Now.ToString("HH:mm:ss") & " " & op & " " & Resumen(op, p))
            Dim resultado As Object = Despachar(op, p)
            Responder(ctx, 200, "text/xml; charset=utf-8", Sobre(op, resultado))
        Catch ex As Exception
            Console.WriteLine(Now.ToString("HH:mm:ss") & " ERROR " & op & ": " & ex.ToString)
            Try
                Responder(ctx, 500, "text/xml; charset=utf-8", Falla(ex.Message))
            Catch
            End Try
        End Try
    End Sub

    ' The parameters for the trace (the password is not written).
    Function Resumen(op As String, p As Dictionary(Of String, String)) As String
        Dim partes As New List(Of String)
        For Each k As String In p.Keys
            Dim v As String = p(k)
            If op = "Login" AndAlso k = "Clave" Then v = "***"
            If v.Length > 300 Then v = v.Substring(0, 300) & "..."
            partes.Add(k & "=" & v.Replace(vbCr, " ").Replace(vbLf, " "))
        Next
        Return String.Join(" | ", partes.ToArray())
    End Function

    ' A parameter as text; an absent one (Nothing in the client) is "".
    Function P(pars As Dictionary(Of String, String), nombre As String) As String
        If pars.ContainsKey(nombre) Then Return pars(nombre)
        Return ""
    End Function

    Function Despachar(op As String, pars As Dictionary(Of String, String)) As Object
        Select Case op
            Case "Login"
                Return Operaciones.Login(P(pars, "Usuario"), P(pars, "Clave"), P(pars, "codigo"), P(pars, "version"))
            Case "Precarga"
                Return Operaciones.Precarga(CInt(Val(P(pars, "OpCode"))), P(pars, "opSqlGr"), P(pars, "opSqlMi"))
            Case "busquedaGenerica"
                Return Operaciones.busquedaGenerica(CInt(Val(P(pars, "Tipo"))), P(pars, "opSqlGr"), P(pars, "opSqlMi"), P(pars, "cadena"))
            Case "traerDatosCuenta"
                Return Operaciones.traerDatosCuenta(P(pars, "cod_grupo"), P(pars, "cod_cuenta"), P(pars, "opSqlGr"), P(pars, "opSqlMi"), P(pars, "opMa"))
            Case "traerNotasCuenta"
                Return Operaciones.traerNotasCuenta(P(pars, "cod_grupo"), P(pars, "cod_cuenta"))
            Case "abrirGenerico"
                Return Operaciones.abrirGenerico(P(pars, "strsql"), P(pars, "donde").Trim.ToLower = "true")
            Case "ejecutaGenerico"
                Return Operaciones.ejecutaGenerico(P(pars, "strsql"))
            Case "traeFiltros"
                Return Operaciones.traeFiltros(P(pars, "cod_grupo"), P(pars, "cod_cuenta"))
            Case "traerHistoricoCuenta"
                Return Operaciones.traerHistoricoCuenta(P(pars, "cod_grupo"), P(pars, "cod_cuenta"), Fecha_xml(P(pars, "fecha")))
            Case "novedades"
                Return Operaciones.novedades(P(pars, "opSqlGr"), P(pars, "opSqlMi"), P(pars, "opMa"), P(pars, "fecha"), P(pars, "mino"))
            Case "generaCodigo"
                Return Operaciones.generaCodigo(P(pars, "cod_grupo"), P(pars, "cod_cuenta"), P(pars, "usuario"), P(pars, "sms"))
        End Select
        Throw New Exception("unknown operation " & op)
    End Function

    ' An xs:dateTime as the proxy writes a Date; a bad or empty one is today.
    Function Fecha_xml(s As String) As Date
        Try
            Dim d As Date = XmlConvert.ToDateTime(s.Trim, XmlDateTimeSerializationMode.RoundtripKind)
            If d.Kind = DateTimeKind.Utc Then d = d.ToLocalTime()
            Return d
        Catch
            Return Today
        End Try
    End Function

    ' The wrapped document/literal answer: <OpResponse xmlns=NS><OpResult>...</OpResult></OpResponse>.
    Function Sobre(op As String, resultado As Object) As String
        Dim ms As New MemoryStream()
        Dim cfg As New XmlWriterSettings()
        cfg.Encoding = New UTF8Encoding(False)
        Using w As XmlWriter = XmlWriter.Create(ms, cfg)
            w.WriteStartDocument()
            w.WriteStartElement("soap", "Envelope", SOAP_NS)
            w.WriteAttributeString("xmlns", "xsi", Nothing, "http://www.w3.org/2001/XMLSchema-instance")
            w.WriteAttributeString("xmlns", "xsd", Nothing, "http://www.w3.org/2001/XMLSchema")
            w.WriteStartElement("Body", SOAP_NS)
            w.WriteStartElement(op & "Response", NS)
            If TypeOf resultado Is Integer Then
                w.WriteElementString(op & "Result", NS, XmlConvert.ToString(CInt(resultado)))
            ElseIf TypeOf resultado Is String Then
                w.WriteElementString(op & "Result", NS, CStr(resultado))
            Else
                Serializador(op, resultado.GetType()).Serialize(w, resultado)
            End If
            w.WriteEndElement()
            w.WriteEndElement()
            w.WriteEndElement()
            w.WriteEndDocument()
        End Using
        Return Encoding.UTF8.GetString(ms.ToArray())
    End Function

    ' One serializer per operation (a serializer built with an XmlRootAttribute is not cached by
    ' the framework).
    Function Serializador(op As String, tipo As Type) As XmlSerializer
        SyncLock serializadores
            If Not serializadores.ContainsKey(op) Then
                Dim raiz As New XmlRootAttribute(op & "Result")
                raiz.Namespace = NS
                serializadores(op) = New XmlSerializer(tipo, raiz)
            End If
            Return serializadores(op)
        End SyncLock
    End Function

    Function Falla(mensaje As String) As String
        Return "<?xml version=""1.0"" encoding=""utf-8""?><soap:Envelope xmlns:soap=""" & SOAP_NS & """><soap:Body><soap:Fault>" &
            "<faultcode>soap:Server</faultcode><faultstring>" & System.Security.SecurityElement.Escape(mensaje) & "</faultstring>" &
            "</soap:Fault></soap:Body></soap:Envelope>"
    End Function

    Sub Responder(ctx As HttpListenerContext, codigo As Integer, tipo As String, texto As String)
        Dim datos As Byte() = New UTF8Encoding(False).GetBytes(texto)
        ctx.Response.StatusCode = codigo
        ctx.Response.ContentType = tipo
        ctx.Response.ContentLength64 = datos.Length
        ctx.Response.OutputStream.Write(datos, 0, datos.Length)
        ctx.Response.OutputStream.Close()
    End Sub

    ' --- database ----------------------------------------------------------------------------

    Function Abrir() As MySqlConnection
        Dim cn As New MySqlConnection(Conexion)
        cn.Open()
        ' The client's SQL needs the legacy, non-strict behaviour ('' into dates, backslash escapes).
        Using cmd As New MySqlCommand("SET SESSION sql_mode = ''", cn)
            cmd.ExecuteNonQuery()
        End Using
        Return cn
    End Function

    Function Comando(sql As String, cn As MySqlConnection, valores() As Object) As MySqlCommand
        Dim cmd As New MySqlCommand(sql, cn)
        For i As Integer = 0 To valores.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, valores(i))
        Next
        Return cmd
    End Function

    ' The rows of a query; values go as parameters @p0, @p1, ...
    Function Tabla(nombre As String, sql As String, ParamArray valores() As Object) As DataTable
        Dim t As New DataTable(nombre)
        Using cn As MySqlConnection = Abrir()
            Using cmd As MySqlCommand = Comando(sql, cn, valores)
                Using da As New MySqlDataAdapter(cmd)
                    da.Fill(t)
                End Using
            End Using
        End Using
        Return t
    End Function

    Function Escalar(sql As String, ParamArray valores() As Object) As Object
        Using cn As MySqlConnection = Abrir()
            Using cmd As MySqlCommand = Comando(sql, cn, valores)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    Function Ejecutar(sql As String, ParamArray valores() As Object) As Integer
        Using cn As MySqlConnection = Abrir()
            Using cmd As MySqlCommand = Comando(sql, cn, valores)
                Return cmd.ExecuteNonQuery()
            End Using
        End Using
    End Function

    ' A cell as text ("" for NULL).
    Function Texto(fila As DataRow, columna As String) As String
        If IsDBNull(fila(columna)) Then Return ""
        Return fila(columna).ToString()
    End Function

    ' A flag (TINYINT(1), read as Boolean) as Boolean; NULL is False.
    Function Bandera(fila As DataRow, columna As String) As Boolean
        Dim v As Object = fila(columna)
        If IsDBNull(v) Then Return False
        If TypeOf v Is Boolean Then Return CBool(v)
        Return Val(v.ToString()) <> 0
    End Function

    ' A value of the configuracion table; the default when the row is missing or empty.
    Function Ajuste(clave As String, Optional defecto As String = "") As String
        Dim v As Object = Escalar("select valor from configuracion where clave = @p0", clave)
        If v Is Nothing OrElse IsDBNull(v) OrElse CStr(v).Trim = "" Then Return defecto
        Return CStr(v).Trim
    End Function

    ' The scope conditions the client got from Login (raw SQL over cuentas, "" = no limit).
    Function Ambito(gr As String, mi As String) As String
        Dim s As String = ""
        If gr.Trim <> "" Then s &= " and (" & gr & ")"
        If mi.Trim <> "" Then s &= " and (" & mi & ")"
        Return s
    End Function

End Module
