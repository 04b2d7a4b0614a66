-- Schema of the program's own database for MariaDB (connection type 2, mySQL), at the
-- version clsActualizacionBase.ActualizarBaseDeDatos ends at (conf_version 1.3.1.1).
-- Columns and types are worked out from the program's INSERT, UPDATE and SELECT statements
-- and from the CREATE/ALTER statements of the upgrade. Plainest form: no foreign keys;
-- yes/no as TINYINT(1) (takes True/False), money as DECIMAL(18,6), memo as LONGTEXT, and
-- dates kept as text, since the code writes them as culture-formatted strings.
-- Table names are lower case: the server must run with lower_case_table_names=1, because
-- the code names them in mixed case (cat_TipoJornada, cat_tipojornada).
-- Load into an empty database: mysql -h 127.0.0.1 -u metrobill -pmetrobill facturacion < esquema.sql
SET NAMES utf8mb4;
-- Some catalogues start at ID 0 (cat_tipocontrato, cat_riesgopuesto).
SET SESSION sql_mode = CONCAT(@@SESSION.sql_mode, ',NO_AUTO_VALUE_ON_ZERO');

CREATE TABLE cat_bancos (
  ban_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  ban_nombre VARCHAR(255) NULL,
  ban_codigo VARCHAR(255) NULL,
  ban_estatus TINYINT(1) NULL DEFAULT 0,
  ban_descripcion VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE cat_certificados (
  cer_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  cer_empresaID INT NULL,
  cer_base64certificado LONGTEXT NULL,
  cer_base64llaveprivada LONGTEXT NULL,
  cer_clavellave LONGTEXT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE cat_clasificacion (
  clas_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  clas_descripcion VARCHAR(255) NULL,
  clas_tipocomprobanteID INT NULL,
  clas_mensaje LONGTEXT NULL,
  clas_plantilla VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE cat_clientes (
  cli_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  cli_rfc VARCHAR(255) NULL,
  cli_razonsocial VARCHAR(255) NULL,
  cli_codigo VARCHAR(255) NULL,
  cli_correo VARCHAR(255) NULL,
  cli_telefono VARCHAR(255) NULL,
  cli_calle VARCHAR(255) NULL,
  cli_colonia VARCHAR(255) NULL,
  cli_municipio VARCHAR(255) NULL,
  cli_estado VARCHAR(255) NULL,
  cli_pais VARCHAR(255) NULL,
  cli_CP VARCHAR(255) NULL,
  cli_bloqueado TINYINT(1) NULL DEFAULT 0,
  cli_noExt VARCHAR(255) NULL,
  cli_noInt VARCHAR(255) NULL,
  cli_localidad VARCHAR(255) NULL,
  cli_tipopersonaID INT NULL,
  cli_curp VARCHAR(255) NULL,
  cli_referencia VARCHAR(255) NULL,
  cli_metodopagoID INT NULL,
  cli_fax VARCHAR(255) NULL,
  cli_condicionpagoID INT NULL,
  cli_numeropago VARCHAR(255) NULL,
  cli_vendedorID INT NULL,
  cli_foliorfc VARCHAR(255) NULL,
  cli_foliocurp VARCHAR(255) NULL,
  cli_contacto VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE cat_condicionespago (
  cond_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  cond_descripcion VARCHAR(255) NULL,
  cond_codigo VARCHAR(255) NULL,
  cond_dias INT NULL,
  cond_estatus TINYINT(1) NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE cat_deducciones (
  ded_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  ded_codigo VARCHAR(255) NULL,
  ded_descripcion VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE cat_departamentos (
  dep_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  dep_descripcion VARCHAR(255) NULL,
  dep_estatus TINYINT(1) NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE cat_destinatarios (
  dest_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  dest_razonsocial VARCHAR(255) NULL,
  dest_rfc VARCHAR(255) NULL,
  dest_bloqueado TINYINT(1) NULL DEFAULT 0,
  dest_telefono VARCHAR(255) NULL,
  dest_direccion LONGTEXT NULL,
  dest_correo VARCHAR(255) NULL,
  dest_empresaID INT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE cat_empleados (
  empl_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  empl_clienteID INT NULL,
  empl_numero VARCHAR(255) NULL,
  empl_bloqueado TINYINT(1) NULL DEFAULT 0,
  empl_departamentoID INT NULL,
  empl_fechacontrato VARCHAR(255) NULL,
  empl_salariobase VARCHAR(255) NULL,
  empl_salariodiario VARCHAR(255) NULL,
  empl_tiporegimenID INT NULL,
  empl_numeross VARCHAR(255) NULL,
  empl_bancoID INT NULL,
  empl_puestoID INT NULL,
  empl_tipojornadaID INT NULL,
  empl_periodicidadpagoID INT NULL,
  empl_riesgopuesto VARCHAR(255) NULL,
  empl_clabe VARCHAR(255) NULL,
  empl_sindicalizado VARCHAR(255) NULL,
  empl_entidadFederativa VARCHAR(255) NULL,
  empl_tipocontratoID INT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE cat_empresas (
  emp_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  emp_nombre VARCHAR(255) NULL,
  emp_rfc VARCHAR(255) NULL,
  emp_telefono VARCHAR(255) NULL,
  emp_archivocertificado VARCHAR(255) NULL,
  emp_archivollave VARCHAR(255) NULL,
  emp_calle VARCHAR(255) NULL,
  emp_noexterior VARCHAR(255) NULL,
  emp_nointerior VARCHAR(255) NULL,
  emp_municipio VARCHAR(255) NULL,
  emp_estado VARCHAR(255) NULL,
  emp_pais VARCHAR(255) NULL,
  emp_codigopostal VARCHAR(255) NULL,
  emp_sitioweb VARCHAR(255) NULL,
  emp_correo VARCHAR(255) NULL,
  emp_colonia VARCHAR(255) NULL,
  emp_localidad VARCHAR(255) NULL,
  emp_nombrecomercial VARCHAR(255) NULL,
  emp_clavellave VARCHAR(255) NULL,
  emp_archivologo VARCHAR(255) NULL,
  emp_usuario LONGTEXT NULL,
  emp_contrasena LONGTEXT NULL,
  emp_carpetaxml VARCHAR(255) NULL,
  emp_carpetapdf VARCHAR(255) NULL,
  emp_curp VARCHAR(255) NULL,
  emp_eslogan VARCHAR(255) NULL,
  emp_referencia VARCHAR(255) NULL,
  emp_leyendapagare LONGTEXT NULL,
  emp_carpetapagos VARCHAR(255) NULL,
  emp_manifiestoFirmado TINYINT(1) NULL DEFAULT 0,
  emp_registropatronal VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE cat_estado (
  est_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  est_clave VARCHAR(255) NULL,
  est_descripcion VARCHAR(255) NULL,
  est_pais VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE cat_imp_locales (
  loc_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  loc_tasa DECIMAL(18,6) NULL,
  loc_nombre VARCHAR(255) NULL,
  loc_tipoimpuestoID INT NULL,
  loc_usar TINYINT(1) NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE cat_incapacidades (
  inc_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  inc_descripcion VARCHAR(255) NULL,
  inc_estatus TINYINT(1) NULL DEFAULT 0,
  inc_codigo VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE cat_metodopago (
  met_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  met_descripcion VARCHAR(255) NULL,
  met_sat TINYINT(1) NULL DEFAULT 0,
  met_numoblig TINYINT(1) NULL DEFAULT 0,
  met_estatus TINYINT(1) NULL DEFAULT 0,
  met_clave VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE cat_monedas (
  mon_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  mon_descripcion VARCHAR(255) NULL,
  mon_estatus TINYINT(1) NULL DEFAULT 0,
  mon_tipocambio DECIMAL(18,6) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE cat_otrospagos (
  otp_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  otp_codigo VARCHAR(255) NULL,
  otp_descripcion VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE cat_percepciones (
  per_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  per_codigo VARCHAR(255) NULL,
  per_descripcion VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE cat_perfiles (
  per_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  per_descripcion VARCHAR(255) NULL,
  per_permisos LONGTEXT NULL,
  per_estatus TINYINT(1) NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE cat_periodicidad (
  per_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  per_descripcion VARCHAR(255) NULL,
  per_estatus TINYINT(1) NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE cat_periodicidadpago (
  ppa_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  ppa_clave VARCHAR(255) NULL,
  ppa_descripcion VARCHAR(255) NULL,
  ppa_dias INT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE cat_productos (
  prod_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  prod_codigo VARCHAR(255) NULL,
  prod_descripcion VARCHAR(255) NULL,
  prod_precio DECIMAL(18,6) NULL,
  prod_tipoID INT NULL,
  prod_unidadID INT NULL,
  prod_costo DECIMAL(18,6) NULL,
  prod_utilidad DECIMAL(18,6) NULL,
  prod_bloqueado TINYINT(1) NULL DEFAULT 0,
  prod_proveedorID INT NULL,
  prod_codigoproveedor VARCHAR(255) NULL,
  prod_codigobarras VARCHAR(255) NULL,
  prod_rutaimagen LONGTEXT NULL,
  prod_modulo INT NULL DEFAULT 1,
  prod_cuentapredial VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE cat_proveedores (
  prv_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  prv_rfc VARCHAR(255) NULL,
  prv_nombre VARCHAR(255) NULL,
  prv_codigo VARCHAR(255) NULL,
  prv_correo VARCHAR(255) NULL,
  prv_calle VARCHAR(255) NULL,
  prv_noExt VARCHAR(255) NULL,
  prv_noInt VARCHAR(255) NULL,
  prv_referencia VARCHAR(255) NULL,
  prv_colonia VARCHAR(255) NULL,
  prv_pais VARCHAR(255) NULL,
  prv_estado VARCHAR(255) NULL,
  prv_municipio VARCHAR(255) NULL,
  prv_localidad VARCHAR(255) NULL,
  prv_CP VARCHAR(255) NULL,
  prv_condicionID INT NULL,
  prv_telefono VARCHAR(255) NULL,
  prv_contacto VARCHAR(255) NULL,
  prv_bloqueado TINYINT(1) NULL DEFAULT 0,
  prv_fax VARCHAR(255) NULL,
  prv_empresaID INT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE cat_puestos (
  pto_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  pto_descripcion VARCHAR(255) NULL,
  pto_estatus TINYINT(1) NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE cat_regimenempleado (
  reg_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  reg_descripcion VARCHAR(255) NULL,
  reg_clave VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE cat_regimenfiscal (
  reg_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  reg_clave VARCHAR(255) NULL,
  reg_descripcion VARCHAR(255) NULL,
  reg_fisica TINYINT(1) NULL DEFAULT 0,
  reg_moral TINYINT(1) NULL DEFAULT 0,
  reg_estatus TINYINT(1) NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE cat_riesgopuesto (
  rip_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  rip_clave VARCHAR(255) NULL,
  rip_descripcion VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE cat_series (
  ser_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  ser_empresaID INT NULL,
  ser_serie VARCHAR(255) NULL,
  ser_iniciofolio INT NULL,
  ser_finFolio INT NULL,
  ser_ultimoFolio INT NULL,
  ser_estatus TINYINT(1) NULL DEFAULT 0,
  ser_tipo INT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE cat_smtp (
  smtp_empresaID INT NOT NULL PRIMARY KEY,
  smtp_asunto VARCHAR(255) NULL,
  smtp_cuerpo LONGTEXT NULL,
  smtp_host VARCHAR(255) NULL,
  smtp_puerto INT NULL,
  smtp_cuenta VARCHAR(255) NULL,
  smtp_clave VARCHAR(255) NULL,
  smtp_correodesde VARCHAR(255) NULL,
  smtp_ssl TINYINT(1) NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE cat_sucursales (
  suc_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  suc_nombre VARCHAR(255) NULL,
  suc_eslogan VARCHAR(255) NULL,
  suc_telefono VARCHAR(255) NULL,
  suc_paginaweb VARCHAR(255) NULL,
  suc_correo VARCHAR(255) NULL,
  suc_rutalogo LONGTEXT NULL,
  suc_empresaID INT NULL,
  suc_calle VARCHAR(255) NULL,
  suc_noexterior VARCHAR(255) NULL,
  suc_nointerior VARCHAR(255) NULL,
  suc_colonia VARCHAR(255) NULL,
  suc_localidad VARCHAR(255) NULL,
  suc_referencia VARCHAR(255) NULL,
  suc_municipio VARCHAR(255) NULL,
  suc_estado VARCHAR(255) NULL,
  suc_pais VARCHAR(255) NULL,
  suc_codigopostal VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE cat_tipocomprobante (
  tpc_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  tpc_descripcion VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE cat_tipocontrato (
  con_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  con_descripcion VARCHAR(255) NULL,
  con_clave VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE cat_tipoimpuesto (
  tip_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  tip_descripcion VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE cat_tipojornada (
  jor_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  jor_descripcion VARCHAR(255) NULL,
  jor_clave VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE cat_tipootropago (
  otr_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  otr_clave VARCHAR(255) NULL,
  otr_descripcion VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE cat_tipopersona (
  per_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  per_descripcion VARCHAR(255) NULL,
  per_estatus TINYINT(1) NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE cat_tipoproductos (
  tpp_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  tpp_descripcion VARCHAR(255) NULL,
  tpp_tasaiva DECIMAL(18,6) NULL,
  tpp_tasaieps DECIMAL(18,6) NULL,
  tpp_tasaivaret DECIMAL(18,6) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE cat_unidadmedida (
  um_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  um_descripcion VARCHAR(255) NULL,
  um_estatus TINYINT(1) NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE cat_usuarios (
  usr_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  usr_usuario VARCHAR(255) NULL,
  usr_clave VARCHAR(255) NULL,
  usr_perfilID INT NULL,
  usr_estatus TINYINT(1) NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE cat_vendedor (
  ven_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  ven_nombre VARCHAR(255) NULL,
  ven_serieID INT NULL,
  ven_estatus TINYINT(1) NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE cfdi_cartaporte (
  ctp_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  ctp_telefono VARCHAR(255) NULL,
  ctp_cfdiID INT NULL,
  ctp_rfc VARCHAR(255) NULL,
  ctp_nombre VARCHAR(255) NULL,
  ctp_domicilio VARCHAR(255) NULL,
  ctp_servicio VARCHAR(255) NULL,
  ctp_fractiempo VARCHAR(255) NULL,
  ctp_clase VARCHAR(255) NULL,
  ctp_cuota VARCHAR(255) NULL,
  ctp_valordesc VARCHAR(255) NULL,
  ctp_operador VARCHAR(255) NULL,
  ctp_sicofi VARCHAR(255) NULL,
  ctp_destino VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE cfdi_constructor (
  ctr_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  ctr_cfdiID INT NULL,
  ctr_puesto1 VARCHAR(255) NULL,
  ctr_puesto2 VARCHAR(255) NULL,
  ctr_puesto3 VARCHAR(255) NULL,
  ctr_puesto4 VARCHAR(255) NULL,
  ctr_nombre1 VARCHAR(255) NULL,
  ctr_nombre2 VARCHAR(255) NULL,
  ctr_nombre3 VARCHAR(255) NULL,
  ctr_nombre4 VARCHAR(255) NULL,
  ctr_totalobra DECIMAL(18,6) NULL,
  ctr_anticipo DECIMAL(18,6) NULL,
  ctr_numerocontrato VARCHAR(255) NULL,
  ctr_numeroobra VARCHAR(255) NULL,
  ctr_ubicacionobra VARCHAR(255) NULL,
  ctr_obranombre LONGTEXT NULL,
  ctr_iniciocontrato VARCHAR(255) NULL,
  ctr_terminocontrato VARCHAR(255) NULL,
  ctr_inicioestimacion VARCHAR(255) NULL,
  ctr_terminoestimacion VARCHAR(255) NULL,
  ctr_fecha VARCHAR(255) NULL,
  ctr_amortizacion DECIMAL(18,6) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE cfdi_detallectp (
  det_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  det_cartaporteID INT NULL,
  det_numero VARCHAR(255) NULL,
  det_embalaje VARCHAR(255) NULL,
  det_contenido VARCHAR(255) NULL,
  det_peso VARCHAR(255) NULL,
  det_metro3 VARCHAR(255) NULL,
  det_pesoest VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE cfdi_gastos (
  gto_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  gto_cfdiID INT NULL,
  gto_descripcion VARCHAR(255) NULL,
  gto_monto DECIMAL(18,6) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE configuracion (
  conf_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  conf_version VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE rel_cli_emp (
  rce_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  rce_empresaID INT NULL,
  rce_clienteID INT NULL,
  rce_tipoclienteID INT NULL,
  rce_descripcion VARCHAR(255) NULL,
  rce_bloqueado TINYINT(1) NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE rel_empresa_deducciones (
  red_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  red_empresaID INT NULL,
  red_codigo VARCHAR(255) NULL,
  red_clave VARCHAR(255) NULL,
  red_descripcion LONGTEXT NULL,
  red_estatus TINYINT(1) NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE rel_empresa_otrospagos (
  reo_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  reo_empresaID INT NULL,
  reo_codigo VARCHAR(255) NULL,
  reo_clave VARCHAR(255) NULL,
  reo_descripcion LONGTEXT NULL,
  reo_estatus TINYINT(1) NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE rel_empresa_percepciones (
  rep_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  rep_empresaID INT NULL,
  rep_codigo VARCHAR(255) NULL,
  rep_clave VARCHAR(255) NULL,
  rep_descripcion LONGTEXT NULL,
  rep_estatus TINYINT(1) NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE rel_empresa_regimen (
  rel_empresaID INT NULL,
  rel_regimenID INT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE rel_impuesto_cfdi (
  ric_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  ric_importe DECIMAL(18,6) NULL,
  ric_cfdID INT NULL,
  ric_impuestoID INT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE rel_impuesto_prov (
  rip_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  rip_provisionID INT NULL,
  rip_impuestoID INT NULL,
  rip_tasa DECIMAL(18,6) NULL,
  rip_importe DECIMAL(18,6) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE top_cfd (
  cfdi_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  cfdi_serie VARCHAR(255) NULL,
  cfdi_folio VARCHAR(255) NULL,
  cfdi_empresaID INT NULL,
  cfdi_archivoxml LONGTEXT NULL,
  cfdi_fecha VARCHAR(255) NULL,
  cfdi_total DECIMAL(18,6) NULL,
  cfdi_uuid VARCHAR(255) NULL,
  cfdi_clienteID INT NULL,
  cfdi_estatus TINYINT(1) NULL DEFAULT 0,
  cfdi_clasificacionID INT NULL,
  cfdi_subtotal DECIMAL(18,6) NULL,
  cfdi_descuento DECIMAL(18,6) NULL,
  cfdi_observacion LONGTEXT NULL,
  cfdi_metodopagoID INT NULL,
  cfdi_tipocomprobanteID INT NULL,
  cfdi_version DOUBLE NULL,
  cfdi_formadepago VARCHAR(255) NULL,
  cfdi_bancoID INT NULL,
  cfdi_sucursalID INT NULL,
  cfdi_usuarioID INT NULL,
  cfdi_motivodescuento LONGTEXT NULL,
  cfdi_tipocambio DECIMAL(18,6) NULL,
  cfdi_monedaID INT NULL,
  cfdi_condicionID INT NULL,
  cfdi_archivopago LONGTEXT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE top_conceptos (
  det_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  det_cfdiID INT NULL,
  det_tasaivaret DOUBLE NULL,
  det_importeivaret DOUBLE NULL,
  det_productoID INT NULL,
  det_cantidad DECIMAL(18,6) NULL,
  det_valorunitario DECIMAL(18,6) NULL,
  det_importe DECIMAL(18,6) NULL,
  det_descuento DECIMAL(18,6) NULL,
  det_tasaiva DECIMAL(18,6) NULL,
  det_importeiva DECIMAL(18,6) NULL,
  det_tasaieps DECIMAL(18,6) NULL,
  det_importeieps DECIMAL(18,6) NULL,
  det_costo DECIMAL(18,6) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE top_entradas (
  ent_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  ent_empresaID INT NULL,
  ent_serie VARCHAR(255) NULL,
  ent_folio VARCHAR(255) NULL,
  ent_fecha VARCHAR(255) NULL,
  ent_proveedorID INT NULL,
  ent_metodopagoID INT NULL,
  ent_clasificacionID INT NULL,
  ent_archivoxml LONGTEXT NULL,
  ent_uuid VARCHAR(255) NULL,
  ent_usuarioID INT NULL,
  ent_condicionID INT NULL,
  ent_tipocomprobanteID INT NULL,
  ent_bancoID INT NULL,
  ent_total DECIMAL(18,6) NULL,
  ent_estatus TINYINT(1) NULL DEFAULT 0,
  ent_monedaID INT NULL,
  ent_version DOUBLE NULL,
  ent_formadepago VARCHAR(255) NULL,
  ent_subtotal DECIMAL(18,6) NULL,
  ent_descuento DECIMAL(18,6) NULL,
  ent_motivodescuento LONGTEXT NULL,
  ent_observacion LONGTEXT NULL,
  ent_tipocambio DECIMAL(18,6) NULL,
  ent_numCtaPago VARCHAR(255) NULL,
  ent_importeisr DECIMAL(18,6) NULL,
  ent_arhcivopago LONGTEXT NULL,
  ent_fechacancelacion VARCHAR(255) NULL,
  ent_recepcion VARCHAR(255) NULL,
  ent_pedido VARCHAR(255) NULL,
  ent_vencimiento VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE top_entradasdet (
  end_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  end_provisionID INT NULL,
  end_productoID INT NULL,
  end_cantidad DECIMAL(18,6) NULL,
  end_valorunitario DECIMAL(18,6) NULL,
  end_importe DECIMAL(18,6) NULL,
  end_costo DECIMAL(18,6) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE top_validaciones (
  val_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  val_fechavalidacion VARCHAR(255) NULL,
  val_rfcemisor VARCHAR(255) NULL,
  val_empresaID INT NULL,
  val_valida TINYINT(1) NULL DEFAULT 0,
  val_serie VARCHAR(255) NULL,
  val_folio VARCHAR(255) NULL,
  val_uuid VARCHAR(255) NULL,
  val_fechaemision VARCHAR(255) NULL,
  val_respuestaxml LONGTEXT NULL,
  val_rutaxml LONGTEXT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE of_conector (
  sucursal VARCHAR(255) NOT NULL PRIMARY KEY,
  idTipo INT NULL,
  usuario VARCHAR(255) NULL,
  contrasena VARCHAR(255) NULL,
  servidor VARCHAR(255) NULL,
  baseDeDatos VARCHAR(255) NULL,
  rutaBD VARCHAR(255) NULL,
  cadenaConexion LONGTEXT NULL,
  seguridadIntegrada TINYINT(1) NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE reg_mails (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  correo VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE of_sentencias (
  sucursal VARCHAR(255) NOT NULL PRIMARY KEY,
  sentenciaFactura LONGTEXT NULL,
  sentenciaDetalle LONGTEXT NULL,
  sentenciaCliente LONGTEXT NULL,
  sentenciaActualiza LONGTEXT NULL,
  distintasSeries LONGTEXT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE of_imp (
  serie VARCHAR(255) NOT NULL PRIMARY KEY,
  sucursal VARCHAR(255) NULL,
  impresora VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE of_impresoras (
  serie VARCHAR(255) NOT NULL PRIMARY KEY,
  impresora VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Catalogue rows seeded by the upgrade (same IDs and values)
INSERT INTO cat_metodopago (met_estatus, met_clave, met_sat, met_descripcion,met_numoblig) VALUES(True, '01', True, 'Efectivo',false);
INSERT INTO cat_metodopago (met_estatus, met_clave, met_sat, met_descripcion,met_numoblig) VALUES(True, '02', True, 'Cheque nominativo',true);
INSERT INTO cat_metodopago (met_estatus, met_clave, met_sat, met_descripcion,met_numoblig) VALUES(True, '03', True, 'Transferencia electrónica de fondos',true);
INSERT INTO cat_metodopago (met_estatus, met_clave, met_sat, met_descripcion,met_numoblig) VALUES(True, '04', True, 'Tarjeta de Crédito',true);
INSERT INTO cat_metodopago (met_estatus, met_clave, met_sat, met_descripcion,met_numoblig) VALUES(True, '05', True, 'Monedero Electrónico',true);
INSERT INTO cat_metodopago (met_estatus, met_clave, met_sat, met_descripcion,met_numoblig) VALUES(True, '06', True, 'Dinero electrónico',true);
INSERT INTO cat_metodopago (met_estatus, met_clave, met_sat, met_descripcion,met_numoblig) VALUES(True, '08', True, 'Vales de despensa',true);
INSERT INTO cat_metodopago (met_estatus, met_clave, met_sat, met_descripcion,met_numoblig) VALUES(True, '28', True, 'Tarjeta de Débito',true);
INSERT INTO cat_metodopago (met_estatus, met_clave, met_sat, met_descripcion,met_numoblig) VALUES(True, '29', True, 'Tarjeta de Servicio',true);
INSERT INTO cat_metodopago (met_estatus, met_clave, met_sat, met_descripcion,met_numoblig) VALUES(True, '99', True, 'Otros',false);
INSERT INTO cat_metodopago (met_estatus, met_clave, met_sat, met_descripcion,met_numoblig) VALUES(True, 'NA', True, 'NA',false);
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(1 ,'AGU','Aguascalientes','MEX');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(2 ,'BCN','Baja California','MEX');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(3 ,'BCS','Baja California Sur','MEX');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(4 ,'CAM','Campeche','MEX');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(5 ,'CHP','Chiapas','MEX');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(6 ,'CHH','Chihuahua','MEX');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(7 ,'COA','Coahuila','MEX');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(8 ,'COL','Colima','MEX');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(9 ,'DIF','Ciudad de México','MEX');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(10,'DUR','Durango','MEX');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(11,'GUA','Guanajuato','MEX');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(12,'GRO','Guerrero','MEX');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(13,'HID','Hidalgo','MEX');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(14,'JAL','Jalisco','MEX');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(15,'MEX','Estado de México','MEX');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(16,'MIC','Michoacán','MEX');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(17,'MOR','Morelos','MEX');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(18,'NAY','Nayarit','MEX');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(19,'NLE','Nuevo León','MEX');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(20,'OAX','Oaxaca','MEX');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(21,'PUE','Puebla','MEX');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(22,'QUE','Querétaro','MEX');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(23,'ROO','Quintana Roo','MEX');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(24,'SLP','San Luis Potosí','MEX');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(25,'SIN','Sinaloa','MEX');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(26,'SON','Sonora','MEX');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(27,'TAB','Tabasco','MEX');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(28,'TAM','Tamaulipas','MEX');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(29,'TLA','Tlaxcala','MEX');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(30,'VER','Veracruz','MEX');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(31,'YUC','Yucatán','MEX');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(32,'ZAC','Zacatecas','MEX');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(33,'AL','Alabama','USA');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(34,'AK','Alaska','USA');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(35,'AZ','Arizona','USA');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(36,'AR','Arkansas','USA');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(37,'CA','California','USA');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(38,'NC','Carolina del Norte','USA');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(39,'SC','Carolina del Sur','USA');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(40,'CO','Colorado','USA');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(41,'CT','Connecticut','USA');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(42,'ND','Dakota del Norte','USA');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(43,'SD','Dakota del Sur','USA');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(44,'DE','Delaware','USA');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(45,'FL','Florida','USA');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(46,'GA','Georgia','USA');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(47,'HI','Hawái','USA');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(48,'ID','Idaho','USA');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(49,'IL','Illinois','USA');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(50,'IN','Indiana','USA');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(51,'IA','Iowa','USA');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(52,'KS','Kansas','USA');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(53,'KY','Kentucky','USA');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(54,'LA','Luisiana','USA');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(55,'ME','Maine','USA');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(56,'MD','Maryland','USA');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(57,'MA','Massachusetts','USA');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(58,'MI','Míchigan','USA');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(59,'MN','Minnesota','USA');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(60,'MS','Misisipi','USA');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(61,'MO','Misuri','USA');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(62,'MT','Montana','USA');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(63,'NE','Nebraska','USA');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(64,'NV','Nevada','USA');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(65,'NJ','Nueva Jersey','USA');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(66,'NY','Nueva York','USA');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(67,'NH','Nuevo Hampshire','USA');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(68,'NM','Nuevo México','USA');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(69,'OH','Ohio','USA');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(70,'OK','Oklahoma','USA');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(71,'OR','Oregón','USA');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(72,'PA','Pensilvania','USA');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(73,'RI','Rhode Island','USA');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(74,'TN','Tennessee','USA');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(75,'TX','Texas','USA');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(76,'UT','Utah','USA');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(77,'VT','Vermont','USA');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(78,'VA','Virginia','USA');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(79,'WV','Virginia Occidental','USA');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(80,'WA','Washington','USA');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(81,'WI','Wisconsin','USA');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(82,'WY','Wyoming','USA');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(83,'ON','Ontario ','CAN');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(84,'QC',' Quebec ','CAN');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(85,'NS',' Nueva Escocia','CAN');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(86,'NB','Nuevo Brunswick ','CAN');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(87,'MB',' Manitoba','CAN');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(88,'BC',' Columbia Británica','CAN');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(89,'PE',' Isla del Príncipe Eduardo','CAN');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(90,'SK',' Saskatchewan','CAN');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(91,'AB',' Alberta','CAN');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(92,'NL',' Terranova y Labrador','CAN');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(93,'NT',' Territorios del Noroeste','CAN');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(94,'YT',' Yukón','CAN');
INSERT INTO cat_estado (est_ID, est_clave, est_descripcion, est_pais) VALUES(95,'UN',' Nunavut','CAN');
INSERT INTO cat_periodicidadpago (ppa_ID, ppa_clave, ppa_descripcion, ppa_dias) VALUES(1, '01','Diario', 1);
INSERT INTO cat_periodicidadpago (ppa_ID, ppa_clave, ppa_descripcion, ppa_dias) VALUES(2, '02','Semanal', 7);
INSERT INTO cat_periodicidadpago (ppa_ID, ppa_clave, ppa_descripcion, ppa_dias) VALUES(3, '03','Catorcenal', 14);
INSERT INTO cat_periodicidadpago (ppa_ID, ppa_clave, ppa_descripcion, ppa_dias) VALUES(4, '04','Quincenal', 15);
INSERT INTO cat_periodicidadpago (ppa_ID, ppa_clave, ppa_descripcion, ppa_dias) VALUES(5, '05','Mensual', 30);
INSERT INTO cat_periodicidadpago (ppa_ID, ppa_clave, ppa_descripcion, ppa_dias) VALUES(6, '06','Bimestral', 60);
INSERT INTO cat_periodicidadpago (ppa_ID, ppa_clave, ppa_descripcion, ppa_dias) VALUES(7, '07','Unidad obra', 0);
INSERT INTO cat_periodicidadpago (ppa_ID, ppa_clave, ppa_descripcion, ppa_dias) VALUES(8, '08','Comisión', 0);
INSERT INTO cat_periodicidadpago (ppa_ID, ppa_clave, ppa_descripcion, ppa_dias) VALUES(9, '09','Precio alzado',0);
INSERT INTO cat_periodicidadpago (ppa_ID, ppa_clave, ppa_descripcion, ppa_dias) VALUES(10, '99','Otra Periodicidad', 0);
INSERT INTO cat_regimenfiscal (reg_ID, reg_clave, reg_descripcion, reg_fisica, reg_moral) VALUES(1, '601','General de Ley Personas Morales',FALSE,TRUE);
INSERT INTO cat_regimenfiscal (reg_ID, reg_clave, reg_descripcion, reg_fisica, reg_moral) VALUES(2, '603','Personas Morales con Fines no Lucrativos',FALSE,TRUE);
INSERT INTO cat_regimenfiscal (reg_ID, reg_clave, reg_descripcion, reg_fisica, reg_moral) VALUES(3, '605','Sueldos y Salarios e Ingresos Asimilados a Salarios',TRUE,FALSE);
INSERT INTO cat_regimenfiscal (reg_ID, reg_clave, reg_descripcion, reg_fisica, reg_moral) VALUES(4, '606','Arrendamiento',TRUE,FALSE);
INSERT INTO cat_regimenfiscal (reg_ID, reg_clave, reg_descripcion, reg_fisica, reg_moral) VALUES(5, '608','Demás ingresos',TRUE,FALSE);
INSERT INTO cat_regimenfiscal (reg_ID, reg_clave, reg_descripcion, reg_fisica, reg_moral) VALUES(6, '609','Consolidación',FALSE,TRUE);
INSERT INTO cat_regimenfiscal (reg_ID, reg_clave, reg_descripcion, reg_fisica, reg_moral) VALUES(7, '610','Residentes en el Extranjero sin Establecimiento Permanente en México',FALSE,FALSE);
INSERT INTO cat_regimenfiscal (reg_ID, reg_clave, reg_descripcion, reg_fisica, reg_moral) VALUES(8, '611','Ingresos por Dividendos (socios y accionistas)',TRUE,FALSE);
INSERT INTO cat_regimenfiscal (reg_ID, reg_clave, reg_descripcion, reg_fisica, reg_moral) VALUES(9, '612','Personas Físicas con Actividades Empresariales y Profesionales',TRUE,FALSE);
INSERT INTO cat_regimenfiscal (reg_ID, reg_clave, reg_descripcion, reg_fisica, reg_moral) VALUES(10,'614','Ingresos por intereses',TRUE,FALSE);
INSERT INTO cat_regimenfiscal (reg_ID, reg_clave, reg_descripcion, reg_fisica, reg_moral) VALUES(11,'616','Sin obligaciones fiscales',TRUE,FALSE);
INSERT INTO cat_regimenfiscal (reg_ID, reg_clave, reg_descripcion, reg_fisica, reg_moral) VALUES(12,'620','Sociedades Cooperativas de Producción que optan por diferir sus ingresos',FALSE,TRUE);
INSERT INTO cat_regimenfiscal (reg_ID, reg_clave, reg_descripcion, reg_fisica, reg_moral) VALUES(13,'621','Incorporación Fiscal',TRUE,FALSE);
INSERT INTO cat_regimenfiscal (reg_ID, reg_clave, reg_descripcion, reg_fisica, reg_moral) VALUES(14,'622','Actividades Agrícolas,Ganaderas,Silvícolas y Pesqueras',TRUE,TRUE);
INSERT INTO cat_regimenfiscal (reg_ID, reg_clave, reg_descripcion, reg_fisica, reg_moral) VALUES(15,'623','Opcional para Grupos de Sociedades',FALSE,TRUE);
INSERT INTO cat_regimenfiscal (reg_ID, reg_clave, reg_descripcion, reg_fisica, reg_moral) VALUES(16,'624','Coordinados',FALSE,TRUE);
INSERT INTO cat_regimenfiscal (reg_ID, reg_clave, reg_descripcion, reg_fisica, reg_moral) VALUES(17,'628','Hidrocarburos',FALSE,TRUE);
INSERT INTO cat_regimenfiscal (reg_ID, reg_clave, reg_descripcion, reg_fisica, reg_moral) VALUES(18,'607','Régimen de Enajenación o Adquisición de Bienes',FALSE,TRUE);
INSERT INTO cat_regimenfiscal (reg_ID, reg_clave, reg_descripcion, reg_fisica, reg_moral) VALUES(19,'629','De los Regímenes Fiscales Preferentes y de las Empresas Multinacionales',TRUE,FALSE);
INSERT INTO cat_regimenfiscal (reg_ID, reg_clave, reg_descripcion, reg_fisica, reg_moral) VALUES(20,'630','Enajenación de acciones en bolsa de valores',TRUE,FALSE);
INSERT INTO cat_regimenfiscal (reg_ID, reg_clave, reg_descripcion, reg_fisica, reg_moral) VALUES(21,'615','Régimen de los ingresos por obtención de premios',TRUE,FALSE);
INSERT INTO cat_tipocontrato (con_ID, con_descripcion, con_clave) VALUES(6, 'Modalidad de contratación por pago de hora laborada', '07');
INSERT INTO cat_tipocontrato (con_ID, con_descripcion, con_clave) VALUES(7, 'Modalidad de trabajo por comisión laboral', '08');
INSERT INTO cat_tipocontrato (con_ID, con_descripcion, con_clave) VALUES(8, 'Modalidades de contratación donde no existe relación de trabajo', '09');
INSERT INTO cat_tipocontrato (con_ID, con_descripcion, con_clave) VALUES(9, 'Jubilación, pensión, retiro.', '10');
INSERT INTO cat_tipocontrato (con_ID, con_descripcion, con_clave) VALUES(10, 'Otro contrato','99');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(1,'001','Seguridad social');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(2,'002','ISR');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(3,'003','Aportaciones a retiro, cesantía en edad avanzada y vejez.');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(4,'004','Otros');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(5,'005','Aportaciones a Fondo de vivienda');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(6,'006','Descuento por incapacidad');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(7,'007','Pensión alimenticia');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(8,'008','Renta');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(9,'009','Préstamos provenientes del Fondo Nacional de la Vivienda para los Trabajadores');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(10,'010','Pago por crédito de vivienda');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(11,'011','Pago de abonos INFONACOT');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(12,'012','Anticipo de salarios');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(13,'013','Pagos hechos con exceso al trabajador');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(14,'014','Errores');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(15,'015','Pérdidas');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(16,'016','Averías');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(17,'017','Adquisición de artículos producidos por la empresa o establecimiento');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(18,'018','Cuotas para la constitución y fomento de sociedades cooperativas y de cajas de ahorro');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(19,'019','Cuotas sindicales');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(20,'020','Ausencia (Ausentismo)');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(21,'021','Cuotas obrero patronales');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(22,'022','Impuestos Locales');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(23,'023','Aportaciones voluntarias');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(24,'024','Ajuste en Gratificación Anual (Aguinaldo) Exento');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(25,'025','Ajuste en Gratificación Anual (Aguinaldo) Gravado');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(26,'026','Ajuste en Participación de los Trabajadores en las Utilidades PTU Exento');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(27,'027','Ajuste en Participación de los Trabajadores en las Utilidades PTU Gravado');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(28,'028','Ajuste en Reembolso de Gastos Médicos Dentales y Hospitalarios Exento');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(29,'029','Ajuste en Fondo de ahorro Exento');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(30,'030','Ajuste en Caja de ahorro Exento');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(31,'031','Ajuste en Contribuciones a Cargo del Trabajador Pagadas por el Patrón Exento');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(32,'032','Ajuste en Premios por puntualidad Gravado');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(33,'033','Ajuste en Prima de Seguro de vida Exento');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(34,'034','Ajuste en Seguro de Gastos Médicos Mayores Exento');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(35,'035','Ajuste en Cuotas Sindicales Pagadas por el Patrón Exento');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(36,'036','Ajuste en Subsidios por incapacidad Exento');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(37,'037','Ajuste en Becas para trabajadores y/o hijos Exento');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(38,'038','Ajuste en Horas extra Exento');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(39,'039','Ajuste en Horas extra Gravado');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(40,'040','Ajuste en Prima dominical Exento');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(41,'041','Ajuste en Prima dominical Gravado');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(42,'042','Ajuste en Prima vacacional Exento');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(43,'043','Ajuste en Prima vacacional Gravado');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(44,'044','Ajuste en Prima por antigüedad Exento');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(45,'045','Ajuste en Prima por antigüedad Gravado');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(46,'046','Ajuste en Pagos por separación Exento');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(47,'047','Ajuste en Pagos por separación Gravado');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(48,'048','Ajuste en Seguro de retiro Exento');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(49,'049','Ajuste en Indemnizaciones Exento');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(50,'050','Ajuste en Indemnizaciones Gravado');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(51,'051','Ajuste en Reembolso por funeral Exento');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(52,'052','Ajuste en Cuotas de seguridad social pagadas por el patrón Exento');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(53,'053','Ajuste en Comisiones Gravado');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(54,'054','Ajuste en Vales de despensa Exento');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(55,'055','Ajuste en Vales de restaurante Exento');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(56,'056','Ajuste en Vales de gasolina Exento');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(57,'057','Ajuste en Vales de ropa Exento');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(58,'058','Ajuste en Ayuda para renta Exento');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(59,'059','Ajuste en Ayuda para artículos escolares Exento');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(60,'060','Ajuste en Ayuda para anteojos Exento');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(61,'061','Ajuste en Ayuda para transporte Exento');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(62,'062','Ajuste en Ayuda para gastos de funeral Exento');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(63,'063','Ajuste en Otros ingresos por salarios Exento');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(64,'064','Ajuste en Otros ingresos por salarios Gravado');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(65,'065','Ajuste en Jubilaciones, pensiones o haberes de retiro Exento');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(66,'066','Ajuste en Jubilaciones, pensiones o haberes de retiro Gravado');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(67,'067','Ajuste en Pagos por separación Acumulable');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(68,'068','Ajuste en Pagos por separación No acumulable');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(69,'069','Ajuste en Jubilaciones, pensiones o haberes de retiro Acumulable');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(70,'070','Ajuste en Jubilaciones, pensiones o haberes de retiro No acumulable');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(71,'071','Ajuste en Subsidio para el empleo (efectivamente entregado al trabajador)');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(72,'072','Ajuste en Ingresos en acciones o títulos valor que representan bienes Exento');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(73,'073','Ajuste en Ingresos en acciones o títulos valor que representan bienes Gravado');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(74,'074','Ajuste en Alimentación Exento');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(75,'075','Ajuste en Alimentación Gravado');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(76,'076','Ajuste en Habitación Exento');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(77,'077','Ajuste en Habitación Gravado');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(78,'078','Ajuste en Premios por asistencia');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(79,'079','Ajuste en Pagos distintos a los listados y que no deben considerarse como ingreso por sueldos, salarios o ingresos asimilados.');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(80,'080','Ajuste en Viáticos gravados');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(81,'081','Ajuste en Viáticos (entregados al trabajador)');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(82,'082','Ajuste en Fondo de ahorro Gravado');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(83,'083','Ajuste en Caja de ahorro Gravado');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(84,'084','Ajuste en Prima de Seguro de vida Gravado');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(85,'085','Ajuste en Seguro de Gastos Médicos Mayores Gravado');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(86,'086','Ajuste en Subsidios por incapacidad Gravado');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(87,'087','Ajuste en Becas para trabajadores y/o hijos Gravado');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(88,'088','Ajuste en Seguro de retiro Gravado');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(89,'089','Ajuste en Vales de despensa Gravado');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(90,'090','Ajuste en Vales de restaurante Gravado');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(91,'091','Ajuste en Vales de gasolina Gravado');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(92,'092','Ajuste en Vales de ropa Gravado');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(93,'093','Ajuste en Ayuda para renta Gravado');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(94,'094','Ajuste en Ayuda para artículos escolares Gravado');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(95,'095','Ajuste en Ayuda para anteojos Gravado');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(96,'096','Ajuste en Ayuda para transporte Gravado');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(97,'097','Ajuste en Ayuda para gastos de funeral Gravado');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(98,'098','Ajuste a ingresos asimilados a salarios gravados');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(99,'099','Ajuste a ingresos por sueldos y salarios gravados');
INSERT INTO cat_deducciones (ded_ID, ded_codigo, ded_descripcion) VALUES(100,'100','Ajuste en Viáticos exentos');
INSERT INTO cat_tipojornada (jor_ID, jor_descripcion, jor_clave) VALUES(9, 'Otra Jornada', '99');
INSERT INTO cat_riesgopuesto (rip_ID, rip_clave, rip_descripcion) VALUES(0, '','SIN ESPECIFICAR');
INSERT INTO cat_riesgopuesto (rip_ID, rip_clave, rip_descripcion) VALUES(1, '1','Clase I');
INSERT INTO cat_riesgopuesto (rip_ID, rip_clave, rip_descripcion) VALUES(2, '2','Clase II');
INSERT INTO cat_riesgopuesto (rip_ID, rip_clave, rip_descripcion) VALUES(3, '3','Clase III');
INSERT INTO cat_riesgopuesto (rip_ID, rip_clave, rip_descripcion) VALUES(4, '4','Clase IV');
INSERT INTO cat_riesgopuesto (rip_ID, rip_clave, rip_descripcion) VALUES(5, '5','Clase V');
INSERT INTO cat_tipootropago (otr_ID, otr_clave, otr_descripcion) VALUES(1, '001','Reintegro de ISR pagado en exceso (siempre que no haya sido enterado al SAT).');
INSERT INTO cat_tipootropago (otr_ID, otr_clave, otr_descripcion) VALUES(2, '002','Subsidio para el empleo (efectivamente entregado al trabajador).');
INSERT INTO cat_tipootropago (otr_ID, otr_clave, otr_descripcion) VALUES(3, '003','Viáticos (entregados al trabajador).');
INSERT INTO cat_tipootropago (otr_ID, otr_clave, otr_descripcion) VALUES(4, '004','Aplicación de saldo a favor por compensación anual.');
INSERT INTO cat_tipootropago (otr_ID, otr_clave, otr_descripcion) VALUES(5, '099','Pagos distintos a los listados y que no deben considerarse como ingreso por sueldos, salarios o ingresos asimilados.');
INSERT INTO cat_percepciones (per_ID, per_codigo, per_descripcion) VALUES(1,'001','Sueldos, Salarios  Rayas y Jornales');
INSERT INTO cat_percepciones (per_ID, per_codigo, per_descripcion) VALUES(2,'002','Gratificación Anual (Aguinaldo)');
INSERT INTO cat_percepciones (per_ID, per_codigo, per_descripcion) VALUES(3,'003','Participación de los Trabajadores en las Utilidades PTU');
INSERT INTO cat_percepciones (per_ID, per_codigo, per_descripcion) VALUES(4,'004','Reembolso de Gastos Médicos Dentales y Hospitalarios');
INSERT INTO cat_percepciones (per_ID, per_codigo, per_descripcion) VALUES(5,'005','Fondo de Ahorro');
INSERT INTO cat_percepciones (per_ID, per_codigo, per_descripcion) VALUES(6,'006','Caja de ahorro');
INSERT INTO cat_percepciones (per_ID, per_codigo, per_descripcion) VALUES(7,'009','Contribuciones a Cargo del Trabajador Pagadas por el Patrón');
INSERT INTO cat_percepciones (per_ID, per_codigo, per_descripcion) VALUES(8,'010','Premios por puntualidad');
INSERT INTO cat_percepciones (per_ID, per_codigo, per_descripcion) VALUES(9,'011','Prima de Seguro de vida');
INSERT INTO cat_percepciones (per_ID, per_codigo, per_descripcion) VALUES(10,'012','Seguro de Gastos Médicos Mayores');
INSERT INTO cat_percepciones (per_ID, per_codigo, per_descripcion) VALUES(11,'013','Cuotas Sindicales Pagadas por el Patrón');
INSERT INTO cat_percepciones (per_ID, per_codigo, per_descripcion) VALUES(12,'014','Subsidios por incapacidad');
INSERT INTO cat_percepciones (per_ID, per_codigo, per_descripcion) VALUES(13,'015','Becas para trabajadores y/o hijos');
INSERT INTO cat_percepciones (per_ID, per_codigo, per_descripcion) VALUES(14,'019','Horas extra');
INSERT INTO cat_percepciones (per_ID, per_codigo, per_descripcion) VALUES(15,'020','Prima dominical');
INSERT INTO cat_percepciones (per_ID, per_codigo, per_descripcion) VALUES(16,'021','Prima vacacional');
INSERT INTO cat_percepciones (per_ID, per_codigo, per_descripcion) VALUES(17,'022','Prima por antigüedad');
INSERT INTO cat_percepciones (per_ID, per_codigo, per_descripcion) VALUES(18,'023','Pagos por separación');
INSERT INTO cat_percepciones (per_ID, per_codigo, per_descripcion) VALUES(19,'024','Seguro de retiro');
INSERT INTO cat_percepciones (per_ID, per_codigo, per_descripcion) VALUES(20,'025','Indemnizaciones');
INSERT INTO cat_percepciones (per_ID, per_codigo, per_descripcion) VALUES(21,'026','Reembolso por funeral');
INSERT INTO cat_percepciones (per_ID, per_codigo, per_descripcion) VALUES(22,'027','Cuotas de seguridad social pagadas por el patrón');
INSERT INTO cat_percepciones (per_ID, per_codigo, per_descripcion) VALUES(23,'028','Comisiones');
INSERT INTO cat_percepciones (per_ID, per_codigo, per_descripcion) VALUES(24,'029','Vales de despensa');
INSERT INTO cat_percepciones (per_ID, per_codigo, per_descripcion) VALUES(25,'030','Vales de restaurante');
INSERT INTO cat_percepciones (per_ID, per_codigo, per_descripcion) VALUES(26,'031','Vales de gasolina');
INSERT INTO cat_percepciones (per_ID, per_codigo, per_descripcion) VALUES(27,'032','Vales de ropa');
INSERT INTO cat_percepciones (per_ID, per_codigo, per_descripcion) VALUES(28,'033','Ayuda para renta');
INSERT INTO cat_percepciones (per_ID, per_codigo, per_descripcion) VALUES(29,'034','Ayuda para artículos escolares');
INSERT INTO cat_percepciones (per_ID, per_codigo, per_descripcion) VALUES(30,'035','Ayuda para anteojos');
INSERT INTO cat_percepciones (per_ID, per_codigo, per_descripcion) VALUES(31,'036','Ayuda para transporte');
INSERT INTO cat_percepciones (per_ID, per_codigo, per_descripcion) VALUES(32,'037','Ayuda para gastos de funeral');
INSERT INTO cat_percepciones (per_ID, per_codigo, per_descripcion) VALUES(33,'038','Otros ingresos por salarios');
INSERT INTO cat_percepciones (per_ID, per_codigo, per_descripcion) VALUES(34,'039','Jubilaciones, pensiones o haberes de retiro');
INSERT INTO cat_percepciones (per_ID, per_codigo, per_descripcion) VALUES(35,'044','Jubilaciones, pensiones o haberes de retiro en parcialidades');
INSERT INTO cat_percepciones (per_ID, per_codigo, per_descripcion) VALUES(36,'045','Ingresos en acciones o títulos valor que representan bienes');
INSERT INTO cat_percepciones (per_ID, per_codigo, per_descripcion) VALUES(37,'046','Ingresos asimilados a salarios');
INSERT INTO cat_percepciones (per_ID, per_codigo, per_descripcion) VALUES(38,'047','Alimentación');
INSERT INTO cat_percepciones (per_ID, per_codigo, per_descripcion) VALUES(39,'048','Habitación');
INSERT INTO cat_percepciones (per_ID, per_codigo, per_descripcion) VALUES(40,'049','Premios por asistencia');
INSERT INTO cat_percepciones (per_ID, per_codigo, per_descripcion) VALUES(41,'050','Viáticos');
INSERT INTO cat_otrospagos (otp_ID, otp_codigo, otp_descripcion) VALUES(1,'001','Reintegro de ISR pagado en exceso, siempre que no haya sido enterado al SAT');
INSERT INTO cat_otrospagos (otp_ID, otp_codigo, otp_descripcion) VALUES(2,'002','Subsidio para el empleo, efectivamente entregado al trabajador');
INSERT INTO cat_otrospagos (otp_ID, otp_codigo, otp_descripcion) VALUES(3,'003','Viáticos entregados al trabajador');
INSERT INTO cat_otrospagos (otp_ID, otp_codigo, otp_descripcion) VALUES(4,'004','Aplicación de saldo a favor por compensación anual.');
INSERT INTO cat_otrospagos (otp_ID, otp_codigo, otp_descripcion) VALUES(999,'999','Pagos distintos a los listados y que no deben considerarse como ingreso por sueldos, salarios o ingresos asimilados.');
INSERT INTO rel_empresa_otrospagos (reo_ID, reo_empresaID, reo_codigo, reo_clave, reo_descripcion, reo_estatus) VALUES(1,1,'001','001','Reintegro de ISR pagado en exceso (siempre que no haya sido enterado al SAT', TRUE);
INSERT INTO rel_empresa_otrospagos (reo_ID, reo_empresaID, reo_codigo, reo_clave, reo_descripcion, reo_estatus) VALUES(2,1,'002','002','Subsidio para el empleo (efectivamente entregado al trabajador', TRUE);
INSERT INTO rel_empresa_otrospagos (reo_ID, reo_empresaID, reo_codigo, reo_clave, reo_descripcion, reo_estatus) VALUES(3,1,'003','003','Viáticos (entregados al trabajador', TRUE);
INSERT INTO rel_empresa_otrospagos (reo_ID, reo_empresaID, reo_codigo, reo_clave, reo_descripcion, reo_estatus) VALUES(4,1,'004','004','Aplicación de saldo a favor por compensación anual.', TRUE);
INSERT INTO rel_empresa_otrospagos (reo_ID, reo_empresaID, reo_codigo, reo_clave, reo_descripcion, reo_estatus) VALUES(999,1,'999','999','Pagos distintos a los listados y que no deben considerarse como ingreso por sueldos, salarios o ingresos asimilados.', TRUE);
-- The first company's perceptions and deductions: the upgrade to 1.2.1.0 links every catalogue row to each
-- company (ID = catalogue ID + 42 * (company - 1)), and a receipt offers only the linked ones
INSERT INTO rel_empresa_percepciones (rep_ID, rep_empresaID, rep_codigo, rep_clave, rep_descripcion, rep_estatus) SELECT per_ID, 1, per_codigo, per_codigo, per_descripcion, TRUE FROM cat_percepciones;
INSERT INTO rel_empresa_deducciones (red_ID, red_empresaID, red_codigo, red_clave, red_descripcion, red_estatus) SELECT ded_ID, 1, ded_codigo, ded_codigo, ded_descripcion, TRUE FROM cat_deducciones;

-- Catalogue rows the upgrade changes in place by ID (it assumes they exist)
INSERT INTO cat_tipocontrato (con_ID, con_descripcion, con_clave) VALUES
 (0,'Contrato de trabajo por tiempo indeterminado','01'),(1,'Contrato de trabajo para obra determinada','02'),
 (2,'Contrato de trabajo por tiempo determinado','03'),(3,'Contrato de trabajo por temporada','04'),
 (4,'Contrato de trabajo sujeto a prueba','05'),(5,'Contrato de trabajo con capacitación inicial','06');
INSERT INTO cat_tipojornada (jor_ID, jor_descripcion, jor_clave) VALUES
 (1,'Diurna','01'),(2,'Nocturna','02'),(3,'Mixta','03'),(4,'Por hora','04'),
 (5,'Reducida','05'),(6,'Continuada','06'),(7,'Partida','07'),(8,'Por turnos','08');
INSERT INTO cat_regimenempleado (reg_ID, reg_clave, reg_descripcion) VALUES
 (1,'02','Sueldos'),(2,'03','Jubilados'),(3,'04','Pensionados'),
 (4,'05','Asimilados Miembros Sociedades Cooperativas Produccion'),(5,'06','Asimilados Integrantes Sociedades Asociaciones Civiles'),
 (6,'07','Asimilados Miembros consejos'),(7,'08','Asimilados comisionistas'),(8,'09','Asimilados Honorarios'),
 (9,'10','Asimilados acciones'),(10,'11','Asimilados otros'),(11,'99','Otro Regimen');
INSERT INTO cat_tipoimpuesto (tip_ID, tip_descripcion) VALUES (1,'Traslado'),(2,'Retención');
INSERT INTO cat_tipocomprobante (tpc_ID, tpc_descripcion) VALUES (1,'ingreso'),(2,'egreso'),(3,'traslado');
INSERT INTO cat_tipopersona (per_ID, per_descripcion, per_estatus) VALUES (1,'Física',1),(2,'Moral',1);
INSERT INTO cat_clasificacion (clas_ID, clas_descripcion, clas_tipocomprobanteID, clas_mensaje, clas_plantilla) VALUES
 (1,'Factura',1,'','rptVisor.rpt'),(2,'Nota de crédito',2,'','rptVisor.rpt'),(3,'Nota de débito',1,'','rptVisor.rpt'),
 (4,'Recibo de honorarios',1,'','rptVisor.rpt'),(5,'Carta porte',3,'','rptCartaPorte.rpt'),(6,'Recibo de arrendamiento',1,'','rptVisor.rpt'),
 (7,'Recibo de nómina',1,'','rptNomina.rpt'),(8,'Contrato constructor',1,'','rptConstructor.rpt');
-- Five per thousand (0.5 %), the retention the construction panel offers.
INSERT INTO cat_imp_locales (loc_ID, loc_nombre, loc_tasa, loc_tipoimpuestoID, loc_usar) VALUES (1,'5 al Millar',0.5,2,0);

-- Default rows the upgrade adds when missing
INSERT INTO cat_vendedor (ven_ID, ven_nombre, ven_serieID, ven_estatus) VALUES (1,'VENDEDOR GENERAL',NULL,1);
INSERT INTO cat_departamentos (dep_ID, dep_descripcion, dep_estatus) VALUES (1,'NO ESPECIFICADO',1);
INSERT INTO cat_puestos (pto_ID, pto_descripcion, pto_estatus) VALUES (1,'NO ESPECIFICADO',1);
-- OBRA000 gives the construction panel's concept its code (ConstructoresControl.Comprobante.vb); it counts as one
-- of the free edition's two products (clsProductos.guardarDatos).
INSERT INTO cat_productos (prod_codigo, prod_descripcion, prod_tipoID, prod_unidadID, prod_rutaimagen, prod_costo, prod_utilidad, prod_precio, prod_codigobarras, prod_bloqueado, prod_modulo)
 VALUES ('OBRA000','',1,1,'',0,0,0,'',0,2);
INSERT INTO cat_proveedores (prv_rfc, prv_nombre, prv_empresaID, prv_condicionID) VALUES ('XAXX010101000','PROVEEDOR GENERAL',1,1);

-- First profile (all permissions) and first user of a new installation
INSERT INTO cat_perfiles (per_ID, per_descripcion, per_permisos, per_estatus) VALUES (1,'ADMINISTRADOR','TODOS',1);
INSERT INTO cat_usuarios (usr_ID, usr_usuario, usr_clave, usr_perfilID, usr_estatus) VALUES (1,'ADMIN','ADMIN',1,1);

-- First rows of the catalogues the client and employee screens select from (the import code adds the same).
INSERT INTO cat_condicionespago (cond_ID, cond_codigo, cond_descripcion, cond_dias, cond_estatus) VALUES (1,'1','CONTADO',0,1);
INSERT INTO cat_bancos (ban_ID, ban_codigo, ban_nombre, ban_descripcion, ban_estatus) VALUES (1,'GEN','GENERICO','GENERICO',1);

-- Catalogues the product, invoice and payroll screens select from, with the SAT's codes. The unit
-- table has no key column: the key (c_ClaveUnidad) leads the name. Rates are percentages. The
-- invoice panels turn the currency's name into its code (Peso = MXN, Dólar = USD), and the XML
-- import takes MXN as ID 1. The payroll receipt sends inc_codigo as TipoIncapacidad (c_TipoIncapacidad).
INSERT INTO cat_unidadmedida (um_ID, um_descripcion, um_estatus) VALUES
 (1,'H87 - Pieza',1),(2,'E48 - Unidad de servicio',1),(3,'ACT - Actividad',1),(4,'KGM - Kilogramo',1),
 (5,'LTR - Litro',1),(6,'MTR - Metro',1),(7,'XBX - Caja',1);
INSERT INTO cat_tipoproductos (tpp_ID, tpp_descripcion, tpp_tasaiva, tpp_tasaieps, tpp_tasaivaret) VALUES
 (1,'IVA 16%',16,0,0),(2,'IVA 0%',0,0,0),(3,'IVA 16% ret. 2/3 IVA',16,0,10.666667),(4,'IVA 0% e IEPS 8%',0,8,0);
INSERT INTO cat_monedas (mon_ID, mon_descripcion, mon_estatus, mon_tipocambio) VALUES (1,'Peso',1,1),(2,'Dólar',1,NULL);
INSERT INTO cat_incapacidades (inc_ID, inc_codigo, inc_descripcion, inc_estatus) VALUES
 (1,'01','Riesgo de trabajo',1),(2,'02','Enfermedad en general',1),(3,'03','Maternidad',1),
 (4,'04','Licencia por cuidados médicos de hijos diagnosticados con cáncer',1);
INSERT INTO cat_periodicidad (per_ID, per_descripcion, per_estatus) VALUES
 (1,'Diario',1),(2,'Semanal',1),(3,'Catorcenal',1),(4,'Quincenal',1),(5,'Mensual',1),
 (6,'Bimestral',1),(7,'Unidad obra',1),(8,'Comisión',1),(9,'Precio alzado',1),(10,'Otra Periodicidad',1);

-- The main window opens on the first company; the set-up wizard completes it (RFC of the demo settings).
INSERT INTO cat_empresas (emp_ID, emp_nombre, emp_rfc) VALUES (1,'MI EMPRESA','AAD990814BP7');

-- Version the upgrade (clsActualizacionBase.ActualizarBaseDeDatos) ends at
INSERT INTO configuracion (conf_ID, conf_version) VALUES (1,'1.3.1.1');

-- Access functions the program's SQL calls (the cut reports' IIF, the code generators' VAL and CINT).
-- Created with the file's empty sql_mode, a text that is no number reads as 0, as in Access's Val.
CREATE FUNCTION IIF(condicion BOOLEAN, si DOUBLE, no DOUBLE) RETURNS DOUBLE DETERMINISTIC RETURN IF(condicion, si, no);
CREATE FUNCTION VAL(texto TEXT) RETURNS DOUBLE DETERMINISTIC RETURN texto + 0;
CREATE FUNCTION CINT(numero TEXT) RETURNS INT DETERMINISTIC RETURN ROUND(numero);
