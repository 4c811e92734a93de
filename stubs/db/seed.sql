-- ---------------------------------------------------------------------------
-- Stand-in for the missing Admin web service's data: a small seed for the
-- database that stubs/AdminServer (the Admin web service stand-in) reads.
-- Loaded by stubs/start.sh after schema.sql (ZT_RESEED=1 drops and reloads it).
-- Dates of the event log are relative to the day it is loaded (today, yesterday).
-- ---------------------------------------------------------------------------

SET NAMES utf8mb4;

-- Operators: user / password = username.  derechos: lower = more rights.
-- "mino" belongs to retailer MIN1 and sees groups 001 and 002 (only MIN1's accounts).
-- "baja" is inactive (Login -3); "sinperfil" has no rights level (Login -4).
INSERT INTO n_operadores (cod_operador, username, clave, nom_operador, ape_operador, dir_operador, tel_operador, activo, cod_minorista, derechos, grupos, mayorista) VALUES
 (1, 'admin',     'admin',     'Administrador', 'Central',  'Oficina central', '3414000001', 'SI', '',     0,    '',        0),
 (2, 'super',     'super',     'Susana',        'Supervisor','Oficina central', '3414000002', 'SI', '',     1,    '',        0),
 (3, 'oper3',     'oper3',     'Oscar',         'Operador', 'Oficina central', '3414000003', 'SI', '',     3,    '',        0),
 (4, 'oper6',     'oper6',     'Olga',          'Consulta', 'Oficina central', '3414000006', 'SI', '',     6,    '',        0),
 (5, 'mino',      'mino',      'Mario',         'Minorista','Sucursal Norte',  '3414000005', 'SI', 'MIN1', 5,    '001,002', 0),
 (6, 'baja',      'baja',      'Bruno',         'Baja',     '',                '',           'NO', '',     3,    '',        0),
 (7, 'sinperfil', 'sinperfil', 'Silvia',        'Sinperfil','',                '',           'SI', '',     NULL, '',        0);

INSERT INTO grupos (cod_grupo, nombre, descripcion) VALUES
 ('001', 'Rosario', 'Cuentas de Rosario y alrededores'),
 ('002', 'Cordoba', 'Cuentas de Cordoba'),
 ('003', 'Reserva', 'Grupo sin cuentas');

INSERT INTO minoristas (cod_minorista, nom_minorista, dir_minorista, mail_minorista, tel1, tel2, tel3, clave_alta_minorista, habilitado, codigo, razon_social, secundario, grupo, horarios) VALUES
 ('MIN1', 'Seguridad Norte', 'Cordoba 1234, Rosario', 'norte@minorista.example', '3414111111', '', '', 'alta1', 1, 'HK001', 'Seguridad Norte S.R.L.', 0, '001', 1),
 ('MIN2', 'Alarmas Sur',     'Colon 55, Cordoba',     'sur@minorista.example',   '3514222222', '', '', 'alta2', 1, 'HK002', 'Alarmas Sur S.A.',       0, '002', 0);

INSERT INTO tipo_cuenta (tipo_cuenta, nom_tipo_cuenta, descripcion) VALUES
 (1, 'DOMICILIARIA', 'Casa de familia'),
 (2, 'COMERCIAL',    'Comercio'),
 (3, 'INDUSTRIAL',   'Planta industrial');

INSERT INTO alarmas (tipo_alarma, nom_alarma, descripcion) VALUES
 (1, 'DSC POWER 832', 'Panel DSC'),
 (2, 'PARADOX SP4000', 'Panel Paradox'),
 (3, 'GARNET 800', 'Panel Garnet');

-- Account states: codes are contiguous from 0 (the client saves cod_estado =
-- cmbEstado.SelectedIndex - 1, Precarga puts a placeholder at index 0).
INSERT INTO cuenta_estados (cod_estado, nom_estado) VALUES
 (0, 'NO HABILITADO'),
 (1, 'HABILITADO'),
 (2, 'SUSPENDIDO'),
 (3, 'BORRADO'),
 (4, 'EN FALLA'),
 (5, 'DISPONIBLE');

INSERT INTO acciones (cod_accion, nom_accion) VALUES
 (0, 'NINGUNA'),
 (1, 'LLAMAR CONTACTOS'),
 (2, 'ENVIAR MOVIL'),
 (3, 'SOLO REGISTRAR'),
 (4, 'AVISAR POLICIA');

INSERT INTO tipo_usuario (cod_tipo_usuario, nom_tipo_usuario) VALUES
 ('G', 'General'),
 ('M', 'Maestro'),
 ('T', 'Temporal');

INSERT INTO tipo_parametro (cod_tipo_parametro, nom_tipo_parametro) VALUES
 ('Z', 'Zona'),
 ('U', 'Usuario'),
 ('N', 'Ninguno');

INSERT INTO estados_service (cod_estado, nom_estado, orden) VALUES
 ('P', 'Pendiente', 1),
 ('T', 'Terminado', 2),
 ('X', 'Anulado', 3),
 ('C', 'En curso', 4);

INSERT INTO configuracion (clave, valor) VALUES
 ('clave_borrado',    'borrar123'),
 ('clave_disponible', 'disp123'),
 ('clave_habilitado', 'hab123'),
 ('umbral',           '10'),
 ('dias_historico',   '30'),
 ('nombre_exe',       'ZalteTix.exe'),
 ('tamanio_admin',    '0'),
 ('gmap1',            ''),
 ('gmap2',            '');

-- Signal templates.
INSERT INTO n_m_grupos (cod_grupal, descripcion) VALUES
 ('001', 'PLANTILLA RESIDENCIAL'),
 ('002', 'PLANTILLA COMERCIAL');

INSERT INTO n_m_grupal (cod_grupal, codigo, parametro, descripcion, UZ, cod_accion, r_codigo, r_parametro, trestaura, r_cod_accion) VALUES
 ('001', 'E130', '001', 'ALARMA DE ROBO',     'Z', 1, 'R130', '001', 5, 3),
 ('001', 'E401', '001', 'APERTURA',           'U', 3, 'R401', '001', 0, 3),
 ('002', 'E130', '001', 'ALARMA DE ROBO',     'Z', 4, 'R130', '001', 5, 3),
 ('002', 'E301', '000', 'CORTE DE ENERGIA',   'N', 2, 'R301', '000', 10, 3);

INSERT INTO neptuno_senales (codigo, parametro) VALUES
 ('E130', '001'), ('E401', '001'), ('E301', '000'), ('E602', '000');

INSERT INTO msg_alarmas (protocolo, codigo, parametro, desc_codigo, desc_parametro, cod_accion) VALUES
 ('CONTACT ID', 'E130', '001', 'ALARMA DE ROBO', 'ZONA 1', 1),
 ('CONTACT ID', 'E401', '001', 'APERTURA', 'USUARIO 1', 3),
 ('CONTACT ID', 'E602', '000', 'TEST PERIODICO', '', 3);
-- The lines of a listed template, so that a new one can be based on it (frmSenales.vb compares
-- protocolo with the whole combo text "[cod_grupal] descripcion").
INSERT INTO msg_alarmas (protocolo, codigo, parametro, desc_codigo, desc_parametro, cod_accion) VALUES
 ('[001] PLANTILLA RESIDENCIAL', 'E130', '001', 'ALARMA DE ROBO', 'ZONA 1', 1),
 ('[001] PLANTILLA RESIDENCIAL', 'E401', '001', 'APERTURA', 'USUARIO 1', 3);

INSERT INTO feriados (dia, mes, descripcion) VALUES
 (1, 1, 'Anio nuevo'),
 (25, 5, 'Revolucion de Mayo'),
 (9, 7, 'Dia de la Independencia');

-- ---------------------------------------------------------------------------
-- Account 001-0001: the complete one (retailer MIN1, HABILITADO).
-- ---------------------------------------------------------------------------
INSERT INTO cuentas (cod_grupo, cod_cuenta, tipo_alarma, tipo_cuenta, cod_estado, nombre, apellido, tipo_doc, nro_doc,
  direccion, localidad, barrio, cod_postal, provincia, pais, telefonos, email, area, clave, claveop, fecha_alta, fecha_baja,
  notas, protocolo, test, test2, minorista, grupo_senales, intellitest, chk_horario, chk_cambio_driver, chk_cambio_telefono,
  verificar, contactar, chk_policia, fecha_alta_policia, fecha_baja_policia, camaraWeb, camaraUser, camaraPass,
  gps_lat, gps_lon, gps_OpNombre, gps_OpCuando) VALUES
 ('001', '0001', 1, 1, 1, 'Juan', 'Perez', 'D.N.I.', '20111222',
  'Av. Pellegrini 1500', 'Rosario', 'Centro', '2000', 'Santa Fe', 'Argentina', '3415551234',
  'juan.perez@correo.example|casa.perez@correo.example', '341', 'TANGO', 'ALFA', '2020-03-15', NULL,
  'Perro en el patio trasero', ' ', 24, 48, 'MIN1', '001', 0, 1, 0, 0,
  1, 0, 0, NULL, NULL, 'http://camaras.example/0001', 'camuser', 'campass',
  -32.9468, -60.6393, 'Administrador, Central', '2024-01-10 10:00:00');

INSERT INTO testeos (cod_grupo, cod_cuenta, confiabilidad, confiabilidad2) VALUES ('001', '0001', 97, 88);

INSERT INTO contactos (cod_contacto, cod_grupo, cod_cuenta, orden, nombre, apellido, telefonos, contrasena, direccion,
  chk_email, chk_sms, chk_llamar, chk_hab, chk_general, chk_emergencia, chk_tecnico, ultima_modificacion) VALUES
 (1, '001', '0001', '1', 'Juan',   'Perez',  '3415551234', 'TANGO',  'Av. Pellegrini 1500', 1, 1, 1, 1, 1, 1, 1, '2023-05-02'),
 (2, '001', '0001', '2', 'Laura',  'Perez',  '3415559876', 'LIMA',   'Av. Pellegrini 1500', 1, 0, 1, 1, 1, 0, 0, '2023-05-02'),
 (3, '001', '0001', '3', 'Carlos', 'Ruiz',   '3414447777', 'DELTA',  'Mitre 300',           0, 1, 1, 1, 0, 1, 0, '2022-11-20'),
 (4, '001', '0001', '4', 'Pedro',  'Antiguo','3414440000', 'ECO',    'San Martin 10',       0, 0, 1, 0, 0, 0, 0, '2019-01-01');

INSERT INTO zonas (cod_grupo, cod_cuenta, nro_zona, nombre, descripcion, procede, camara, interna, externa, chk_hab) VALUES
 ('001', '0001', '1', 'PUERTA PRINCIPAL', 'Magnetico puerta de entrada', '1', 'CAM1', 0, 1, 1),
 ('001', '0001', '2', 'LIVING',           'Infrarrojo living',           '0', '',     1, 0, 1),
 ('001', '0001', '3', 'GARAGE',           'Infrarrojo garage',           '0', 'CAM2', 1, 0, 1);

INSERT INTO usuarios_permitidos (cod_usuario_permitido, cod_grupo, cod_cuenta, usuario_numero, nombre, apellido, vigente,
  control_horario, palabra_secreta, tipo_usuario, chk_hab) VALUES
 (1, '001', '0001', 1, 'Juan',  'Perez', 'SI', 'SI', 'TANGO', 'M', 1),
 (2, '001', '0001', 2, 'Maria', 'Lopez', 'SI', 'NO', 'SIERRA', 'G', 1);

INSERT INTO n_isis (id, cod_grupo, cod_cuenta, usuario_permitido, nombre, apellido, periodo, claveDTMF, Caller_Id, texto,
  linea_entrada, imei, bpm_usuario) VALUES
 (1, '001', '0001', 1, 'Juan', 'Perez', '60', '1234', '3415551234', 'Juan Perez, titular', '0', '356938035643809', 'PIRRW');

-- User 2 may arm/disarm only Monday to Friday 08:00-18:00.
INSERT INTO horarios_usuarios_permitidos (cod_grupo, cod_cuenta, usuario_numero, dia, nro_dia, entrada, salida, horas, tolerancia) VALUES
 ('001', '0001', 2, 'Lu', 1, '08:00', '18:00', 10.00, '15'),
 ('001', '0001', 2, 'Ma', 2, '08:00', '18:00', 10.00, '15'),
 ('001', '0001', 2, 'Mi', 3, '08:00', '18:00', 10.00, '15'),
 ('001', '0001', 2, 'Ju', 4, '08:00', '18:00', 10.00, '15'),
 ('001', '0001', 2, 'Vi', 5, '08:00', '18:00', 10.00, '15');

INSERT INTO n_m_personalizada (cod_grupo, cod_cuenta, codigo, parametro, UZ, accionar, email, sms, cod_accion, r_cod_accion,
  descripcion, R_codigo, R_parametro, TRestaura) VALUES
 ('001', '0001', 'E130', '002', 'Z', 1, 1, 0, 1, 3, 'ROBO LIVING',   'R130', '002', 5),
 ('001', '0001', 'E401', '002', 'U', 0, 0, 1, 3, 0, 'APERTURA MARIA', 'R401', '002', 0);

-- The account must be armed on working days 20:00-08:00 (12 hours).
INSERT INTO horarios_estado (cod_grupo, cod_cuenta, dia, nro_dia, horas, desde, hasta, tolerancia, desdeAV, hastaAV, chk_hab) VALUES
 ('001', '0001', 'Lu', 1, 12.00, '20:00', '08:00', '30', 0, 0, 1),
 ('001', '0001', 'Ma', 2, 12.00, '20:00', '08:00', '30', 0, 0, 1),
 ('001', '0001', 'Mi', 3, 12.00, '20:00', '08:00', '30', 0, 0, 1),
 ('001', '0001', 'Ju', 4, 12.00, '20:00', '08:00', '30', 0, 0, 1),
 ('001', '0001', 'Vi', 5, 12.00, '20:00', '08:00', '30', 0, 0, 0);

INSERT INTO notas (cod_nota, `timestamp`, cod_grupo, cod_cuenta, titulo, nota, desde, hasta, operador, temporal, emergente) VALUES
 (1, NOW() - INTERVAL 2 DAY, '001', '0001', 'Vacaciones', 'La familia esta de viaje, llamar primero a Carlos Ruiz.',
  CURDATE() - INTERVAL 2 DAY, CURDATE() + INTERVAL 10 DAY, 'Administrador, Central', 1, 1),
 (2, NOW() - INTERVAL 30 DAY, '001', '0001', 'Llaves', 'El vecino del 2do piso tiene llaves.',
  '0000-00-00 00:00:00', '0000-00-00 00:00:00', 'Susana, Supervisor', 0, 0);

INSERT INTO log_eventos (cod_evento, cod_grupo, cod_cuenta, `datetime`, mensajes, codigo, parametro, descripcion, estado, restablecido, operador) VALUES
 (1, '001', '0001', CURDATE() - INTERVAL 1 DAY + INTERVAL '07:58:10' HOUR_SECOND, 0, 'E401', '001', 'APERTURA USUARIO 1',  'APERTURA', NULL, ''),
 (2, '001', '0001', CURDATE() - INTERVAL 1 DAY + INTERVAL '20:05:00' HOUR_SECOND, 0, 'R401', '001', 'CIERRE USUARIO 1',    'CIERRE',   NULL, ''),
 (3, '001', '0001', CURDATE() - INTERVAL 1 DAY + INTERVAL '23:40:31' HOUR_SECOND, 2, 'E130', '002', 'ALARMA DE ROBO LIVING', 'ALARMA',
     CURDATE() - INTERVAL 1 DAY + INTERVAL '23:52:00' HOUR_SECOND, 'Oscar, Operador'),
 (4, '001', '0001', CURDATE() + INTERVAL '00:00:05' HOUR_SECOND, 0, 'E602', '000', 'TEST PERIODICO', 'TEST', NULL, ''),
 (5, '001', '0001', CURDATE() + INTERVAL '00:01:00' HOUR_SECOND, 1, 'E301', '000', 'CORTE DE ENERGIA', 'FALLA', NULL, ''),
 (6, '002', '0002', CURDATE() + INTERVAL '00:02:00' HOUR_SECOND, 0, 'E602', '000', 'TEST PERIODICO', 'TEST', NULL, '');

INSERT INTO log_comentarios_alarmas (cod_evento, fecha, operador, comentario) VALUES
 (3, CURDATE() - INTERVAL 1 DAY + INTERVAL '23:45:00' HOUR_SECOND, 'Oscar, Operador', 'Se llamo al titular: falsa alarma del perro.');

INSERT INTO n_filtros (cod_grupo, cod_cuenta, creacion, cantidad, codigo, parametro, operador, desc_codigo, desc_parametro) VALUES
 ('001', '0001', NOW() - INTERVAL 1 HOUR, 120, 'E130', '002', 3, 'ALARMA DE ROBO', 'ZONA 2');

INSERT INTO services (cod_grupo, cod_cuenta, fechapedido, cod_operador, cod_instalador, cod_tecnico, cod_tipo_service, cod_estado,
  motivo_alta, comentarios, importe, manual_auto, prioridad) VALUES
 ('001', '0001', NOW() - INTERVAL 3 DAY, '1', 'INS1', 'TEC1', 'REVISION', 'P', 'Bateria baja', 'Cambiar bateria del panel', 0, 'M', 'MEDIA');

-- ---------------------------------------------------------------------------
-- Account 002-0002: a second, smaller account (retailer MIN2) for searches.
-- ---------------------------------------------------------------------------
INSERT INTO cuentas (cod_grupo, cod_cuenta, tipo_alarma, tipo_cuenta, cod_estado, nombre, apellido, tipo_doc, nro_doc,
  direccion, localidad, barrio, cod_postal, provincia, pais, telefonos, email, area, clave, claveop, fecha_alta,
  notas, protocolo, test, test2, minorista, grupo_senales, intellitest, chk_horario, verificar, contactar, chk_policia) VALUES
 ('002', '0002', 2, 2, 1, 'Ana', 'Gomez', 'D.N.I.', '27333444',
  'Bv. San Juan 800', 'Cordoba', 'Nueva Cordoba', '5000', 'Cordoba', 'Argentina', '3514556677',
  'ana.gomez@correo.example', '351', 'ROMEO', 'BRAVO', '2021-08-01',
  '', ' ', 12, 0, 'MIN2', '000', 1, 0, 0, 1, 0);

INSERT INTO testeos (cod_grupo, cod_cuenta) VALUES ('002', '0002');

INSERT INTO contactos (cod_grupo, cod_cuenta, orden, nombre, apellido, telefonos, contrasena, direccion,
  chk_email, chk_sms, chk_llamar, chk_hab, chk_general, chk_emergencia, chk_tecnico, ultima_modificacion) VALUES
 ('002', '0002', '1', 'Ana', 'Gomez', '3514556677', 'ROMEO', 'Bv. San Juan 800', 1, 1, 1, 1, 1, 1, 1, '2021-08-01');

INSERT INTO zonas (cod_grupo, cod_cuenta, nro_zona, nombre, descripcion, procede, camara, interna, externa, chk_hab) VALUES
 ('002', '0002', '1', 'ENTRADA', 'Puerta del local', '1', '', 0, 1, 1);
