-- ---------------------------------------------------------------------------
-- Stand-in for the missing Admin web service's database: the MariaDB schema that
-- stubs/AdminServer (the Admin web service stand-in) and the client's own SQL
-- (sent through abrirGenerico / ejecutaGenerico) use.  Loaded by stubs/start.sh.
--
-- Derived from the client's SQL.  Added for the server: derechos / grupos /
-- mayorista in n_operadores, horarios in minoristas, the event columns of
-- log_eventos, comment text in the log_comentarios_* tables, and the tables
-- configuracion, tipo_usuario, tipo_parametro, estados_service,
-- codigos_activacion, sms_salientes.
--
-- Run with lower_case_table_names=1 and a non-strict sql_mode (stubs/start.sh does).
-- ---------------------------------------------------------------------------

SET NAMES utf8mb4;

-- Accounts. frmAltadeCuentas.grabar.vb, frmModifServiciosTecnicos.modificar.vb,
-- frmAbonadosEntorno.vb, frmFiltros.vb, frmFiltrosVer.vb,
-- frmVerifica_senales_exceso.vb.  REPLACE INTO relies on (cod_grupo,cod_cuenta).
CREATE TABLE IF NOT EXISTS cuentas (
  cod_grupo            VARCHAR(10)  NOT NULL,
  cod_cuenta           VARCHAR(10)  NOT NULL,
  tipo_alarma          INT          NOT NULL DEFAULT 0,
  tipo_cuenta          INT          NOT NULL DEFAULT 0,
  cod_estado           INT          NOT NULL DEFAULT 0,
  nombre               VARCHAR(100) NULL,
  apellido             VARCHAR(100) NULL,
  tipo_doc             VARCHAR(10)  NULL,
  nro_doc              VARCHAR(20)  NULL,
  direccion            VARCHAR(150) NULL,
  localidad            VARCHAR(100) NULL,
  barrio               VARCHAR(100) NULL,
  cod_postal           VARCHAR(20)  NULL,
  provincia            VARCHAR(100) NULL,
  pais                 VARCHAR(50)  NULL,
  telefonos            VARCHAR(100) NULL,
  email                VARCHAR(255) NULL,
  area                 VARCHAR(50)  NULL,
  clave                VARCHAR(50)  NULL,
  claveop              VARCHAR(50)  NULL,
  fecha_alta           DATE         NULL,
  fecha_baja           DATETIME     NULL,
  notas                TEXT         NULL,
  protocolo            VARCHAR(20)  NULL,
  test                 INT          NOT NULL DEFAULT 0,
  test2                INT          NOT NULL DEFAULT 0,
  minorista            VARCHAR(20)  NULL,
  grupo_senales        VARCHAR(10)  NULL,
  intellitest          TINYINT(1)   NOT NULL DEFAULT 0,
  chk_horario          TINYINT(1)   NOT NULL DEFAULT 0,
  chk_cambio_driver    TINYINT(1)   NOT NULL DEFAULT 0,
  chk_cambio_telefono  TINYINT(1)   NOT NULL DEFAULT 0,
  verificar            TINYINT(1)   NOT NULL DEFAULT 0,
  contactar            TINYINT(1)   NOT NULL DEFAULT 0,
  chk_policia          TINYINT(1)   NOT NULL DEFAULT 0,
  fecha_alta_policia   DATETIME     NULL,
  fecha_baja_policia   DATETIME     NULL,
  camaraWeb            VARCHAR(255) NULL,
  camaraUser           VARCHAR(100) NULL,
  camaraPass           VARCHAR(100) NULL,
  gps_lat              DOUBLE       NULL,
  gps_lon              DOUBLE       NULL,
  gps_OpNombre         VARCHAR(150) NULL,
  gps_OpCuando         DATETIME     NULL,
  PRIMARY KEY (cod_grupo, cod_cuenta)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- frmAltadeCuentas.grabar.vb (REPLACE INTO testeos(cod_cuenta,cod_grupo), delete).
CREATE TABLE IF NOT EXISTS testeos (
  cod_grupo   VARCHAR(10) NOT NULL,
  cod_cuenta  VARCHAR(10) NOT NULL,
  confiabilidad  INT NOT NULL DEFAULT 0,
  confiabilidad2 INT NOT NULL DEFAULT 0,
  PRIMARY KEY (cod_grupo, cod_cuenta)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Account contacts.  frmAltadeCuentas.grabar.vb: INSERT without cod_contacto,
-- REPLACE with the id read back from the grid.
CREATE TABLE IF NOT EXISTS contactos (
  cod_contacto         INT          NOT NULL AUTO_INCREMENT,
  cod_grupo            VARCHAR(10)  NOT NULL,
  cod_cuenta           VARCHAR(10)  NOT NULL,
  orden                VARCHAR(10)  NULL,
  nombre               VARCHAR(20)  NULL,
  apellido             VARCHAR(20)  NULL,
  telefonos            VARCHAR(30)  NULL,
  contrasena           VARCHAR(30)  NULL,
  direccion            VARCHAR(30)  NULL,
  chk_email            TINYINT(1)   NOT NULL DEFAULT 0,
  chk_sms              TINYINT(1)   NOT NULL DEFAULT 0,
  chk_llamar           TINYINT(1)   NOT NULL DEFAULT 0,
  chk_hab              TINYINT(1)   NOT NULL DEFAULT 1,
  chk_general          TINYINT(1)   NOT NULL DEFAULT 0,
  chk_emergencia       TINYINT(1)   NOT NULL DEFAULT 0,
  chk_tecnico          TINYINT(1)   NOT NULL DEFAULT 0,
  ultima_modificacion  DATE         NULL,
  PRIMARY KEY (cod_contacto)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Users allowed to arm/disarm.  frmAltadeCuentas.grabar.vb; the id name
-- cod_usuario_permitido is also special-cased in Module1.LlenarGrid.
CREATE TABLE IF NOT EXISTS usuarios_permitidos (
  cod_usuario_permitido INT          NOT NULL AUTO_INCREMENT,
  cod_grupo             VARCHAR(10)  NOT NULL,
  cod_cuenta            VARCHAR(10)  NOT NULL,
  usuario_numero        INT          NOT NULL DEFAULT 0,
  nombre                VARCHAR(50)  NULL,
  apellido              VARCHAR(50)  NULL,
  vigente               VARCHAR(2)   NULL,
  control_horario       VARCHAR(20)  NULL,   -- the users tab writes CmbControlHorario ("Super Usuario")
  palabra_secreta       VARCHAR(30)  NULL,
  tipo_usuario          VARCHAR(5)   NULL,
  chk_hab               TINYINT(1)   NOT NULL DEFAULT 1,
  PRIMARY KEY (cod_usuario_permitido)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- ISIS / phone users.  frmAltadeCuentas.grabar.vb (INSERT without id,
-- UPDATE ... WHERE id = <read-back id>).
CREATE TABLE IF NOT EXISTS n_isis (
  id                 INT          NOT NULL AUTO_INCREMENT,
  cod_grupo          VARCHAR(10)  NOT NULL,
  cod_cuenta         VARCHAR(10)  NOT NULL,
  usuario_permitido  INT          NOT NULL DEFAULT 0,
  nombre             VARCHAR(60)  NULL,
  apellido           VARCHAR(60)  NULL,
  periodo            VARCHAR(4)   NULL,
  claveDTMF          VARCHAR(4)   NULL,
  Caller_Id          VARCHAR(25)  NULL,
  texto              VARCHAR(100) NULL,
  linea_entrada      VARCHAR(10)  NULL,
  imei               VARCHAR(15)  NULL,
  bpm_usuario        VARCHAR(10)  NULL,
  PRIMARY KEY (id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Zones.  frmAltadeCuentas.grabar.vb (REPLACE INTO on the natural key),
-- frmModifServiciosTecnicos.grabarImprimir.vb (SELECT * ... ORDER BY nro_zona).
-- procede/camara are wide enough for the values as the client actually
-- binds them (externa -> procede, pertenece_a -> camara).
CREATE TABLE IF NOT EXISTS zonas (
  cod_grupo    VARCHAR(10)  NOT NULL,
  cod_cuenta   VARCHAR(10)  NOT NULL,
  nro_zona     VARCHAR(10)  NOT NULL,
  nombre       VARCHAR(30)  NULL,
  descripcion  VARCHAR(100) NULL,
  procede      VARCHAR(30)  NULL,
  camara       VARCHAR(30)  NULL,
  interna      TINYINT(1)   NOT NULL DEFAULT 0,
  externa      TINYINT(1)   NOT NULL DEFAULT 0,
  chk_hab      TINYINT(1)   NOT NULL DEFAULT 1,
  PRIMARY KEY (cod_grupo, cod_cuenta, nro_zona)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Account schedule.  frmAltadeCuentas.grabar.vb marks rows chk_hab=2, REPLACEs
-- the grid rows, then deletes rows still at 2; a surrogate id keeps several
-- ranges per day possible.
CREATE TABLE IF NOT EXISTS horarios_estado (
  id          INT          NOT NULL AUTO_INCREMENT,
  cod_grupo   VARCHAR(10)  NOT NULL,
  cod_cuenta  VARCHAR(10)  NOT NULL,
  dia         VARCHAR(5)   NULL,
  nro_dia     INT          NOT NULL DEFAULT 0,
  horas       DECIMAL(6,2) NULL,
  desde       VARCHAR(5)   NULL,
  hasta       VARCHAR(5)   NULL,
  tolerancia  VARCHAR(10)  NULL,
  desdeAV     INT          NOT NULL DEFAULT 0,
  hastaAV     INT          NOT NULL DEFAULT 0,
  chk_hab     TINYINT(1)   NOT NULL DEFAULT 1,
  PRIMARY KEY (id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Per-user schedule.  frmAltadeCuentas.grabar.vb (delete by user, insert).
CREATE TABLE IF NOT EXISTS horarios_usuarios_permitidos (
  id              INT          NOT NULL AUTO_INCREMENT,
  cod_grupo       VARCHAR(10)  NOT NULL,
  cod_cuenta      VARCHAR(10)  NOT NULL,
  usuario_numero  INT          NOT NULL DEFAULT 0,
  dia             VARCHAR(5)   NULL,
  nro_dia         INT          NOT NULL DEFAULT 0,
  entrada         VARCHAR(5)   NULL,
  salida          VARCHAR(5)   NULL,
  horas           DECIMAL(6,2) NULL,
  tolerancia      VARCHAR(10)  NULL,
  PRIMARY KEY (id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Per-account signal overrides.  frmAltadeCuentas.grabar.vb (REPLACE INTO,
-- delete by codigo+parametro+account).
CREATE TABLE IF NOT EXISTS n_m_personalizada (
  cod_grupo     VARCHAR(10)  NOT NULL,
  cod_cuenta    VARCHAR(10)  NOT NULL,
  codigo        VARCHAR(20)  NOT NULL,
  parametro     VARCHAR(20)  NOT NULL,
  UZ            VARCHAR(5)   NULL,
  accionar      TINYINT(1)   NOT NULL DEFAULT 0,
  email         TINYINT(1)   NOT NULL DEFAULT 0,
  sms           TINYINT(1)   NOT NULL DEFAULT 0,
  cod_accion    INT          NOT NULL DEFAULT 0,
  r_cod_accion  INT          NOT NULL DEFAULT 0,
  descripcion   VARCHAR(100) NULL,
  R_codigo      VARCHAR(20)  NULL,
  R_parametro   VARCHAR(20)  NULL,
  TRestaura     INT          NOT NULL DEFAULT 0,
  PRIMARY KEY (cod_grupo, cod_cuenta, codigo, parametro)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Signal templates (headers).  frmAltadeCuentas.grabar.vb, frmSenales.vb.
CREATE TABLE IF NOT EXISTS n_m_grupos (
  cod_grupal   VARCHAR(10)  NOT NULL,
  descripcion  VARCHAR(100) NULL,
  PRIMARY KEY (cod_grupal)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Signal template lines.  frmSenales.vb (SELECT mg.* ... JOIN acciones).
CREATE TABLE IF NOT EXISTS n_m_grupal (
  cod_grupal    VARCHAR(10)  NOT NULL,
  codigo        VARCHAR(20)  NOT NULL,
  parametro     VARCHAR(20)  NOT NULL,
  descripcion   VARCHAR(100) NULL,
  UZ            VARCHAR(5)   NULL,
  cod_accion    INT          NOT NULL DEFAULT 0,
  r_codigo      VARCHAR(20)  NULL,
  r_parametro   VARCHAR(20)  NULL,
  trestaura     INT          NOT NULL DEFAULT 0,
  r_cod_accion  INT          NOT NULL DEFAULT 0,
  PRIMARY KEY (cod_grupal, codigo, parametro)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Actions catalogue.  frmSenales.vb.
CREATE TABLE IF NOT EXISTS acciones (
  cod_accion  INT          NOT NULL,
  nom_accion  VARCHAR(100) NULL,
  PRIMARY KEY (cod_accion)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Alarm message templates.  frmSenales.vb (INSERT without key, LEFT JOIN acciones).
CREATE TABLE IF NOT EXISTS msg_alarmas (
  id              INT          NOT NULL AUTO_INCREMENT,
  protocolo       VARCHAR(100) NULL,
  codigo          VARCHAR(20)  NULL,
  parametro       VARCHAR(20)  NULL,
  desc_codigo     VARCHAR(100) NULL,
  desc_parametro  VARCHAR(100) NULL,
  cod_accion      INT          NOT NULL DEFAULT 0,
  PRIMARY KEY (id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Base signal list.  frmSenales.vb.
CREATE TABLE IF NOT EXISTS neptuno_senales (
  codigo     VARCHAR(20) NOT NULL,
  parametro  VARCHAR(20) NOT NULL,
  PRIMARY KEY (codigo, parametro)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Event log.  frmSenales.vb, frmVerifica_senales_exceso.vb (joined with cuentas).
-- No minorista column on purpose: frmVerifica_senales_exceso.vb relies on
-- an unqualified "minorista" resolving to cuentas only.
CREATE TABLE IF NOT EXISTS log_eventos (
  cod_evento  INT          NOT NULL AUTO_INCREMENT,
  cod_grupo   VARCHAR(10)  NOT NULL,
  cod_cuenta  VARCHAR(10)  NOT NULL,
  `datetime`  DATETIME     NULL,
  mensajes    INT          NOT NULL DEFAULT 0,
  -- Added for the server (traerHistoricoCuenta, novedades): what happened.
  codigo        VARCHAR(20)  NULL,
  parametro     VARCHAR(20)  NULL,
  descripcion   VARCHAR(150) NULL,
  estado        VARCHAR(30)  NULL,
  restablecido  DATETIME     NULL,
  operador      VARCHAR(100) NULL,
  PRIMARY KEY (cod_evento)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- frmSenales.vb (SELECT * ... WHERE cod_evento = '...'; only row count used).
CREATE TABLE IF NOT EXISTS log_comentarios_alarmas (
  id          INT NOT NULL AUTO_INCREMENT,
  cod_evento  INT NOT NULL DEFAULT 0,
  fecha       DATETIME     NULL,
  operador    VARCHAR(100) NULL,
  comentario  TEXT         NULL,
  PRIMARY KEY (id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS log_comentarios_llamadas (
  id          INT NOT NULL AUTO_INCREMENT,
  cod_evento  INT NOT NULL DEFAULT 0,
  fecha       DATETIME     NULL,
  operador    VARCHAR(100) NULL,
  comentario  TEXT         NULL,
  PRIMARY KEY (id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Driver log.  frmFiltros.vb (INSERT without key, "Select id from log_drivers").
CREATE TABLE IF NOT EXISTS log_drivers (
  id          INT          NOT NULL AUTO_INCREMENT,
  cod_grupo   VARCHAR(10)  NULL,
  cod_cuenta  VARCHAR(10)  NULL,
  codigo      VARCHAR(20)  NULL,
  parametro   VARCHAR(20)  NULL,
  cod_driver  VARCHAR(10)  NULL,
  nro_linea   INT          NOT NULL DEFAULT 0,
  receptora   INT          NOT NULL DEFAULT 0,
  texto       VARCHAR(255) NULL,
  PRIMARY KEY (id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Signal filters.  frmFiltros.vb (insert/delete), frmFiltrosVer.vb (join with
-- n_operadores and cuentas; reads fi.señal, which the client never writes).
CREATE TABLE IF NOT EXISTS n_filtros (
  id              INT          NOT NULL AUTO_INCREMENT,
  cod_grupo       VARCHAR(10)  NOT NULL,
  cod_cuenta      VARCHAR(10)  NOT NULL,
  creacion        DATETIME     NULL,
  cantidad        INT          NOT NULL DEFAULT 0,
  codigo          VARCHAR(20)  NULL,
  parametro       VARCHAR(20)  NULL,
  operador        INT          NOT NULL DEFAULT 0,
  desc_codigo     VARCHAR(100) NULL,
  desc_parametro  VARCHAR(100) NULL,
  `señal`         VARCHAR(100) NULL,
  PRIMARY KEY (id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Operators.  frmOperadores.vb, frmSesion.vb, frmFiltrosVer.vb.
-- cod_minorista only appears through OP_sql_gr/OP_sql_mi rewrites.
CREATE TABLE IF NOT EXISTS n_operadores (
  cod_operador   INT          NOT NULL AUTO_INCREMENT,
  username       VARCHAR(50)  NULL,
  clave          VARCHAR(50)  NULL,
  nom_operador   VARCHAR(50)  NULL,
  ape_operador   VARCHAR(50)  NULL,
  dir_operador   VARCHAR(150) NULL,
  tel_operador   VARCHAR(50)  NULL,
  activo         VARCHAR(2)   NULL,
  cod_minorista  VARCHAR(20)  NULL,
  -- Added for the server's Login (GUESS: the client never reads or writes them).
  -- derechos: rights level, lower = more rights; NULL = no security profile
  -- (Login answers -4; frmOperadores' INSERT leaves it NULL).
  derechos       INT          NULL,
  -- grupos: groups the operator may see, comma separated ('' = every group);
  -- Login turns it into OpSqlGr.
  grupos         VARCHAR(200) NOT NULL DEFAULT '',
  mayorista      TINYINT(1)   NOT NULL DEFAULT 0,
  PRIMARY KEY (cod_operador)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- frmSesion.vb.
CREATE TABLE IF NOT EXISTS login_history (
  id            INT         NOT NULL AUTO_INCREMENT,
  `datetime`    DATETIME    NULL,
  app           VARCHAR(20) NULL,
  cod_operador  INT         NOT NULL DEFAULT 0,
  out_in        VARCHAR(3)  NULL,
  PRIMARY KEY (id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Parser (field technician) users.  frmParser.vb, LlenarGrid(tabla =
-- "n_operadores_parser").  chk_hab defaults to 1 because the INSERT/REPLACE
-- omit it while the list filters on chk_hab = 1.
CREATE TABLE IF NOT EXISTS n_operadores_parser (
  cod_operador     INT          NOT NULL AUTO_INCREMENT,
  grupo            VARCHAR(10)  NULL,
  minorista        VARCHAR(20)  NULL,
  username         VARCHAR(50)  NULL,
  clave            VARCHAR(50)  NULL,
  nombre_apellido  VARCHAR(100) NULL,
  telefono         VARCHAR(50)  NULL,
  imei             VARCHAR(20)  NULL,
  ingreso          DATETIME     NULL,
  valido           DATETIME     NULL,
  token            INT          NOT NULL DEFAULT 0,
  permisos         VARCHAR(20)  NULL,
  bloqueado        TINYINT(1)   NOT NULL DEFAULT 0,
  dias             INT          NOT NULL DEFAULT 0,
  hora_inicio      TIME         NULL,
  hora_final       TIME         NULL,
  chk_hab          TINYINT(1)   NOT NULL DEFAULT 1,
  PRIMARY KEY (cod_operador)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Groups.  frmGrupos.vb (also as "Grupos" and via ExisteCodigo("Grupos",...)),
-- Funciones_varias.vb.
CREATE TABLE IF NOT EXISTS grupos (
  cod_grupo    VARCHAR(10)  NOT NULL,
  nombre       VARCHAR(100) NULL,
  descripcion  VARCHAR(255) NULL,
  PRIMARY KEY (cod_grupo)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Account types.  frmTiposDeCuentas.vb (INSERT without key),
-- frmModifServiciosTecnicos.modificar.vb (WHERE tipo_cuenta=<number>).
CREATE TABLE IF NOT EXISTS tipo_cuenta (
  tipo_cuenta      INT          NOT NULL AUTO_INCREMENT,
  nom_tipo_cuenta  VARCHAR(100) NULL,
  descripcion      VARCHAR(255) NULL,
  PRIMARY KEY (tipo_cuenta)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Alarm types.  frmTipoAlarma.vb (INSERT without key),
-- frmModifServiciosTecnicos.modificar.vb (WHERE tipo_alarma=<number>).
CREATE TABLE IF NOT EXISTS alarmas (
  tipo_alarma  INT          NOT NULL AUTO_INCREMENT,
  nom_alarma   VARCHAR(100) NULL,
  descripcion  VARCHAR(255) NULL,
  PRIMARY KEY (tipo_alarma)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Account states.  frmModifServiciosTecnicos.modificar.vb.
CREATE TABLE IF NOT EXISTS cuenta_estados (
  cod_estado  INT         NOT NULL,
  nom_estado  VARCHAR(50) NULL,
  PRIMARY KEY (cod_estado)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Retailers.  frmAltaMinoristas.vb (REPLACE INTO on cod_minorista, SELECT *),
-- frmAbonadosEntorno.vb (grupo / cod_minorista via OP_sql_* rewrites).
CREATE TABLE IF NOT EXISTS minoristas (
  cod_minorista         VARCHAR(20)  NOT NULL,
  nom_minorista         VARCHAR(100) NULL,
  dir_minorista         VARCHAR(150) NULL,
  mail_minorista        VARCHAR(255) NULL,
  tel1                  VARCHAR(50)  NULL,
  tel2                  VARCHAR(50)  NULL,
  tel3                  VARCHAR(50)  NULL,
  clave_alta_minorista  VARCHAR(50)  NULL,
  habilitado            INT          NOT NULL DEFAULT 0,
  codigo                VARCHAR(50)  NULL,
  razon_social          VARCHAR(150) NULL,
  secundario            TINYINT(1)   NOT NULL DEFAULT 0,
  grupo                 VARCHAR(10)  NULL,
  -- Added for Login.minorista_horarios (GUESS).
  horarios              TINYINT(1)   NOT NULL DEFAULT 0,
  PRIMARY KEY (cod_minorista)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Technical service orders.  frmModifServiciosTecnicos.nuevoBorrarBuscar / .grabarImprimir / .modificar.vb
-- (INSERT without cod_service, ORDER BY cod_service DESC, Val(cod_service)).
CREATE TABLE IF NOT EXISTS services (
  cod_service         INT           NOT NULL AUTO_INCREMENT,
  cod_grupo           VARCHAR(10)   NOT NULL,
  cod_cuenta          VARCHAR(10)   NOT NULL,
  fechapedido         DATETIME      NULL,
  cod_operador        VARCHAR(10)   NULL,
  cod_instalador      VARCHAR(20)   NULL,
  cod_tecnico         VARCHAR(20)   NULL,
  cod_tipo_service    VARCHAR(20)   NULL,
  cod_estado          VARCHAR(1)    NULL,
  fechaatendido       DATETIME      NULL,
  horaatendido        TIME          NULL,
  fechaterminado      DATETIME      NULL,
  fechavencegarantia  DATETIME      NULL,
  fecha_alarma        DATETIME      NULL,
  motivo_alta         VARCHAR(255)  NULL,
  motivo_baja         VARCHAR(255)  NULL,
  comentarios         TEXT          NULL,
  factura             VARCHAR(50)   NULL,
  materiales          TEXT          NULL,
  manodeobra          TEXT          NULL,
  importe             DECIMAL(12,2) NOT NULL DEFAULT 0,
  manual_auto         VARCHAR(1)    NULL,
  cod_comercial       VARCHAR(20)   NULL,
  zona_modo           VARCHAR(50)   NULL,
  dispositivo         VARCHAR(50)   NULL,
  cod_falla           VARCHAR(20)   NULL,
  prioridad           VARCHAR(10)   NULL,
  PRIMARY KEY (cod_service)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Audit trail, written by most forms.  cod_cuenta is wide because
-- frmGrupos.vb stores "'<operator name>'" there; dato holds whole
-- transcripts of a save (frmAltadeCuentas.grabar.vb).
CREATE TABLE IF NOT EXISTS auditoria (
  id          INT          NOT NULL AUTO_INCREMENT,
  cod_grupo   VARCHAR(10)  NULL,
  cod_cuenta  VARCHAR(100) NULL,
  operador    VARCHAR(100) NULL,
  fecha       DATETIME     NULL,
  dato        MEDIUMTEXT   NULL,
  PRIMARY KEY (id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Account notes.  frmNota.vb (INSERT without cod_nota, REPLACE with it).
CREATE TABLE IF NOT EXISTS notas (
  cod_nota     INT          NOT NULL AUTO_INCREMENT,
  `timestamp`  DATETIME     NULL,
  cod_grupo    VARCHAR(10)  NOT NULL,
  cod_cuenta   VARCHAR(10)  NOT NULL,
  titulo       VARCHAR(100) NULL,
  nota         TEXT         NULL,
  desde        DATETIME     NULL,
  hasta        DATETIME     NULL,
  operador     VARCHAR(40)  NULL,
  temporal     TINYINT(1)   NOT NULL DEFAULT 0,
  emergente    TINYINT(1)   NOT NULL DEFAULT 0,
  PRIMARY KEY (cod_nota)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Account equivalences.  frmEquivalencias.vb (SELECT *, INSERT without id).
CREATE TABLE IF NOT EXISTS equivalencias (
  id          INT         NOT NULL AUTO_INCREMENT,
  in_drv      VARCHAR(20) NULL,
  in_cuenta   VARCHAR(20) NULL,
  out_grupo   VARCHAR(10) NULL,
  out_cuenta  VARCHAR(10) NULL,
  PRIMARY KEY (id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- National holidays.  frmFeriados.vb (INSERT without id, delete by id).
CREATE TABLE IF NOT EXISTS feriados (
  id           INT          NOT NULL AUTO_INCREMENT,
  dia          INT          NOT NULL DEFAULT 0,
  mes          INT          NOT NULL DEFAULT 0,
  descripcion  VARCHAR(100) NULL,
  PRIMARY KEY (id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- ---------------------------------------------------------------------------
-- Tables of the server only (the client never names them).
-- ---------------------------------------------------------------------------

-- Settings read by Login and Precarga (clave_borrado, clave_disponible,
-- clave_habilitado, umbral, dias_historico, nombre_exe, tamanio_admin, gmap1,
-- gmap2, and optionally version_admin_min / version_admin_nueva in MMmmRRR form:
-- when absent, Login answers the caller's own version, so no update is forced).
CREATE TABLE IF NOT EXISTS configuracion (
  clave  VARCHAR(50)  NOT NULL,
  valor  VARCHAR(255) NULL,
  PRIMARY KEY (clave)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Precarga.tipoUsuario / tipoUsuario_cod (usuarios_permitidos.tipo_usuario).
CREATE TABLE IF NOT EXISTS tipo_usuario (
  cod_tipo_usuario  VARCHAR(5)   NOT NULL,
  nom_tipo_usuario  VARCHAR(50)  NULL,
  PRIMARY KEY (cod_tipo_usuario)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Precarga.tipoParametro / tipoParametro_cod (the signals' UZ column).
CREATE TABLE IF NOT EXISTS tipo_parametro (
  cod_tipo_parametro  VARCHAR(5)   NOT NULL,
  nom_tipo_parametro  VARCHAR(50)  NULL,
  PRIMARY KEY (cod_tipo_parametro)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Precarga.estadoService: the states of a technical service (services.cod_estado).
CREATE TABLE IF NOT EXISTS estados_service (
  cod_estado  VARCHAR(1)   NOT NULL,
  nom_estado  VARCHAR(50)  NULL,
  orden       INT          NOT NULL DEFAULT 0,
  PRIMARY KEY (cod_estado)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- generaCodigo: activation codes made for an account's user.
CREATE TABLE IF NOT EXISTS codigos_activacion (
  id              INT          NOT NULL AUTO_INCREMENT,
  cod_grupo       VARCHAR(10)  NOT NULL,
  cod_cuenta      VARCHAR(10)  NOT NULL,
  usuario_numero  VARCHAR(10)  NOT NULL,
  codigo          VARCHAR(10)  NOT NULL,
  creado          DATETIME     NULL,
  usado           TINYINT(1)   NOT NULL DEFAULT 0,
  PRIMARY KEY (id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- generaCodigo: SMS queued for sending (nothing sends them here).
CREATE TABLE IF NOT EXISTS sms_salientes (
  id          INT          NOT NULL AUTO_INCREMENT,
  fecha       DATETIME     NULL,
  cod_grupo   VARCHAR(10)  NULL,
  cod_cuenta  VARCHAR(10)  NULL,
  destino     VARCHAR(30)  NULL,
  texto       VARCHAR(160) NULL,
  enviado     TINYINT(1)   NOT NULL DEFAULT 0,
  PRIMARY KEY (id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
