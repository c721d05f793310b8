-- calvaTix database: articles and catalogues. The article, division, department,
-- family and brand tables come from db/01_shared.sql; this file adds the columns the article
-- forms name, the tables of the non-stock articles, bills of materials, units, locations,
-- applications to machinery and delivery dimensions, and the tables the selector dialogs read.
-- PostgreSQL dialect (see db/00_base.sql).
CREATE SCHEMA IF NOT EXISTS sat;

-- Articles: columns frmArticulos reads and writes beyond the shared ones.
ALTER TABLE alm.Articulos ADD COLUMN IF NOT EXISTS Generico1 citext NOT NULL DEFAULT '';
ALTER TABLE alm.Articulos ADD COLUMN IF NOT EXISTS Generico2 citext NOT NULL DEFAULT '';
ALTER TABLE alm.Articulos ADD COLUMN IF NOT EXISTS Clasificacion citext NOT NULL DEFAULT '';
CREATE OR REPLACE VIEW articulos AS SELECT * FROM alm.Articulos;

-- Units of measure (CargaUnidadMedida: value c_ClaveUnidad, text Unidad).
CREATE TABLE IF NOT EXISTS alm.UnidadesMedida (
    c_ClaveUnidad citext PRIMARY KEY,
    Unidad citext NOT NULL DEFAULT ''
);

-- Warehouse locations (CargaUbicacionesAlmacen; an article keeps its location in Arancel).
CREATE TABLE IF NOT EXISTS alm.UbicacionesAlmacen (
    Ubicacion citext PRIMARY KEY
);

-- Delivery dimensions of an article (frmArticulosDimensiones).
CREATE TABLE IF NOT EXISTS alm.ArticulosDimensiones (
    Id_Empresa citext NOT NULL,
    Articulo citext NOT NULL,
    Largo numeric(18,2) NOT NULL DEFAULT 0,
    Ancho numeric(18,2) NOT NULL DEFAULT 0,
    Alto numeric(18,2) NOT NULL DEFAULT 0,
    Peso numeric(18,3) NOT NULL DEFAULT 0,
    Fum timestamp DEFAULT now(),
    Id_Usuario citext NOT NULL DEFAULT '',
    PRIMARY KEY (Id_Empresa, Articulo)
);

-- SAT product/service keys (FrmSelc_ClaveProdServ, frmAbcFamilias).
CREATE TABLE IF NOT EXISTS sat.c_ClaveProdServ (
    c_ClaveProdServ citext PRIMARY KEY,
    Descripcion citext NOT NULL DEFAULT '',
    FecIniVigencia timestamp,
    FecFinVigencia timestamp,
    Incluir_IVA citext NOT NULL DEFAULT '',
    Incluir_IEPS citext NOT NULL DEFAULT '',
    Version citext NOT NULL DEFAULT ''
);

-- Chart of accounts (TraeNomCuentaCtb, families report).
CREATE TABLE IF NOT EXISTS CtbCuentas (
    Id_Empresa citext NOT NULL,
    Id_CuentaCtb citext NOT NULL,
    Nombre citext NOT NULL DEFAULT '',
    PRIMARY KEY (Id_Empresa, Id_CuentaCtb)
);

-- Machinery (frmSelMaquinaria, FrmSelArtSinInv, frmAplicacionArtMaq, frmSelServicioTaller).
CREATE TABLE IF NOT EXISTS TipoMaquinaria (
    Id_TipoMaquinaria serial PRIMARY KEY,
    TipoMaquinaria citext NOT NULL DEFAULT ''
);
CREATE TABLE IF NOT EXISTS ModeloMaquinaria (
    Id_Modelo serial PRIMARY KEY,
    Modelo citext NOT NULL DEFAULT ''
);
ALTER TABLE ModeloMaquinaria ADD COLUMN IF NOT EXISTS Id_TipoMaquinaria integer NOT NULL DEFAULT 0;
ALTER TABLE ModeloMaquinaria ADD COLUMN IF NOT EXISTS Id_Marca integer NOT NULL DEFAULT 0;
CREATE TABLE IF NOT EXISTS Maquinaria (
    Id_Maquinaria serial PRIMARY KEY
);
ALTER TABLE Maquinaria ADD COLUMN IF NOT EXISTS Serie citext NOT NULL DEFAULT '';
ALTER TABLE Maquinaria ADD COLUMN IF NOT EXISTS Id_Marca integer NOT NULL DEFAULT 0;
ALTER TABLE Maquinaria ADD COLUMN IF NOT EXISTS Id_Modelo integer NOT NULL DEFAULT 0;
ALTER TABLE Maquinaria ADD COLUMN IF NOT EXISTS Id_Cliente citext NOT NULL DEFAULT '';
CREATE TABLE IF NOT EXISTS RecepcionMaquinaria (
    Movimiento citext PRIMARY KEY
);
ALTER TABLE RecepcionMaquinaria ADD COLUMN IF NOT EXISTS Id_Maquinaria integer NOT NULL DEFAULT 0;
ALTER TABLE RecepcionMaquinaria ADD COLUMN IF NOT EXISTS Estatus citext NOT NULL DEFAULT '';
CREATE TABLE IF NOT EXISTS MovtosTallerDet (
    Movimiento citext NOT NULL DEFAULT ''
);
ALTER TABLE MovtosTallerDet ADD COLUMN IF NOT EXISTS Pedido citext NOT NULL DEFAULT '';
ALTER TABLE MovtosTallerDet ADD COLUMN IF NOT EXISTS Articulo citext NOT NULL DEFAULT '';
ALTER TABLE MovtosTallerDet ADD COLUMN IF NOT EXISTS Descripcion citext NOT NULL DEFAULT '';
ALTER TABLE MovtosTallerDet ADD COLUMN IF NOT EXISTS Estatus integer NOT NULL DEFAULT 1;
CREATE TABLE IF NOT EXISTS Bitacora (
    Servicio citext NOT NULL DEFAULT ''
);

-- Applications of an article to machine models (frmAplicacionArtMaq; counted by the grids).
CREATE TABLE IF NOT EXISTS Aplicaciones_Art_Maq (
    Id_Aplicacion serial PRIMARY KEY,
    Id_Empresa citext NOT NULL DEFAULT '',
    Articulo citext NOT NULL DEFAULT '',
    Id_Modelo integer NOT NULL DEFAULT 0,
    Estatus integer NOT NULL DEFAULT 1,
    Fum timestamp DEFAULT now(),
    Id_Usuario integer NOT NULL DEFAULT 0
);

-- Non-stock articles and parts (frmArticulosSinInv, FrmSelArtSinInv).
CREATE TABLE IF NOT EXISTS ArticulosSinInv (
    Id_Empresa citext NOT NULL DEFAULT '',
    Articulo citext PRIMARY KEY,
    Codigo integer NOT NULL DEFAULT 0,
    Nombre citext NOT NULL DEFAULT '',
    CodigoBarra citext NOT NULL DEFAULT '',
    Division citext NOT NULL DEFAULT '',
    Depto citext NOT NULL DEFAULT '',
    Familia citext NOT NULL DEFAULT '',
    Marca integer NOT NULL DEFAULT 0,
    Clasificacion citext NOT NULL DEFAULT '',
    Unidad_Operacion citext NOT NULL DEFAULT '',
    Capacidad_Operacion numeric(18,4) NOT NULL DEFAULT 1,
    Comentarios citext NOT NULL DEFAULT '',
    Imagen bytea,
    Id_Maquinaria integer NOT NULL DEFAULT 0,
    Estatus citext NOT NULL DEFAULT 'ACTIVO',
    Fum timestamp DEFAULT now(),
    Id_Usuario citext NOT NULL DEFAULT ''
);

-- Bills of materials (frmArticulosProd).
CREATE TABLE IF NOT EXISTS Articulos_Prod (
    Id_ArtProd serial PRIMARY KEY,
    Articulo_Final citext NOT NULL DEFAULT '',
    Id_Usuario citext NOT NULL DEFAULT '',
    Fum timestamp DEFAULT now()
);
CREATE TABLE IF NOT EXISTS Articulos_Prod_Det (
    Id_ArtProd integer NOT NULL,
    Articulo citext NOT NULL DEFAULT '',
    Cantidad numeric(18,4) NOT NULL DEFAULT 0,
    Id_Usuario citext NOT NULL DEFAULT '',
    Fum timestamp DEFAULT now()
);

-- Sales lines (NumMovtosArticulo counts an article's).
CREATE TABLE IF NOT EXISTS FacturasDet (
    Movimiento citext NOT NULL DEFAULT ''
);
ALTER TABLE FacturasDet ADD COLUMN IF NOT EXISTS Articulo citext NOT NULL DEFAULT '';
ALTER TABLE FacturasDet ADD COLUMN IF NOT EXISTS Cantidad numeric(18,4) NOT NULL DEFAULT 0;

-- Purchase orders (frmSelOrdenCompra; Pedidos is the shared part's).
ALTER TABLE Pedidos ADD COLUMN IF NOT EXISTS Observ1 citext NOT NULL DEFAULT '';

-- Inventory movements' detail and the operation types (frmSelOrdenCompra, frmSelRecPed, frmSelTraEnv).
CREATE TABLE IF NOT EXISTS MovtosInventDet (
    Movimiento citext NOT NULL
);
ALTER TABLE MovtosInventDet ADD COLUMN IF NOT EXISTS Id_Empresa citext NOT NULL DEFAULT '';
ALTER TABLE MovtosInventDet ADD COLUMN IF NOT EXISTS Pedido citext NOT NULL DEFAULT '';
ALTER TABLE MovtosInventDet ADD COLUMN IF NOT EXISTS Articulo citext NOT NULL DEFAULT '';
ALTER TABLE MovtosInventDet ADD COLUMN IF NOT EXISTS Cantidad numeric(18,4) NOT NULL DEFAULT 0;
ALTER TABLE MovtosInventDet ADD COLUMN IF NOT EXISTS Pendiente numeric(18,4) NOT NULL DEFAULT 0;
CREATE TABLE IF NOT EXISTS OperacionesInv (
    Id_Empresa citext NOT NULL,
    Id_Sucursal citext NOT NULL,
    Tipo citext NOT NULL,
    PRIMARY KEY (Id_Empresa, Id_Sucursal, Tipo)
);
ALTER TABLE OperacionesInv ADD COLUMN IF NOT EXISTS Entrada_Salida citext NOT NULL DEFAULT '';

-- Stock by customs entry (frmSelPedimento).
CREATE TABLE IF NOT EXISTS ExistenciasxPedimento (
    Id_Empresa citext NOT NULL DEFAULT ''
);
ALTER TABLE ExistenciasxPedimento ADD COLUMN IF NOT EXISTS Id_Sucursal citext NOT NULL DEFAULT '';
ALTER TABLE ExistenciasxPedimento ADD COLUMN IF NOT EXISTS Pedimento citext NOT NULL DEFAULT '';
ALTER TABLE ExistenciasxPedimento ADD COLUMN IF NOT EXISTS Articulo citext NOT NULL DEFAULT '';
ALTER TABLE ExistenciasxPedimento ADD COLUMN IF NOT EXISTS Existencia numeric(18,4) NOT NULL DEFAULT 0;

-- Employees by type (frmSel_Cat_Tipo_Empleado).
CREATE TABLE IF NOT EXISTS NomEmpleados (
    Id_Empleado integer NOT NULL,
    Id_Empresa citext NOT NULL DEFAULT '',
    PRIMARY KEY (Id_Empleado, Id_Empresa)
);
ALTER TABLE NomEmpleados ADD COLUMN IF NOT EXISTS Nombre citext NOT NULL DEFAULT '';
ALTER TABLE NomEmpleados ADD COLUMN IF NOT EXISTS Cve_Depto citext NOT NULL DEFAULT '';
ALTER TABLE NomEmpleados ADD COLUMN IF NOT EXISTS Id_Puesto integer NOT NULL DEFAULT 0;
CREATE TABLE IF NOT EXISTS NomDepartamentos (
    Id_Empresa citext NOT NULL,
    Cve_Depto citext NOT NULL,
    Descripcion citext NOT NULL DEFAULT '',
    PRIMARY KEY (Id_Empresa, Cve_Depto)
);
CREATE TABLE IF NOT EXISTS NomPuestos (
    Id_Empresa citext NOT NULL,
    Id_Puesto integer NOT NULL,
    Puesto citext NOT NULL DEFAULT '',
    PRIMARY KEY (Id_Empresa, Id_Puesto)
);
CREATE TABLE IF NOT EXISTS Cat_Tipo_Empleado (
    Id serial PRIMARY KEY
);
ALTER TABLE Cat_Tipo_Empleado ADD COLUMN IF NOT EXISTS Id_ca_t_e citext NOT NULL DEFAULT '';
ALTER TABLE Cat_Tipo_Empleado ADD COLUMN IF NOT EXISTS Id_Empleado integer NOT NULL DEFAULT 0;
ALTER TABLE Cat_Tipo_Empleado ADD COLUMN IF NOT EXISTS Id_Empresa citext NOT NULL DEFAULT '';
ALTER TABLE Cat_Tipo_Empleado ADD COLUMN IF NOT EXISTS Estatus citext NOT NULL DEFAULT 'ACTIVO';
ALTER TABLE Cat_Tipo_Empleado ADD COLUMN IF NOT EXISTS Tipo citext NOT NULL DEFAULT '';

-- Seed.
INSERT INTO alm.UnidadesMedida (c_ClaveUnidad, Unidad) VALUES
 ('H87', 'PIEZA'), ('KGM', 'KILOGRAMO'), ('LTR', 'LITRO'), ('MTR', 'METRO'), ('XBX', 'CAJA') ON CONFLICT DO NOTHING;
INSERT INTO alm.UbicacionesAlmacen (Ubicacion) VALUES ('A-01'), ('A-02'), ('B-01') ON CONFLICT DO NOTHING;
INSERT INTO sat.c_ClaveProdServ (c_ClaveProdServ, Descripcion, FecIniVigencia, Incluir_IVA, Incluir_IEPS, Version) VALUES
 ('40161500', 'Filtros', '2017-01-01', 'Sí', 'No', '1.0'),
 ('23271700', 'Electrodos de soldadura', '2017-01-01', 'Sí', 'No', '1.0'),
 ('25174000', 'Sistemas de motor', '2017-01-01', 'Sí', 'No', '1.0') ON CONFLICT DO NOTHING;
INSERT INTO CtbCuentas (Id_Empresa, Id_CuentaCtb, Nombre) VALUES ('EAGLE', '115-001', 'INVENTARIO REFACCIONES') ON CONFLICT DO NOTHING;
UPDATE alm.Familias SET Id_CuentaCtb = '115-001' WHERE Familia = '01-01-01' AND Id_CuentaCtb = '';
INSERT INTO TipoMaquinaria (Id_TipoMaquinaria, TipoMaquinaria) VALUES (1, 'SOLDADORA'), (2, 'GENERADOR') ON CONFLICT DO NOTHING;
INSERT INTO ModeloMaquinaria (Id_Modelo, Modelo, Id_TipoMaquinaria, Id_Marca)
 SELECT 1, 'RANGER 250', 1, Id_Marca FROM Marcas WHERE Marca = 'LINCOLN' ON CONFLICT DO NOTHING;
INSERT INTO ModeloMaquinaria (Id_Modelo, Modelo, Id_TipoMaquinaria, Id_Marca)
 SELECT 2, 'C15', 2, Id_Marca FROM Marcas WHERE Marca = 'CATERPILLAR' ON CONFLICT DO NOTHING;
INSERT INTO Maquinaria (Id_Maquinaria, Serie, Id_Marca, Id_Modelo, Id_Cliente)
 SELECT 1, 'U1234567', Id_Marca, 1, '1001' FROM Marcas WHERE Marca = 'LINCOLN' ON CONFLICT DO NOTHING;
SELECT setval(pg_get_serial_sequence('tipomaquinaria', 'id_tipomaquinaria'), 10);
SELECT setval(pg_get_serial_sequence('modelomaquinaria', 'id_modelo'), 10);
SELECT setval(pg_get_serial_sequence('maquinaria', 'id_maquinaria'), 10);
INSERT INTO ArticulosSinInv (Id_Empresa, Articulo, Codigo, Nombre, Division, Depto, Familia, Marca, Unidad_Operacion, Id_Maquinaria, Estatus) VALUES
 ('EAGLE', 'TAC000001', 1, 'CARBON PARA GENERADOR', '01', '01', '01-01-01', (SELECT MIN(Id_Marca) FROM Marcas WHERE Marca = 'LINCOLN'), 'PIEZA', 1, 'ACTIVO') ON CONFLICT DO NOTHING;
INSERT INTO Clientes (Id_Cliente, Nombre, Rfc, Telefono, Email, Estatus) VALUES
 ('1002', 'Metalmecanica del Norte SA', 'MNO960202DD4', '8184000000', 'ventas@mnorte.mx', 'NORMAL') ON CONFLICT DO NOTHING;
INSERT INTO ExistenciasxPedimento (Id_Empresa, Id_Sucursal, Pedimento, Articulo, Existencia) VALUES
 ('EAGLE', 'MATRIZ', '24 19 3456 4000123', '000002', 25);

-- What profile 1 (ADMIN) may do on the catalogue forms.
INSERT INTO Gob_PerfilesAcciones (Id_Perfil, Forma, Accion)
 SELECT 1, f, a FROM unnest(ARRAY['frmArticulos', 'frmArticulosSinInv', 'frmArticulosProd', 'FrmMarcas', 'frmAbcDivisiones',
                                  'frmAbcDeptos', 'frmAbcFamilias']) f,
                     unnest(ARRAY['NUEVO', 'MODIFICAR', 'CONSULTAR', 'ELIMINAR']) a
 ON CONFLICT DO NOTHING;
