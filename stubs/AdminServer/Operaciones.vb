' Stand-in for the missing Admin web service: its 11 operations,
' each computed from the MariaDB database of stubs/db. Values go to SQL as MySqlCommand
' parameters; the scope conditions (OpSqlGr / OpSqlMi) and the SQL text of abrirGenerico /
' ejecutaGenerico are SQL by contract and run as received. Items marked GUESS are readings
' the client's code could not settle.
Imports System.Globalization
Imports System.Reflection
Imports MySql.Data.MySqlClient
Imports AdminServer.Admin_Web

Module Operaciones

    ' The account form's cmbPlantillas item 0 (the designer's text; grupo_senales "000"), which the
    ' form adds itself: Precarga.plantilla lists only the templates, traerDatosCuenta.plantilla
    ' names it for an account without one.
    Const SIN_PLANTILLA As String = "No utiliza plantilla de grupo."
    ' Index 0 of Precarga.estadoCuenta (code -1): the client saves cod_estado = SelectedIndex - 1
    ' and rejects index 0, so a combo filled straight from the list (LlenaCombo_obj) fits.
    Const ELIJA_ESTADO As String = "(seleccione estado)"

    Private azar As New Random()

    ' Every String property "" (an absent element would reach the client as Nothing).
    Sub Vaciar(o As Object)
        For Each pr As PropertyInfo In o.GetType().GetProperties()
            If pr.PropertyType Is GetType(String) AndAlso pr.CanWrite Then pr.SetValue(o, "", Nothing)
        Next
    End Sub

    Function Textos(t As DataTable, col As Integer) As String()
        Dim r As New List(Of String)
        For Each f As DataRow In t.Rows
            r.Add(If(IsDBNull(f(col)), "", f(col).ToString()))
        Next
        Return r.ToArray()
    End Function

    Function Enteros(t As DataTable, col As Integer) As Integer()
        Dim r As New List(Of Integer)
        For Each f As DataRow In t.Rows
            r.Add(If(IsDBNull(f(col)), 0, CInt(f(col))))
        Next
        Return r.ToArray()
    End Function

    ' "V: 1.0.0" (Major.Minor.Revision) -> "0100000" (MMmmRRR).
    Function Version_MMmmRRR(version As String) As String
        Dim partes() As String = version.Replace("V:", "").Trim.Split("."c)
        If partes.Length < 3 Then Return "0000000"
        Return CInt(Val(partes(0))).ToString("00") & CInt(Val(partes(1))).ToString("00") & CInt(Val(partes(2))).ToString("000")
    End Function

    ' --- Login -------------------------------------------------------------------------------
    ' resultcode 0 ok, -3 bad user/password (never a fault), -4 no rights level. codigo (the
    ' retailer code of db.ini or the licence key) is not checked (GUESS).
    Function Login(usuario As String, clave As String, codigo As String, version As String) As Object_Login
        Dim r As New Object_Login
        Vaciar(r)
        r.derechos = 99
        ' No update is forced unless configuracion says otherwise: the caller's own version.
        Dim propia As String = Version_MMmmRRR(version)
        r.version_admin_min = Ajuste("version_admin_min", propia)
        r.version_admin_nueva = Ajuste("version_admin_nueva", propia)
        r.tamanio_admin = CInt(Val(Ajuste("tamanio_admin", "0")))
        r.nombre_exe = Ajuste("nombre_exe", "ZalteTix.exe")
        r.diasHistorico = CInt(Val(Ajuste("dias_historico", "30")))
        r.gmap1 = Ajuste("gmap1")
        r.gmap2 = Ajuste("gmap2")

        ' The password compares case-sensitively (BINARY); an inactive operator is refused (GUESS).
        Dim t As DataTable = Tabla("operador", "select * from n_operadores where username = @p0 and binary clave = @p1", usuario, clave)
        If t.Rows.Count = 0 OrElse Texto(t.Rows(0), "activo").Trim.ToUpper = "NO" Then
            Console.WriteLine("  Login refused for " & usuario)
            r.resultcode = -3
            Return r
        End If
        Dim f As DataRow = t.Rows(0)
        r.resultcode = 0
        r.OpCodigo = CInt(f("cod_operador"))
        r.OpNombre = Texto(f, "nom_operador") & ", " & Texto(f, "ape_operador")
        r.OpMayorista = Bandera(f, "mayorista")
        ' derechos NULL = no security profile: -4, and the fewest rights (GUESS: 99).
        If IsDBNull(f("derechos")) Then
            r.resultcode = -4
            r.derechos = 99
        Else
            r.derechos = CInt(f("derechos"))
        End If

        Dim grupos As New List(Of String)
        For Each g As String In Texto(f, "grupos").Split(","c)
            If g.Trim <> "" Then grupos.Add(g.Trim)
        Next
        Dim mino As String = Texto(f, "cod_minorista").Trim
        If mino <> "" Then
            r.MinCodigo = mino
            r.OpSqlMi = "minorista = '" & MySqlHelper.EscapeString(mino) & "'"
            Dim m As DataTable = Tabla("minorista", "select * from minoristas where cod_minorista = @p0", mino)
            If m.Rows.Count > 0 Then
                r.MinNombre = Texto(m.Rows(0), "nom_minorista")
                r.CodigoGrupo = Texto(m.Rows(0), "grupo")
                r.minorista_horarios = Bandera(m.Rows(0), "horarios")
                If grupos.Count = 0 AndAlso r.CodigoGrupo.Trim <> "" Then grupos.Add(r.CodigoGrupo.Trim)
            End If
        End If
        If grupos.Count > 0 Then
            Dim lista As New List(Of String)
            For Each g As String In grupos
                lista.Add("'" & MySqlHelper.EscapeString(g) & "'")
            Next
            r.OpSqlGr = "cod_grupo in (" & String.Join(",", lista.ToArray()) & ")"
        End If
        Console.WriteLine("  Login " & usuario & ": resultcode " & r.resultcode & ", derechos " & r.derechos & ", OpSqlGr [" & r.OpSqlGr & "], OpSqlMi [" & r.OpSqlMi & "], version " & r.version_admin_min)
        Return r
    End Function

    ' --- Precarga ----------------------------------------------------------------------------
    Function Precarga(opCode As Integer, gr As String, mi As String) As Object_Precarga
        Dim r As New Object_Precarga
        Vaciar(r)
        ' grupos has no minorista column: only OpSqlGr applies. minoristas names the same
        ' columns grupo / cod_minorista (as frmAbonadosEntorno rewrites them).
        r.codigoGrupo = Textos(Tabla("grupos", "select cod_grupo from grupos where 1=1" & Ambito(gr, "") & " order by cod_grupo"), 0)
        r.codigoMinorista = Textos(Tabla("minoristas", "select cod_minorista from minoristas where 1=1" &
            Ambito(gr.Replace("cod_grupo", "grupo"), mi.Replace("minorista", "cod_minorista")) & " order by cod_minorista"), 0)

        Dim t As DataTable = Tabla("tipos", "select tipo_cuenta, nom_tipo_cuenta from tipo_cuenta order by tipo_cuenta")
        r.tipoCuenta = Textos(t, 1)
        r.tipoCuenta_cod = Enteros(t, 0)
        t = Tabla("alarmas", "select tipo_alarma, nom_alarma from alarmas order by tipo_alarma")
        r.tipoAlarma = Textos(t, 1)
        r.tipoAlarma_cod = Enteros(t, 0)

        ' Placeholder at index 0, then the state of code k at index k + 1 (gaps left blank).
        t = Tabla("estados", "select cod_estado, nom_estado from cuenta_estados where cod_estado >= 0 order by cod_estado")
        Dim mayor As Integer = -1
        For Each f As DataRow In t.Rows
            mayor = Math.Max(mayor, CInt(f("cod_estado")))
        Next
        Dim nombres(mayor + 1) As String
        Dim codigos(mayor + 1) As Integer
        nombres(0) = ELIJA_ESTADO
        codigos(0) = -1
        For k As Integer = 0 To mayor
            nombres(k + 1) = ""
            codigos(k + 1) = k
        Next
        For Each f As DataRow In t.Rows
            nombres(CInt(f("cod_estado")) + 1) = Texto(f, "nom_estado")
        Next
        r.estadoCuenta = nombres
        r.estadoCuenta_cod = codigos

        t = Tabla("tipos_usuario", "select cod_tipo_usuario, nom_tipo_usuario from tipo_usuario order by cod_tipo_usuario")
        r.tipoUsuario = Textos(t, 1)
        r.tipoUsuario_cod = Textos(t, 0)
        t = Tabla("tipos_parametro", "select cod_tipo_parametro, nom_tipo_parametro from tipo_parametro order by cod_tipo_parametro")
        r.tipoParametro = Textos(t, 1)
        r.tipoParametro_cod = Textos(t, 0)
        r.estadoService = Textos(Tabla("estados_service", "select cod_estado from estados_service order by orden, cod_estado"), 0)

        t = Tabla("plantillas", "select cod_grupal, descripcion from n_m_grupos where cod_grupal <> '000' order by cod_grupal")
        r.plantilla = Textos(t, 1)
        r.plantilla_cod = Textos(t, 0)

        t = Tabla("acciones", "select cod_accion, nom_accion from acciones order by cod_accion")
        r.accion = Textos(t, 1)
        r.accion_cod = Enteros(t, 0)

        ' The passwords an operator types to set those states (GUESS: the configuracion table).
        r.claveBorrado = Ajuste("clave_borrado")
        r.claveDisponible = Ajuste("clave_disponible")
        r.claveHabilitado = Ajuste("clave_habilitado")
        r.umbral = Ajuste("umbral")
        Console.WriteLine("  Precarga: " & r.codigoGrupo.Length & " groups, " & r.codigoMinorista.Length & " retailers, " & r.estadoCuenta.Length & " states")
        Return r
    End Function

    ' --- busquedaGenerica --------------------------------------------------------------------
    ' Tipo: 0 grupo-cuenta, 1 apellido, 2 domicilio, 3 clave, 4 telefonos, 5 minorista,
    ' 6 localidad, 7 contacto. Columns: "grupo-cuenta", "APELLIDO, NOMBRE", DOMICILIO and the
    ' field searched (GUESS for the fourth).
    Function busquedaGenerica(tipo As Integer, gr As String, mi As String, cadena As String) As Object_Busqueda
        Dim r As New Object_Busqueda
        Dim condicion As String = "1=0"
        Dim dato As String = "c.localidad"
        Dim rotulo As String = "LOCALIDAD"
        Dim texto As String = cadena.Trim
        Dim p0 As String = "%" & texto & "%"
        Dim p1 As String = ""
        Select Case tipo
            Case 0
                ' "001-00" = group starting 001 and account starting 00; without a dash the
                ' account code (or group and code run together) starting so.
                If texto.Contains("-") Then
                    Dim partes() As String = texto.Split(New Char() {"-"c}, 2)
                    p0 = partes(0).Trim & "%"
                    p1 = partes(1).Trim & "%"
                    condicion = "c.cod_grupo like @p0 and c.cod_cuenta like @p1"
                Else
                    p0 = texto & "%"
                    condicion = "(c.cod_cuenta like @p0 or concat(c.cod_grupo, c.cod_cuenta) like @p0)"
                End If
            Case 1
                condicion = "(c.apellido like @p0 or concat(c.apellido, ' ', c.nombre) like @p0)"
            Case 2
                condicion = "c.direccion like @p0"
            Case 3
                p0 = texto & "%"
                condicion = "c.clave like @p0"
                dato = "c.clave" : rotulo = "CLAVE"
            Case 4
                condicion = "c.telefonos like @p0"
                dato = "c.telefonos" : rotulo = "TELEFONOS"
            Case 5
                p0 = texto & "%"
                condicion = "c.minorista like @p0"
                dato = "c.minorista" : rotulo = "MINORISTA"
            Case 6
                condicion = "c.localidad like @p0"
            Case 7
                Dim contacto As String = "k.cod_grupo = c.cod_grupo and k.cod_cuenta = c.cod_cuenta and " &
                    "(k.nombre like @p0 or k.apellido like @p0 or concat(k.apellido, ' ', k.nombre) like @p0 or k.telefonos like @p0)"
                condicion = "exists (select 1 from contactos k where " & contacto & ")"
                dato = "(select group_concat(concat(k.apellido, ', ', k.nombre) separator ' / ') from contactos k where " & contacto & ")"
                rotulo = "CONTACTO"
        End Select
        Dim sql As String = "select concat(c.cod_grupo, '-', c.cod_cuenta) as cuenta, concat(ifnull(c.apellido, ''), ', ', ifnull(c.nombre, '')) as nombre, " &
            "ifnull(c.direccion, '') as domicilio, ifnull(" & dato & ", '') as dato from cuentas c where " & condicion & Ambito(gr, mi) &
            " order by c.cod_grupo, c.cod_cuenta limit 500"
        Try
            r.datos = Tabla("busqueda", sql, p0, p1)
        Catch ex As Exception
            Console.WriteLine("  busquedaGenerica error: " & ex.Message)
            r.datos = Tabla("busqueda", "select '' as cuenta, '' as nombre, '' as domicilio, '' as dato from dual where 1=0")
        End Try
        r.rotulos = New String() {"CUENTA", "APELLIDO, NOMBRE", "DOMICILIO", rotulo}
        Console.WriteLine("  busquedaGenerica: " & r.datos.Rows.Count & " rows")
        Return r
    End Function

    ' --- traerDatosCuenta --------------------------------------------------------------------
    ' resultado 0 = found in the operator's scope; 1 = no such account (a new one); 2 = it exists
    ' outside the scope (GUESS; the client then neither loads it nor starts it as new).
    Function traerDatosCuenta(grupo As String, cuenta As String, gr As String, mi As String, opMa As String) As Object_Cuenta
        Dim o As New Object_Cuenta
        Vaciar(o)
        o.codGrupo = grupo
        o.codCuenta = cuenta
        o.cmbPoli = -1
        o.instalacion = New Object_Instalacion

        Dim t As DataTable = Tabla("cuenta", "select *, " &
            "case when ifnull(year(fecha_alta), 0) = 0 then '' else date_format(fecha_alta, '%Y-%m-%d') end as fecha_alta_txt, " &
            "case when ifnull(year(fecha_baja), 0) = 0 then '' else date_format(fecha_baja, '%Y-%m-%d') end as fecha_baja_txt " &
            "from cuentas where cod_grupo = @p0 and cod_cuenta = @p1" & Ambito(gr, mi), grupo, cuenta)
        If t.Rows.Count = 0 Then
            o.resultado = If(CInt(Escalar("select count(*) from cuentas where cod_grupo = @p0 and cod_cuenta = @p1", grupo, cuenta)) > 0, 2, 1)
        Else
            o.resultado = 0
            Dim f As DataRow = t.Rows(0)
            o.nombre = Texto(f, "nombre")
            o.apellido = Texto(f, "apellido")
            o.direccion = Texto(f, "direccion")
            o.barrio = Texto(f, "barrio")
            o.localidad = Texto(f, "localidad")
            o.codigoPostal = Texto(f, "cod_postal")
            o.provincia = Texto(f, "provincia")
            o.area = Texto(f, "area")
            o.telefonos = Texto(f, "telefonos")
            o.email = Texto(f, "email").Replace("|", ";")
            o.clave = Texto(f, "clave")
            o.claceOp = Texto(f, "claveop")
            o.test1 = CInt(Val(Texto(f, "test")))
            o.test2 = CInt(Val(Texto(f, "test2")))
            o.notas = Texto(f, "notas")
            o.fechaAlta = Texto(f, "fecha_alta_txt")
            o.fechaBaja = Texto(f, "fecha_baja_txt")
            o.minorista = Texto(f, "minorista")
            o.chkHorario = Bandera(f, "chk_horario")
            o.chkTelCambiado = Bandera(f, "chk_cambio_telefono")
            o.chkDriverCambiado = Bandera(f, "chk_cambio_driver")
            o.chkCualquierSenalEsTest = Bandera(f, "intellitest")
            o.camaraWeb = Texto(f, "camaraWeb")
            o.camaraUser = Texto(f, "camaraUser")
            o.camaraPass = Texto(f, "camaraPass")
            If Bandera(f, "chk_policia") Then
                o.cmbPoli = 0
            ElseIf Bandera(f, "verificar") Then
                o.cmbPoli = 1
            ElseIf Bandera(f, "contactar") Then
                o.cmbPoli = 2
            End If
            If Not IsDBNull(f("gps_lat")) AndAlso Not IsDBNull(f("gps_lon")) Then
                o.latlon = CDbl(f("gps_lat")).ToString(CultureInfo.InvariantCulture) & "," & CDbl(f("gps_lon")).ToString(CultureInfo.InvariantCulture)
            End If
            ' estado: cod_estado as text (the combo's index is cod_estado + 1); tipoCuenta,
            ' tipoAlarma and plantilla: the names the combos show; minorista: the code.
            o.estado = Texto(f, "cod_estado")
            o.tipoCuenta = Nombre("select nom_tipo_cuenta from tipo_cuenta where tipo_cuenta = @p0", Texto(f, "tipo_cuenta"))
            o.tipoAlarma = Nombre("select nom_alarma from alarmas where tipo_alarma = @p0", Texto(f, "tipo_alarma"))
            o.plantilla = Nombre("select descripcion from n_m_grupos where cod_grupal = @p0 and cod_grupal <> '000'", Texto(f, "grupo_senales"))
            If o.plantilla = "" Then o.plantilla = SIN_PLANTILLA
            ' Shown only: the reliability figures kept in testeos (reset by the form's Button5), the
            ' most events in one day (30 days, GUESS) and the first event on record.
            o.confiabilidad = CInt(Escalar("select ifnull(max(confiabilidad), 0) from testeos where cod_grupo = @p0 and cod_cuenta = @p1", grupo, cuenta))
            o.confiabilidad2 = CInt(Escalar("select ifnull(max(confiabilidad2), 0) from testeos where cod_grupo = @p0 and cod_cuenta = @p1", grupo, cuenta))
            o.maxSenales = CInt(Escalar("select ifnull(max(n), 0) from (select count(*) as n from log_eventos where cod_grupo = @p0 and cod_cuenta = @p1 and `datetime` >= now() - interval 30 day group by date(`datetime`)) x", grupo, cuenta))
            o.minDateTime = CStr(Escalar("select ifnull(date_format(min(`datetime`), '%Y-%m-%d %H:%i:%s'), '') from log_eventos where cod_grupo = @p0 and cod_cuenta = @p1", grupo, cuenta))
        End If

        ' The grids, by position. Column 0 "est" = chk_hab 1/0; flags
        ' as 1/0 (+0 turns TINYINT(1) into a number, not True/False).
        o.contactos = Tabla("contactos", "select chk_hab+0 as est, orden, nombre, apellido, telefonos, direccion, " &
            "'' as libre6, '' as libre7, '' as libre8, '' as libre9, '' as libre10, '' as libre11, contrasena, '' as libre13, " &
            "chk_email+0 as chk_email, chk_sms+0 as chk_sms, chk_llamar+0 as chk_llamar, cod_contacto, '' as libre18, " &
            "chk_general+0 as chk_general, chk_emergencia+0 as chk_emergencia, chk_tecnico+0 as chk_tecnico, " &
            "case when ifnull(year(ultima_modificacion), 0) = 0 then '' else date_format(ultima_modificacion, '%d/%m/%Y') end as ultima_modificacion " &
            "from contactos where cod_grupo = @p0 and cod_cuenta = @p1 order by orden+0, orden, cod_contacto", grupo, cuenta)
        o.zonas = Tabla("zonas", "select chk_hab+0 as est, nro_zona, nombre, descripcion, camara, procede, '' as libre6, " &
            "interna+0 as interna, externa+0 as externa from zonas where cod_grupo = @p0 and cod_cuenta = @p1 order by nro_zona+0, nro_zona", grupo, cuenta)
        o.usuarios = Tabla("usuarios", "select u.chk_hab+0 as est, u.usuario_numero, u.nombre, u.apellido, u.vigente, u.control_horario, " &
            "u.palabra_secreta, if(i.id is null, 0, 1) as isis, ifnull(i.Caller_Id, '') as Caller_Id, ifnull(i.claveDTMF, '') as claveDTMF, " &
            "ifnull(i.periodo, '') as periodo, ifnull(i.texto, '') as texto, ifnull(i.linea_entrada, '') as linea_entrada, " &
            "ifnull(i.id, 0) as id_isis, u.cod_usuario_permitido, ifnull(tu.nom_tipo_usuario, '') as nom_tipo_usuario, " &
            "ifnull(u.tipo_usuario, 'G') as tipo_usuario, ifnull(i.imei, '') as imei, ifnull(i.bpm_usuario, '') as bpm_usuario " &
            "from usuarios_permitidos u " &
            "left join n_isis i on i.id = (select max(n.id) from n_isis n where n.cod_grupo = u.cod_grupo and n.cod_cuenta = u.cod_cuenta and n.usuario_permitido = u.usuario_numero) " &
            "left join tipo_usuario tu on tu.cod_tipo_usuario = u.tipo_usuario " &
            "where u.cod_grupo = @p0 and u.cod_cuenta = @p1 order by u.usuario_numero, u.cod_usuario_permitido", grupo, cuenta)
        o.senales = Tabla("senales", "select 1 as est, p.accionar+0 as accionar, p.email+0 as email, p.sms+0 as sms, p.codigo, p.parametro, " &
            "ifnull(p.R_codigo, '') as R_codigo, ifnull(p.R_parametro, '') as R_parametro, p.TRestaura, ifnull(p.descripcion, '') as descripcion, " &
            "ifnull(a.nom_accion, '') as accion, ifnull(ra.nom_accion, '') as r_accion, ifnull(p.UZ, '') as UZ " &
            "from n_m_personalizada p left join acciones a on a.cod_accion = p.cod_accion left join acciones ra on ra.cod_accion = p.r_cod_accion " &
            "where p.cod_grupo = @p0 and p.cod_cuenta = @p1 order by p.codigo, p.parametro", grupo, cuenta)
        o.horariosEstados = Tabla("horariosEstados", "select chk_hab+0 as est, dia, desde, horas, hasta, tolerancia from horarios_estado " &
            "where cod_grupo = @p0 and cod_cuenta = @p1 and chk_hab <> 2 order by nro_dia, desde, id", grupo, cuenta)
        o.horariosPermitidos = Tabla("horariosPermitidos", "select usuario_numero, dia, entrada, horas, salida, tolerancia from horarios_usuarios_permitidos " &
            "where cod_grupo = @p0 and cod_cuenta = @p1 order by usuario_numero, nro_dia, entrada, id", grupo, cuenta)
        o.notas_detalle = traerNotasCuenta(grupo, cuenta)
        o.notas_detalle.TableName = "notas_detalle"

        If o.resultado <> 0 Then
            ' Nothing of an account outside the scope; the columns stay for the grids.
            For Each tabla As DataTable In New DataTable() {o.contactos, o.zonas, o.usuarios, o.senales, o.horariosEstados, o.horariosPermitidos, o.notas_detalle}
                tabla.Rows.Clear()
            Next
        End If
        Console.WriteLine("  traerDatosCuenta " & grupo & "-" & cuenta & ": resultado " & o.resultado & ", " & o.contactos.Rows.Count & " contacts, " &
            o.zonas.Rows.Count & " zones, " & o.usuarios.Rows.Count & " users, " & o.senales.Rows.Count & " signals")
        Return o
    End Function

    ' The first cell of a lookup as text ("" when there is none).
    Function Nombre(sql As String, ParamArray valores() As Object) As String
        Dim v As Object = Escalar(sql, valores)
        If v Is Nothing OrElse IsDBNull(v) Then Return ""
        Return v.ToString()
    End Function

    ' --- traerNotasCuenta --------------------------------------------------------------------
    Function traerNotasCuenta(grupo As String, cuenta As String) As DataTable
        Return Tabla("notas", "select cod_nota, date_format(`timestamp`, '%d/%m/%Y %H:%i:%s') as `timestamp`, titulo, nota, " &
            "case when ifnull(year(desde), 0) = 0 then '' else date_format(desde, '%d/%m/%Y %H:%i:%s') end as desde, " &
            "case when ifnull(year(hasta), 0) = 0 then '' else date_format(hasta, '%d/%m/%Y %H:%i:%s') end as hasta, " &
            "operador, temporal+0 as temporal, emergente+0 as emergente " &
            "from notas where cod_grupo = @p0 and cod_cuenta = @p1 order by notas.`timestamp` desc, cod_nota desc", grupo, cuenta)
    End Function

    ' --- abrirGenerico / ejecutaGenerico: the client's SQL text as received ------------------
    ' donde (principal / secondary server) is ignored: there is one database.
    Function abrirGenerico(strsql As String, donde As Boolean) As DataTable
        Try
            Dim t As DataTable = Tabla("datos", strsql)
            Console.WriteLine("  abrirGenerico: " & t.Rows.Count & " rows, " & t.Columns.Count & " columns")
            Return t
        Catch ex As Exception
            Console.WriteLine("  abrirGenerico SQL error: " & ex.Message)
            Return New DataTable("datos")
        End Try
    End Function

    Function ejecutaGenerico(strsql As String) As Integer
        Try
            Dim n As Integer = Ejecutar(strsql)
            Console.WriteLine("  ejecutaGenerico: " & n & " rows affected")
            Return n
        Catch ex As Exception
            Console.WriteLine("  ejecutaGenerico SQL error: " & ex.Message)
            Return -1
        End Try
    End Function

    ' --- traeFiltros -------------------------------------------------------------------------
    ' Every filter of the account, newest first (GUESS: expired ones too; the client deletes them).
    Function traeFiltros(grupo As String, cuenta As String) As DataTable
        Return Tabla("filtros", "select date_format(f.creacion, '%d/%m/%Y %H:%i:%s') as creacion, f.cantidad, f.codigo, " &
            "ifnull(f.desc_codigo, '') as desc_codigo, f.parametro, ifnull(f.desc_parametro, '') as desc_parametro, " &
            "ifnull(op.nom_operador, '') as nom_operador, ifnull(op.ape_operador, '') as ape_operador, f.id " &
            "from n_filtros f left join n_operadores op on op.cod_operador = f.operador " &
            "where f.cod_grupo = @p0 and f.cod_cuenta = @p1 order by f.creacion desc, f.id desc", grupo, cuenta)
    End Function

    ' --- traerHistoricoCuenta ----------------------------------------------------------------
    ' That day's log_eventos rows of the account (GUESS), in time order.
    Function traerHistoricoCuenta(grupo As String, cuenta As String, fecha As Date) As DataTable
        Dim dia As Date = fecha.Date
        Return Tabla("historico", "select date_format(`datetime`, '%d/%m/%Y %H:%i:%s') as fecha, ifnull(codigo, '') as codigo, " &
            "ifnull(parametro, '') as parametro, ifnull(descripcion, '') as descripcion, ifnull(estado, '') as estado, " &
            "case when restablecido is null then '' else date_format(restablecido, '%d/%m/%Y %H:%i:%s') end as restablecido, " &
            "ifnull(operador, '') as operador, mensajes, cod_evento " &
            "from log_eventos where cod_grupo = @p0 and cod_cuenta = @p1 and `datetime` >= @p2 and `datetime` < @p3 " &
            "order by `datetime`, cod_evento", grupo, cuenta, dia, dia.AddDays(1))
    End Function

    ' --- novedades ---------------------------------------------------------------------------
    ' Events since fecha ("yyyyMMddHHmmss") of the accounts in scope, mino "" = every retailer.
    ' 11 columns by position. opMa is not used (GUESS: the scope already limits a retailer).
    Function novedades(gr As String, mi As String, opMa As String, fecha As String, mino As String) As DataTable
        Dim desde As Date
        If Not Date.TryParseExact(fecha.Trim, "yyyyMMddHHmmss", CultureInfo.InvariantCulture, DateTimeStyles.None, desde) Then desde = Today
        Dim sql As String = "select concat(le.cod_grupo, '-', le.cod_cuenta) as cuenta, ifnull(le.estado, '') as estado_evento, " &
            "date_format(le.`datetime`, '%Y%m%d%H%i%s') as fecha, " &
            "case when le.restablecido is null then '' else date_format(le.restablecido, '%Y%m%d%H%i%s') end as restablecido, " &
            "ifnull(le.descripcion, '') as descripcion, ifnull(ce.nom_estado, '') as estado_cuenta, ifnull(c.minorista, '') as minorista, " &
            "concat(ifnull(c.apellido, ''), ', ', ifnull(c.nombre, '')) as nombre, ifnull(m.mail_minorista, '') as correo, " &
            "(select date_format(max(u.`datetime`), '%Y%m%d%H%i%s') from log_eventos u where u.cod_grupo = le.cod_grupo and u.cod_cuenta = le.cod_cuenta) as ultima_senal, " &
            "c.test as periodo_test " &
            "from log_eventos le join cuentas c on c.cod_grupo = le.cod_grupo and c.cod_cuenta = le.cod_cuenta " &
            "left join minoristas m on m.cod_minorista = c.minorista left join cuenta_estados ce on ce.cod_estado = c.cod_estado " &
            "where le.`datetime` >= @p0 and (le.cod_grupo, le.cod_cuenta) in (select cod_grupo, cod_cuenta from cuentas where 1=1" & Ambito(gr, mi) & ")"
        If mino.Trim <> "" Then sql &= " and c.minorista = @p1"
        sql &= " order by le.`datetime`, le.cod_evento"
        Try
            Dim t As DataTable = Tabla("novedades", sql, desde, mino.Trim)
            Console.WriteLine("  novedades since " & desde.ToString("yyyy-MM-dd HH:mm:ss") & ": " & t.Rows.Count & " rows")
            Return t
        Catch ex As Exception
            Console.WriteLine("  novedades error: " & ex.Message)
            Return New DataTable("novedades")
        End Try
    End Function

    ' --- generaCodigo ------------------------------------------------------------------------
    ' A new 6-digit activation code for the user (usuario = usuario_numero), stored in
    ' codigos_activacion (earlier unused codes of that user are marked used). When sms asks for
    ' it (anything but "", 0, NO, N, FALSE) a row goes to sms_salientes: to sms itself when it is a
    ' phone number, else to the user's ISIS Caller_Id, else to the account's phone. "" when the
    ' account does not exist.
    Function generaCodigo(grupo As String, cuenta As String, usuario As String, sms As String) As String
        If CInt(Escalar("select count(*) from cuentas where cod_grupo = @p0 and cod_cuenta = @p1", grupo, cuenta)) = 0 Then
            Console.WriteLine("  generaCodigo: no account " & grupo & "-" & cuenta)
            Return ""
        End If
        Dim codigo As String
        SyncLock azar
            codigo = azar.Next(100000, 1000000).ToString()
        End SyncLock
        Ejecutar("update codigos_activacion set usado = 1 where cod_grupo = @p0 and cod_cuenta = @p1 and usuario_numero = @p2 and usado = 0", grupo, cuenta, usuario.Trim)
        Ejecutar("insert into codigos_activacion (cod_grupo, cod_cuenta, usuario_numero, codigo, creado) values (@p0, @p1, @p2, @p3, now())", grupo, cuenta, usuario.Trim, codigo)

        Dim pide As String = sms.Trim.ToUpper
        If pide <> "" AndAlso pide <> "0" AndAlso pide <> "NO" AndAlso pide <> "N" AndAlso pide <> "FALSE" Then
            Dim destino As String = ""
            Dim digitos As String = ""
            For Each c As Char In sms
                If Char.IsDigit(c) Then digitos &= c
            Next
            If digitos.Length >= 6 Then
                destino = sms.Trim
            Else
                destino = Nombre("select Caller_Id from n_isis where cod_grupo = @p0 and cod_cuenta = @p1 and usuario_permitido = @p2 order by id desc limit 1",
                    grupo, cuenta, CInt(Val(usuario)))
                If destino.Trim = "" Then destino = Nombre("select telefonos from cuentas where cod_grupo = @p0 and cod_cuenta = @p1", grupo, cuenta)
            End If
            Ejecutar("insert into sms_salientes (fecha, cod_grupo, cod_cuenta, destino, texto) values (now(), @p0, @p1, @p2, @p3)",
                grupo, cuenta, destino, "Su codigo de activacion es " & codigo)
            Console.WriteLine("  generaCodigo: SMS queued to " & destino)
        End If
        Console.WriteLine("  generaCodigo " & grupo & "-" & cuenta & " user " & usuario & ": " & codigo)
        Return codigo
    End Function

End Module
