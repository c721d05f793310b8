-- calvaTix, warehouse movements (issues 6 and 7): transfers, purchase-order receipts,
-- adjustments, supplier returns, exits, physical counts, supplier XML movements.
-- PostgreSQL dialect, applied after 00_base.sql and 01_shared.sql by the SQL Server stand-in.
-- movtosinvent/movtosinventdet are written only by the Conexiones wrappers (Conexiones.Almacen.vb):
-- posting (estatus ACTUALIZAD) moves Existencias by the sign of operacionesinv.Entrada_Salida.

-- Tables that the shared part creates (articles, suppliers): created here only when absent, and
-- given the columns the warehouse SQL reads.
CREATE TABLE IF NOT EXISTS alm.Articulos (
    Id_Empresa citext NOT NULL,
    Articulo citext NOT NULL,
    Nombre citext NOT NULL DEFAULT '',
    PRIMARY KEY (Id_Empresa, Articulo)
);
ALTER TABLE alm.Articulos ADD COLUMN IF NOT EXISTS Costo numeric(18,4) NOT NULL DEFAULT 0;

-- FrmTraspasosRecibidos reads the articles unqualified (`articulos`).
DO $$ BEGIN
  IF NOT EXISTS (SELECT 1 FROM pg_class c JOIN pg_namespace n ON n.oid = c.relnamespace
                 WHERE n.nspname = 'public' AND c.relname = 'articulos') THEN
    EXECUTE 'CREATE VIEW public.articulos AS SELECT * FROM alm.articulos';
  END IF;
END $$;

CREATE TABLE IF NOT EXISTS Proveedores (
    Id_Empresa citext NOT NULL,
    Proveedor citext NOT NULL,
    Nombre citext NOT NULL DEFAULT '',
    PRIMARY KEY (Id_Empresa, Proveedor)
);

-- Movement types of each company and branch: E entry, S exit, TE transfer in, TS transfer out,
-- N a request (no stock: the transfer it leads to moves it).
CREATE TABLE IF NOT EXISTS operacionesinv (
    Id_Empresa citext NOT NULL,
    Id_Sucursal citext NOT NULL,
    Tipo citext NOT NULL,
    Descripcion citext NOT NULL DEFAULT '',
    Entrada_Salida citext NOT NULL DEFAULT 'E',
    Visible citext NOT NULL DEFAULT 'SI',
    PRIMARY KEY (Id_Empresa, Id_Sucursal, Tipo)
);
ALTER TABLE operacionesinv ADD COLUMN IF NOT EXISTS Descripcion citext NOT NULL DEFAULT '';
ALTER TABLE operacionesinv ADD COLUMN IF NOT EXISTS Visible citext NOT NULL DEFAULT 'SI';

CREATE TABLE IF NOT EXISTS movtosinvent (
    Movimiento citext PRIMARY KEY,
    Id_Empresa citext NOT NULL,
    Id_Sucursal citext NOT NULL,
    Id_Sucursal1 citext NOT NULL DEFAULT '',
    Cve_Sucursal citext NOT NULL DEFAULT '',
    Cve_Sucursal1 citext NOT NULL DEFAULT '',
    Tipo citext NOT NULL,
    Folio citext NOT NULL DEFAULT '',
    Estatus citext NOT NULL DEFAULT 'CAPTURA',
    Fecha timestamp NOT NULL DEFAULT now(),
    Movimiento1 citext NOT NULL DEFAULT '',
    Pedido1 citext NOT NULL DEFAULT '',
    TipoFactura citext NOT NULL DEFAULT '',
    NumeroFactura citext NOT NULL DEFAULT '',
    FechaFactura timestamp,
    TipoDocto citext NOT NULL DEFAULT '',
    Proveedor citext NOT NULL DEFAULT '',
    Id_Cliente citext NOT NULL DEFAULT '',
    TCambio numeric(18,4) NOT NULL DEFAULT 1,
    Coment1 citext NOT NULL DEFAULT '',
    Coment2 citext NOT NULL DEFAULT '',
    Renglones integer NOT NULL DEFAULT 0,
    CantArt numeric(18,4) NOT NULL DEFAULT 0,
    Costo numeric(18,4) NOT NULL DEFAULT 0,
    IvaCosto numeric(18,4) NOT NULL DEFAULT 0,
    CFDI_Traslado citext NOT NULL DEFAULT '',
    XML_Traslado citext NOT NULL DEFAULT '',
    Fum timestamp NOT NULL DEFAULT now(),
    Id_Usuario citext NOT NULL DEFAULT ''
);
-- The shared part creates MovtosInvent too: the columns the warehouse SQL names are added here.
ALTER TABLE movtosinvent ADD COLUMN IF NOT EXISTS Cve_Sucursal citext NOT NULL DEFAULT '';
ALTER TABLE movtosinvent ADD COLUMN IF NOT EXISTS Cve_Sucursal1 citext NOT NULL DEFAULT '';
ALTER TABLE movtosinvent ADD COLUMN IF NOT EXISTS FechaFactura timestamp;
ALTER TABLE movtosinvent ADD COLUMN IF NOT EXISTS TCambio numeric(18,4) NOT NULL DEFAULT 1;
ALTER TABLE movtosinvent ADD COLUMN IF NOT EXISTS CFDI_Traslado citext NOT NULL DEFAULT '';
ALTER TABLE movtosinvent ADD COLUMN IF NOT EXISTS XML_Traslado citext NOT NULL DEFAULT '';
-- Folio is text, zero-padded ('000001'): the program reads it as COALESCE(M.Folio, '').
DO $$ BEGIN
  IF (SELECT data_type FROM information_schema.columns WHERE table_schema = 'public' AND table_name = 'movtosinvent' AND column_name = 'folio') <> 'USER-DEFINED' THEN
    ALTER TABLE movtosinvent ALTER COLUMN Folio DROP DEFAULT;
    ALTER TABLE movtosinvent ALTER COLUMN Folio TYPE citext USING lpad(Folio::text, 6, '0');
    ALTER TABLE movtosinvent ALTER COLUMN Folio SET DEFAULT '';
  END IF;
END $$;
CREATE INDEX IF NOT EXISTS movtosinvent_tipo ON movtosinvent (Id_Empresa, Id_Sucursal, Tipo, Folio);

CREATE TABLE IF NOT EXISTS movtosinventdet (
    Movimiento citext NOT NULL,
    Renglon integer NOT NULL,
    Id_Empresa citext NOT NULL,
    Id_Sucursal citext NOT NULL DEFAULT '',
    Id_Sucursal1 citext NOT NULL DEFAULT '',
    Cve_Sucursal citext NOT NULL DEFAULT '',
    Cve_Sucursal1 citext NOT NULL DEFAULT '',
    Articulo citext NOT NULL,
    CostoNeto numeric(18,4) NOT NULL DEFAULT 0,
    CostoProm numeric(18,4) NOT NULL DEFAULT 0,
    Pedida numeric(18,4) NOT NULL DEFAULT 0,
    Cantidad numeric(18,4) NOT NULL DEFAULT 0,
    Pendiente numeric(18,4) NOT NULL DEFAULT 0,
    Entrada numeric(18,4) NOT NULL DEFAULT 0,
    Salida numeric(18,4) NOT NULL DEFAULT 0,
    Iva numeric(18,4) NOT NULL DEFAULT 0,
    Pedido citext NOT NULL DEFAULT '',
    Pedimento citext NOT NULL DEFAULT '',
    Poliza citext NOT NULL DEFAULT '',
    CPoliza citext NOT NULL DEFAULT '',
    Fum timestamp NOT NULL DEFAULT now(),
    Id_Usuario citext NOT NULL DEFAULT '',
    PRIMARY KEY (Movimiento, Renglon)
);
ALTER TABLE movtosinventdet ADD COLUMN IF NOT EXISTS Renglon integer;
ALTER TABLE movtosinventdet ADD COLUMN IF NOT EXISTS Id_Sucursal citext NOT NULL DEFAULT '';
ALTER TABLE movtosinventdet ADD COLUMN IF NOT EXISTS Id_Sucursal1 citext NOT NULL DEFAULT '';
ALTER TABLE movtosinventdet ADD COLUMN IF NOT EXISTS Cve_Sucursal citext NOT NULL DEFAULT '';
ALTER TABLE movtosinventdet ADD COLUMN IF NOT EXISTS Cve_Sucursal1 citext NOT NULL DEFAULT '';
ALTER TABLE movtosinventdet ADD COLUMN IF NOT EXISTS CostoNeto numeric(18,4) NOT NULL DEFAULT 0;
ALTER TABLE movtosinventdet ADD COLUMN IF NOT EXISTS CostoProm numeric(18,4) NOT NULL DEFAULT 0;
ALTER TABLE movtosinventdet ADD COLUMN IF NOT EXISTS Pedida numeric(18,4) NOT NULL DEFAULT 0;
ALTER TABLE movtosinventdet ADD COLUMN IF NOT EXISTS Entrada numeric(18,4) NOT NULL DEFAULT 0;
ALTER TABLE movtosinventdet ADD COLUMN IF NOT EXISTS Salida numeric(18,4) NOT NULL DEFAULT 0;
ALTER TABLE movtosinventdet ADD COLUMN IF NOT EXISTS Iva numeric(18,4) NOT NULL DEFAULT 0;
ALTER TABLE movtosinventdet ADD COLUMN IF NOT EXISTS Pedimento citext NOT NULL DEFAULT '';
ALTER TABLE movtosinventdet ADD COLUMN IF NOT EXISTS Poliza citext NOT NULL DEFAULT '';
ALTER TABLE movtosinventdet ADD COLUMN IF NOT EXISTS CPoliza citext NOT NULL DEFAULT '';
ALTER TABLE movtosinventdet ADD COLUMN IF NOT EXISTS Fum timestamp NOT NULL DEFAULT now();
ALTER TABLE movtosinventdet ADD COLUMN IF NOT EXISTS Id_Usuario citext NOT NULL DEFAULT '';

-- Stock of each article at each branch (tienda).
CREATE TABLE IF NOT EXISTS Existencias (
    Id_Empresa citext NOT NULL,
    Tienda citext NOT NULL,
    Articulo citext NOT NULL,
    Existencia numeric(18,4) NOT NULL DEFAULT 0,
    CostoProm numeric(18,4) NOT NULL DEFAULT 0,
    Arancel citext NOT NULL DEFAULT '',
    Faltante numeric(18,4) NOT NULL DEFAULT 0,
    Dañado numeric(18,4) NOT NULL DEFAULT 0,
    Obsoleto numeric(18,4) NOT NULL DEFAULT 0,
    Sobrante numeric(18,4) NOT NULL DEFAULT 0,
    Transito numeric(18,4) NOT NULL DEFAULT 0,
    Pedimento citext NOT NULL DEFAULT '',
    PRIMARY KEY (Id_Empresa, Tienda, Articulo)
);

-- Purchase orders and their lines (CantPendiente falls as receipts are posted). Other parts create
-- some of these tables too: each gets the columns the warehouse SQL names.
CREATE TABLE IF NOT EXISTS Pedidos (
    Pedido citext PRIMARY KEY,
    Id_Empresa citext NOT NULL,
    Id_Sucursal citext NOT NULL,
    Proveedor citext NOT NULL DEFAULT '',
    Fecha timestamp NOT NULL DEFAULT now(),
    Estatus citext NOT NULL DEFAULT 'NORMAL',
    Observ1 citext NOT NULL DEFAULT '',
    ServicioTaller citext NOT NULL DEFAULT '',
    Fum timestamp NOT NULL DEFAULT now(),
    Id_Usuario citext NOT NULL DEFAULT ''
);
ALTER TABLE Pedidos ADD COLUMN IF NOT EXISTS ServicioTaller citext NOT NULL DEFAULT '';
ALTER TABLE Pedidos ADD COLUMN IF NOT EXISTS Fum timestamp NOT NULL DEFAULT now();
ALTER TABLE Pedidos ADD COLUMN IF NOT EXISTS Id_Usuario citext NOT NULL DEFAULT '';

CREATE TABLE IF NOT EXISTS PedidosDet (
    Pedido citext NOT NULL,
    Renglon integer NOT NULL,
    Id_Empresa citext NOT NULL,
    Id_Sucursal citext NOT NULL DEFAULT '',
    Id_Sucursal1 citext NOT NULL DEFAULT '',
    Cve_Sucursal citext NOT NULL DEFAULT '',
    Cve_Sucursal1 citext NOT NULL DEFAULT '',
    Articulo citext NOT NULL,
    Costo numeric(18,4) NOT NULL DEFAULT 0,
    CostoNeto numeric(18,4) NOT NULL DEFAULT 0,
    Descto1 numeric(18,4) NOT NULL DEFAULT 0,
    Iva numeric(18,4) NOT NULL DEFAULT 0,
    ImpIva numeric(18,4) NOT NULL DEFAULT 0,
    Pedida numeric(18,4) NOT NULL DEFAULT 0,
    Recibida numeric(18,4) NOT NULL DEFAULT 0,
    Devuelta numeric(18,4) NOT NULL DEFAULT 0,
    CantPendiente numeric(18,4) NOT NULL DEFAULT 0,
    PRIMARY KEY (Pedido, Renglon)
);
ALTER TABLE PedidosDet ADD COLUMN IF NOT EXISTS Id_Sucursal1 citext NOT NULL DEFAULT '';
ALTER TABLE PedidosDet ADD COLUMN IF NOT EXISTS Cve_Sucursal citext NOT NULL DEFAULT '';
ALTER TABLE PedidosDet ADD COLUMN IF NOT EXISTS Cve_Sucursal1 citext NOT NULL DEFAULT '';
ALTER TABLE PedidosDet ADD COLUMN IF NOT EXISTS Costo numeric(18,4) NOT NULL DEFAULT 0;
ALTER TABLE PedidosDet ADD COLUMN IF NOT EXISTS Descto1 numeric(18,4) NOT NULL DEFAULT 0;
ALTER TABLE PedidosDet ADD COLUMN IF NOT EXISTS ImpIva numeric(18,4) NOT NULL DEFAULT 0;
ALTER TABLE PedidosDet ADD COLUMN IF NOT EXISTS Devuelta numeric(18,4) NOT NULL DEFAULT 0;
ALTER TABLE PedidosDet ADD COLUMN IF NOT EXISTS Cve_Documento citext NOT NULL DEFAULT '';

-- Physical counts: one per branch, year and month; Estatus 0 open, 1 closed.
CREATE TABLE IF NOT EXISTS invfisicos (
    Movimiento citext PRIMARY KEY,
    Id_Empresa citext NOT NULL,
    Id_Sucursal citext NOT NULL,
    Ejercicio integer NOT NULL,
    Periodo integer NOT NULL,
    Estatus integer NOT NULL DEFAULT 0,
    FechaApertura timestamp NOT NULL DEFAULT now(),
    FechaCierre timestamp,
    Responsable citext NOT NULL DEFAULT '',
    Fum timestamp NOT NULL DEFAULT now(),
    Id_Usuario citext NOT NULL DEFAULT ''
);

CREATE TABLE IF NOT EXISTS invfisicosdet (
    Movimiento citext NOT NULL,
    Id_Empresa citext NOT NULL,
    Id_Sucursal citext NOT NULL,
    Articulo citext NOT NULL,
    Descripcion citext NOT NULL DEFAULT '',
    ExistenciaSistema numeric(18,4) NOT NULL DEFAULT 0,
    ExistenciaFisica numeric(18,4) NOT NULL DEFAULT 0,
    CostoPromedio numeric(18,4) NOT NULL DEFAULT 0,
    CostoTotalSistema numeric(18,4) NOT NULL DEFAULT 0,
    CostoTotalExistenciaFisica numeric(18,4) NOT NULL DEFAULT 0,
    AjusteEntradas numeric(18,4) NOT NULL DEFAULT 0,
    AjusteSalidas numeric(18,4) NOT NULL DEFAULT 0,
    Arancel citext NOT NULL DEFAULT '',
    Faltante numeric(18,4) NOT NULL DEFAULT 0,
    Dañado numeric(18,4) NOT NULL DEFAULT 0,
    Obsoleto numeric(18,4) NOT NULL DEFAULT 0,
    Sobrante numeric(18,4) NOT NULL DEFAULT 0,
    PRIMARY KEY (Movimiento, Articulo)
);

-- Supplier XML documents waiting to become warehouse movements (frmGenerarMovimientoAlmacen).
CREATE TABLE IF NOT EXISTS XmlProveedores (
    Proveedor citext PRIMARY KEY,
    Nombre citext NOT NULL DEFAULT '',
    Estatus citext NOT NULL DEFAULT 'ACTIVO',
    Plazo integer NOT NULL DEFAULT 0
);

CREATE TABLE IF NOT EXISTS XmlMovtosAlmacen (
    Cve_Movimiento citext PRIMARY KEY,
    Id_Empresa citext NOT NULL DEFAULT '',
    Id_Sucursal citext NOT NULL DEFAULT '',
    Folio citext NOT NULL DEFAULT '',
    Fecha timestamp NOT NULL DEFAULT now(),
    Proveedor citext NOT NULL DEFAULT '',
    Referencia citext NOT NULL DEFAULT '',
    Concepto citext NOT NULL DEFAULT '',
    TipoMovto citext NOT NULL DEFAULT '',
    Factura citext NOT NULL DEFAULT '',
    FechaFactura timestamp,
    Remision citext NOT NULL DEFAULT '',
    Renglones integer NOT NULL DEFAULT 0,
    Pedida numeric(18,4) NOT NULL DEFAULT 0,
    Subtotal numeric(18,4) NOT NULL DEFAULT 0,
    ImpIva numeric(18,4) NOT NULL DEFAULT 0,
    Descuento numeric(18,4) NOT NULL DEFAULT 0,
    Importe numeric(18,4) NOT NULL DEFAULT 0,
    Estatus citext NOT NULL DEFAULT 'CAPTURA',
    Fum timestamp NOT NULL DEFAULT now(),
    Id_Usuario citext NOT NULL DEFAULT ''
);

-- ---------------------------------------------------------------- seed
-- A branch of the customer-facing type (Glb_TipoSucursales_Clientes): the receipt, adjustment and
-- return forms list those branches.
INSERT INTO Gob_Sucursales (Id_Sucursal, Nombre, Cve_Tipo) VALUES ('TIENDA', 'Tienda Monterrey', 'CLIENTES') ON CONFLICT DO NOTHING;
INSERT INTO Gob_Rel_DirEmpSuc (Id_Empresa, Id_Sucursal, Clave, Nombre, Domicilio, Grupo) VALUES ('EAGLE', 'TIENDA', 'TDA', 'Tienda Monterrey', 'Av. Industria 120', 'NORTE') ON CONFLICT DO NOTHING;

INSERT INTO operacionesinv (Id_Empresa, Id_Sucursal, Tipo, Descripcion, Entrada_Salida)
SELECT R.Id_Empresa, R.Id_Sucursal, T.Tipo, T.Descripcion, T.ES
FROM Gob_Rel_DirEmpSuc R
CROSS JOIN (VALUES ('SOLTRA', 'SOLICITUD DE TRASPASO', 'N'), ('TRAENV', 'TRASPASO ENVIADO', 'TS'), ('TRAREC', 'TRASPASO RECIBIDO', 'TE'),
                   ('RECPED', 'RECEPCION DE ORDEN DE COMPRA', 'E'), ('EAJ', 'ENTRADA POR AJUSTE', 'E'), ('ENTRAD', 'ENTRADA', 'E'),
                   ('DEVPRO', 'DEVOLUCION A PROVEEDOR', 'S'), ('SAJ', 'SALIDA POR AJUSTE', 'S'), ('SALIDA', 'SALIDA', 'S')) AS T(Tipo, Descripcion, ES)
ON CONFLICT DO NOTHING;

INSERT INTO alm.Articulos (Id_Empresa, Articulo, Nombre)
SELECT 'EAGLE', A.Articulo, A.Nombre FROM (VALUES ('ALM-001', 'TORNILLO HEXAGONAL 1/2'), ('ALM-002', 'TUERCA 1/2'), ('ALM-003', 'RONDANA PLANA 1/2')) AS A(Articulo, Nombre)
WHERE NOT EXISTS (SELECT 1 FROM alm.Articulos X WHERE X.Id_Empresa = 'EAGLE' AND X.Articulo = A.Articulo);
UPDATE alm.Articulos SET UnidadVta = 'PZA', Division = 'FERRETERIA', Depto = 'TORNILLERIA', Familia = 'SUJETADORES', Costo = 10, Iva = 16, codbarra_a1 = Articulo
WHERE Id_Empresa = 'EAGLE' AND Articulo IN ('ALM-001', 'ALM-002', 'ALM-003');

INSERT INTO Existencias (Id_Empresa, Tienda, Articulo, Existencia, CostoProm) VALUES
 ('EAGLE', 'MATRIZ', 'ALM-001', 100, 10), ('EAGLE', 'MATRIZ', 'ALM-002', 100, 10), ('EAGLE', 'MATRIZ', 'ALM-003', 100, 10),
 ('EAGLE', 'SALTILLO', 'ALM-001', 10, 10), ('EAGLE', 'SALTILLO', 'ALM-002', 10, 10)
ON CONFLICT DO NOTHING;

INSERT INTO Proveedores (Id_Empresa, Proveedor, Nombre)
SELECT 'EAGLE', '300', 'Aceros y Tornillos del Norte SA'
WHERE NOT EXISTS (SELECT 1 FROM Proveedores WHERE Id_Empresa = 'EAGLE' AND Proveedor = '300');

-- An open (posted) purchase order of the supplier for TIENDA: 50 + 30 pending.
INSERT INTO Pedidos (Pedido, Id_Empresa, Id_Sucursal, Proveedor, Estatus, Observ1) VALUES
 ('OC-ALM-0001', 'EAGLE', 'TIENDA', '300', 'ACTUALIZAD', 'ORDEN DE COMPRA DE TORNILLERIA')
ON CONFLICT DO NOTHING;
INSERT INTO PedidosDet (Pedido, Renglon, Id_Empresa, Id_Sucursal, Id_Sucursal1, Articulo, Costo, CostoNeto, Iva, Pedida, CantPendiente) VALUES
 ('OC-ALM-0001', 1, 'EAGLE', 'TIENDA', 'TIENDA', 'ALM-001', 10, 10, 16, 50, 50),
 ('OC-ALM-0001', 2, 'EAGLE', 'TIENDA', 'TIENDA', 'ALM-002', 12, 12, 16, 30, 30)
ON CONFLICT DO NOTHING;

INSERT INTO XmlProveedores (Proveedor, Nombre, Estatus, Plazo) VALUES ('300', 'Aceros y Tornillos del Norte SA', 'ACTIVO', 30) ON CONFLICT DO NOTHING;

-- The warehouse forms' actions for the administrator's profile.
INSERT INTO Gob_PerfilesAcciones (Id_Perfil, Forma, Accion)
SELECT 1, F.Forma, A.Accion
FROM (VALUES ('FrmTraspasos'), ('FrmTraspasosRecibidos'), ('frmRececpionPedidos'), ('frmEntradaPorAjuste'), ('frmDevolucion_Proveedor'),
             ('FrmSalidas'), ('frmMovtosDiariosAlmacen'), ('frmInvFisicos'), ('frmGenerarMovimientoAlmacen')) AS F(Forma)
CROSS JOIN (VALUES ('NUEVO'), ('MODIFICAR'), ('CONSULTAR'), ('ELIMINAR')) AS A(Accion)
ON CONFLICT DO NOTHING;
-- The consultation profile may only look.
INSERT INTO Gob_PerfilesAcciones (Id_Perfil, Forma, Accion)
SELECT 3, F.Forma, 'CONSULTAR'
FROM (VALUES ('FrmTraspasos'), ('FrmTraspasosRecibidos'), ('frmRececpionPedidos'), ('frmEntradaPorAjuste'), ('frmDevolucion_Proveedor'),
             ('FrmSalidas'), ('frmMovtosDiariosAlmacen'), ('frmInvFisicos')) AS F(Forma)
ON CONFLICT DO NOTHING;

-- A posted exit (shown by the exits and daily-movement lists).
INSERT INTO movtosinvent (Movimiento, Id_Empresa, Id_Sucursal, Id_Sucursal1, Tipo, Folio, Estatus, Fecha, Coment1, Renglones, CantArt, Costo, IvaCosto, Id_Usuario)
VALUES ('MATRIZ-SALIDA-000001', 'EAGLE', 'MATRIZ', 'MATRIZ', 'SALIDA', '000001', 'ACTUALIZAD', now(), 'SALIDA DE MUESTRA', 1, 2, 20, 3.2, 'ADMIN')
ON CONFLICT DO NOTHING;
INSERT INTO movtosinventdet (Movimiento, Renglon, Id_Empresa, Id_Sucursal, Id_Sucursal1, Articulo, CostoNeto, Pedida, Cantidad, Iva, Id_Usuario)
VALUES ('MATRIZ-SALIDA-000001', 1, 'EAGLE', 'MATRIZ', 'MATRIZ', 'ALM-003', 10, 2, 2, 16, 'ADMIN')
ON CONFLICT DO NOTHING;
