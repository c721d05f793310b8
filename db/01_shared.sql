-- calvaTix database: the catalogues and tables that the shared members of Conexiones and the
-- shared pickers read: articles, divisions, departments, families, brands,
-- suppliers, customers, employees and the inventory movements' header.
-- PostgreSQL dialect (see db/00_base.sql). A part that needs more columns in one of these
-- tables adds them with ALTER TABLE ... ADD COLUMN IF NOT EXISTS in its own file.
-- The program names some catalogues both in schema alm and in dbo (alm.Articulos and
-- Articulos, alm.Departamentos and Deptos, ...): the dbo names are views of the alm tables.
-- A part that adds columns to an alm table re-creates the view after it
-- (CREATE OR REPLACE VIEW articulos AS SELECT * FROM alm.articulos;).

CREATE TABLE IF NOT EXISTS alm.Divisiones (
    Division citext PRIMARY KEY,
    Nombre citext NOT NULL DEFAULT '',
    Fum timestamp DEFAULT now(),
    IdUsuario citext NOT NULL DEFAULT ''
);

CREATE TABLE IF NOT EXISTS alm.Departamentos (
    Depto citext PRIMARY KEY,
    Nombre citext NOT NULL DEFAULT '',
    Fum timestamp DEFAULT now(),
    IdUsuario citext NOT NULL DEFAULT ''
);

CREATE TABLE IF NOT EXISTS alm.Familias (
    Division citext NOT NULL DEFAULT '',
    Depto citext NOT NULL DEFAULT '',
    Familia citext PRIMARY KEY,
    Nombre citext NOT NULL DEFAULT '',
    c_ClaveProdServ citext NOT NULL DEFAULT '',
    Id_CuentaCtb citext NOT NULL DEFAULT '',
    Fum timestamp DEFAULT now(),
    IdUsuario citext NOT NULL DEFAULT ''
);

CREATE TABLE IF NOT EXISTS Marcas (
    Id_Marca serial PRIMARY KEY,
    Marca citext NOT NULL DEFAULT '',
    Ver_Articulos boolean NOT NULL DEFAULT false,
    Ver_Herramienta boolean NOT NULL DEFAULT false,
    Ver_Maquinaria boolean NOT NULL DEFAULT false,
    Ver_Vehiculos boolean NOT NULL DEFAULT false,
    Ver_EqComputo boolean NOT NULL DEFAULT false,
    Ver_Mobiliario boolean NOT NULL DEFAULT false,
    Estatus integer NOT NULL DEFAULT 1,
    Fum timestamp DEFAULT now(),
    Id_Usuario integer NOT NULL DEFAULT 0
);

CREATE TABLE IF NOT EXISTS alm.Articulos (
    Articulo citext PRIMARY KEY,
    Id_Empresa citext NOT NULL DEFAULT '',
    Nombre citext NOT NULL DEFAULT '',
    Descripcion citext NOT NULL DEFAULT '',
    Codigo integer NOT NULL DEFAULT 0,
    CodigoBarra citext NOT NULL DEFAULT '',
    codbarra_a1 citext NOT NULL DEFAULT '',
    CodigoProveedor citext NOT NULL DEFAULT '',
    c_ClaveProdServ citext NOT NULL DEFAULT '',
    Division citext NOT NULL DEFAULT '',
    Depto citext NOT NULL DEFAULT '',
    Familia citext NOT NULL DEFAULT '',
    Marca integer NOT NULL DEFAULT 0,
    Es_Kit integer NOT NULL DEFAULT 0,
    Es_Promocion integer NOT NULL DEFAULT 0,
    Inventariable integer NOT NULL DEFAULT 1,
    Arancel citext NOT NULL DEFAULT '',
    UnidadVta citext NOT NULL DEFAULT '',
    Capacidad_Vta numeric(18,4) NOT NULL DEFAULT 1,
    Peso_UVta numeric(18,4) NOT NULL DEFAULT 0,
    c_ClaveUnidad citext NOT NULL DEFAULT '',
    Unidad_Empaque citext NOT NULL DEFAULT '',
    Capacidad_Empaque numeric(18,4) NOT NULL DEFAULT 1,
    Unidad_Operacion citext NOT NULL DEFAULT '',
    Capacidad_Operacion numeric(18,4) NOT NULL DEFAULT 1,
    c_Impuesto citext NOT NULL DEFAULT '002',
    c_TipoFactor citext NOT NULL DEFAULT 'Tasa',
    c_TasaoCuota numeric(18,6) NOT NULL DEFAULT 0.16,
    c_TasaoCuotaFron numeric(18,6) NOT NULL DEFAULT 0.08,
    Iva numeric(18,4) NOT NULL DEFAULT 16,
    IvaFron numeric(18,4) NOT NULL DEFAULT 8,
    StockMinimo numeric(18,4) NOT NULL DEFAULT 0,
    StockMaximo numeric(18,4) NOT NULL DEFAULT 0,
    Comentarios citext NOT NULL DEFAULT '',
    Estatus citext NOT NULL DEFAULT 'ACTIVO',
    Es_ObjetoImpuesto citext NOT NULL DEFAULT '02',
    Imagen bytea,
    Fum timestamp DEFAULT now(),
    Id_Usuario citext NOT NULL DEFAULT ''
);

-- The older forms read a catalogue's name by its code, some also by company: one row a code,
-- with the company of the articles filed under it.
CREATE OR REPLACE VIEW divisiones AS SELECT D.Division, D.Nombre, (SELECT MIN(A.Id_Empresa) FROM alm.Articulos A WHERE A.Division = D.Division) AS Id_Empresa FROM alm.Divisiones D;
CREATE OR REPLACE VIEW deptos AS SELECT D.Depto, D.Nombre, (SELECT MIN(A.Id_Empresa) FROM alm.Articulos A WHERE A.Depto = D.Depto) AS Id_Empresa FROM alm.Departamentos D;
CREATE OR REPLACE VIEW familias AS SELECT F.Familia, F.Division, F.Depto, F.Nombre, (SELECT MIN(A.Id_Empresa) FROM alm.Articulos A WHERE A.Familia = F.Familia) AS Id_Empresa FROM alm.Familias F;
CREATE OR REPLACE VIEW articulos AS SELECT * FROM alm.Articulos;

CREATE TABLE IF NOT EXISTS Proveedores (
    Id_Empresa citext NOT NULL,
    Proveedor citext NOT NULL,
    Nombre citext NOT NULL DEFAULT '',
    Rfc citext NOT NULL DEFAULT '',
    Domicilio citext NOT NULL DEFAULT '',
    Ciudad citext NOT NULL DEFAULT '',
    Telefono citext NOT NULL DEFAULT '',
    Email citext NOT NULL DEFAULT '',
    Estatus citext NOT NULL DEFAULT 'NORMAL',
    PRIMARY KEY (Id_Empresa, Proveedor)
);

CREATE TABLE IF NOT EXISTS Clientes (
    Id_Cliente citext PRIMARY KEY,
    Nombre citext NOT NULL DEFAULT '',
    Rfc citext NOT NULL DEFAULT '',
    Domicilio citext NOT NULL DEFAULT '',
    Telefono citext NOT NULL DEFAULT '',
    Email citext NOT NULL DEFAULT '',
    Moneda citext NOT NULL DEFAULT 'MXN',
    LimiteCredito numeric(18,2) NOT NULL DEFAULT 0,
    Estatus citext NOT NULL DEFAULT 'ACTIVO'
);

CREATE TABLE IF NOT EXISTS Nom_Empleados (
    Id_Empleado integer PRIMARY KEY,
    Id_Empresa citext NOT NULL DEFAULT '',
    Id_Sucursal citext NOT NULL DEFAULT '',
    s_Empleado citext NOT NULL DEFAULT '',
    Nombre citext NOT NULL DEFAULT '',
    Puesto citext NOT NULL DEFAULT '',
    Estatus citext NOT NULL DEFAULT 'ACTIVO'
);

-- Inventory movements' header (the warehouse parts add their columns and the detail).
CREATE TABLE IF NOT EXISTS MovtosInvent (
    Id_Empresa citext NOT NULL,
    Id_Sucursal citext NOT NULL,
    Movimiento citext NOT NULL,
    Tipo citext NOT NULL DEFAULT '',
    Folio integer NOT NULL DEFAULT 0,
    Fecha timestamp DEFAULT now(),
    Estatus citext NOT NULL DEFAULT '',
    TipoDocto citext NOT NULL DEFAULT '',
    Proveedor citext NOT NULL DEFAULT '',
    Id_Cliente citext NOT NULL DEFAULT '',
    Pedido1 citext NOT NULL DEFAULT '',
    TipoFactura citext NOT NULL DEFAULT '',
    NumeroFactura citext NOT NULL DEFAULT '',
    Coment1 citext NOT NULL DEFAULT '',
    Coment2 citext NOT NULL DEFAULT '',
    Movimiento1 citext NOT NULL DEFAULT '',
    Id_Sucursal1 citext NOT NULL DEFAULT '',
    Renglones integer NOT NULL DEFAULT 0,
    CantArt numeric(18,4) NOT NULL DEFAULT 0,
    Costo numeric(18,4) NOT NULL DEFAULT 0,
    IvaCosto numeric(18,4) NOT NULL DEFAULT 0,
    Fum timestamp DEFAULT now(),
    Id_Usuario citext NOT NULL DEFAULT '',
    PRIMARY KEY (Id_Empresa, Id_Sucursal, Movimiento)
);

-- Seed.
INSERT INTO alm.Divisiones (Division, Nombre) VALUES ('01', 'REFACCIONES'), ('02', 'CONSUMIBLES') ON CONFLICT DO NOTHING;
INSERT INTO alm.Departamentos (Depto, Nombre) VALUES ('01', 'MOTORES'), ('02', 'SOLDADURA') ON CONFLICT DO NOTHING;
INSERT INTO alm.Familias (Division, Depto, Familia, Nombre, c_ClaveProdServ) VALUES
 ('01', '01', '01-01-01', 'FILTROS', '40161500'),
 ('02', '02', '02-02-01', 'ELECTRODOS', '23271700') ON CONFLICT DO NOTHING;
INSERT INTO Marcas (Marca, Ver_Articulos, Ver_Maquinaria) VALUES ('LINCOLN', 1, 1), ('EAGLE', 1, 0), ('CATERPILLAR', 0, 1);
INSERT INTO alm.Articulos (Articulo, Id_Empresa, Nombre, Codigo, Division, Depto, Familia, Marca, UnidadVta, c_ClaveUnidad, Estatus, codbarra_a1) VALUES
 ('000001', 'EAGLE', 'FILTRO DE ACEITE 15W', 1, '01', '01', '01-01-01', 2, 'PZA', 'H87', 'ACTIVO', '000001'),
 ('000002', 'EAGLE', 'ELECTRODO 6013 1/8', 2, '02', '02', '02-02-01', 1, 'KG', 'KGM', 'ACTIVO', '000002'),
 ('000003', 'EAGLE', 'FILTRO DE AIRE (BAJA)', 3, '01', '01', '01-01-01', 2, 'PZA', 'H87', 'BAJA', '000003') ON CONFLICT DO NOTHING;
INSERT INTO Proveedores (Id_Empresa, Proveedor, Nombre, Rfc, Domicilio, Estatus) VALUES
 ('EAGLE', '100', 'Aceros del Norte SA de CV', 'ANO900101AA1', 'Av. Acero 5, Monterrey', 'NORMAL'),
 ('EAGLE', '200', 'Refacciones Baja SA', 'RBA910101BB2', 'Calle 2, Saltillo', 'SUSPENDIDO') ON CONFLICT DO NOTHING;
INSERT INTO Clientes (Id_Cliente, Nombre, Rfc, Domicilio, Telefono, Email) VALUES
 ('1001', 'Constructora Regia SA de CV', 'CRE950101CC3', 'Av. Constitución 300, Monterrey', '8183000000', 'compras@regia.mx') ON CONFLICT DO NOTHING;
INSERT INTO Nom_Empleados (Id_Empleado, Id_Empresa, Id_Sucursal, s_Empleado, Nombre, Puesto) VALUES
 (1, 'EAGLE', 'MATRIZ', 'E001', 'Juan Pérez', 'REPARTIDOR'),
 (2, 'EAGLE', 'MATRIZ', 'E002', 'María López', 'ALMACENISTA'),
 (3, 'EAGLE', 'SALTILLO', 'E003', 'Pedro Ramírez', 'REPARTIDOR') ON CONFLICT DO NOTHING;
INSERT INTO MovtosInvent (Id_Empresa, Id_Sucursal, Movimiento, Tipo, Folio, Estatus, Proveedor, Renglones, CantArt, Costo) VALUES
 ('EAGLE', 'MATRIZ', 'MATRIZ-REC-1', 'RECPED', 1, 'Capturado', '100', 1, 10, 1500) ON CONFLICT DO NOTHING;


-- Purchase orders (the receipts part adds its columns); frmArticulosFincados reads the pending lines.
CREATE TABLE IF NOT EXISTS Pedidos (
    Id_Empresa citext NOT NULL,
    Id_Sucursal citext NOT NULL DEFAULT '',
    Pedido citext NOT NULL,
    Fecha timestamp DEFAULT now(),
    Proveedor citext NOT NULL DEFAULT '',
    Estatus citext NOT NULL DEFAULT '',
    PRIMARY KEY (Id_Empresa, Pedido)
);
CREATE TABLE IF NOT EXISTS PedidosDet (
    Id_Empresa citext NOT NULL,
    Id_Sucursal citext NOT NULL DEFAULT '',
    Pedido citext NOT NULL,
    Renglon integer NOT NULL,
    Articulo citext NOT NULL DEFAULT '',
    Pedida numeric(18,4) NOT NULL DEFAULT 0,
    Recibida numeric(18,4) NOT NULL DEFAULT 0,
    CantPendiente numeric(18,4) NOT NULL DEFAULT 0,
    CostoNeto numeric(18,4) NOT NULL DEFAULT 0,
    Iva numeric(18,4) NOT NULL DEFAULT 0,
    PRIMARY KEY (Id_Empresa, Pedido, Renglon)
);

-- Accounting policies that frmVerCtbPoliza shows.
CREATE TABLE IF NOT EXISTS Ctb_Polizas (
    Id_Empresa citext NOT NULL,
    Poliza citext NOT NULL,
    Fecha timestamp DEFAULT now(),
    Concepto citext NOT NULL DEFAULT '',
    PRIMARY KEY (Id_Empresa, Poliza)
);
CREATE TABLE IF NOT EXISTS Ctb_PolizasDet (
    Id_Empresa citext NOT NULL,
    Poliza citext NOT NULL,
    Renglon integer NOT NULL,
    Cuenta citext NOT NULL DEFAULT '',
    Nombre citext NOT NULL DEFAULT '',
    Concepto citext NOT NULL DEFAULT '',
    Debe numeric(18,2) NOT NULL DEFAULT 0,
    Haber numeric(18,2) NOT NULL DEFAULT 0,
    PRIMARY KEY (Id_Empresa, Poliza, Renglon)
);

INSERT INTO Pedidos (Id_Empresa, Id_Sucursal, Pedido, Fecha, Proveedor, Estatus) VALUES
 ('EAGLE', 'MATRIZ', 'OC-1', '2024-05-02', '100', 'Actualizad') ON CONFLICT DO NOTHING;
INSERT INTO PedidosDet (Id_Empresa, Id_Sucursal, Pedido, Renglon, Articulo, Pedida, Recibida, CantPendiente, CostoNeto, Iva) VALUES
 ('EAGLE', 'MATRIZ', 'OC-1', 1, '000001', 20, 5, 15, 150, 16) ON CONFLICT DO NOTHING;
INSERT INTO Ctb_Polizas (Id_Empresa, Poliza, Fecha, Concepto) VALUES ('EAGLE', 'D-1', '2024-05-03', 'Entrada de almacén OC-1') ON CONFLICT DO NOTHING;
INSERT INTO Ctb_PolizasDet (Id_Empresa, Poliza, Renglon, Cuenta, Nombre, Concepto, Debe, Haber) VALUES
 ('EAGLE', 'D-1', 1, '115-01', 'Inventarios', 'Entrada OC-1', 750, 0),
 ('EAGLE', 'D-1', 2, '201-01', 'Proveedores', 'Entrada OC-1', 0, 750) ON CONFLICT DO NOTHING;

-- Named permissions that the shared frmSupervisor checks for the supervisor (profile 2 = SUPER).
INSERT INTO Gob_PerfilesPermisos (Id_Perfil, Permiso) VALUES
 (2, 'SUPERVISOR'), (2, 'MODIFICAR_ESTATUSCASO'), (2, 'DESMARCAR_FACT_REPARTO'), (2, 'ELIMINA_REPARTIDOR'),
 (2, 'MODIFICA_BITACORAPIPAS'), (2, 'ELIMINAR_BITACORAPIPAS'), (2, 'DESACTUALIZA_PEDIDOTALLER') ON CONFLICT DO NOTHING;
