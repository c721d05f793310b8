-- Workshop: machines received for service, their parts orders, gift items, audit log.
-- Maquinaria and RecepcionMaquinaria (10_articulos.sql) and PedidosTaller, PedidosTallerDet
-- (40_reportes.sql) are made by earlier parts; this part adds its columns to them.
ALTER TABLE Clientes ADD COLUMN IF NOT EXISTS Direccion citext NOT NULL DEFAULT '';
ALTER TABLE Clientes ADD COLUMN IF NOT EXISTS EntreCalles citext NOT NULL DEFAULT '';
ALTER TABLE Clientes ADD COLUMN IF NOT EXISTS Colonia citext NOT NULL DEFAULT '';
ALTER TABLE Clientes ADD COLUMN IF NOT EXISTS Ciudad citext NOT NULL DEFAULT '';
ALTER TABLE Clientes ADD COLUMN IF NOT EXISTS Edo citext NOT NULL DEFAULT '';
ALTER TABLE Clientes ADD COLUMN IF NOT EXISTS Pais citext NOT NULL DEFAULT '';
ALTER TABLE Clientes ADD COLUMN IF NOT EXISTS CPostal citext NOT NULL DEFAULT '';

ALTER TABLE Maquinaria ADD COLUMN IF NOT EXISTS Es_Propia integer NOT NULL DEFAULT 0;
ALTER TABLE RecepcionMaquinaria ADD COLUMN IF NOT EXISTS FechaRecepcion timestamp NOT NULL DEFAULT now();
ALTER TABLE RecepcionMaquinaria ADD COLUMN IF NOT EXISTS Concepto citext NOT NULL DEFAULT '';
ALTER TABLE RecepcionMaquinaria ADD COLUMN IF NOT EXISTS Comentarios citext NOT NULL DEFAULT '';
ALTER TABLE RecepcionMaquinaria ADD COLUMN IF NOT EXISTS Id_Empresa citext NOT NULL DEFAULT '';
ALTER TABLE RecepcionMaquinaria ADD COLUMN IF NOT EXISTS Id_Sucursal_Taller integer NOT NULL DEFAULT 0;
ALTER TABLE RecepcionMaquinaria ADD COLUMN IF NOT EXISTS Id_Sucursal_Proveedor integer NOT NULL DEFAULT 0;
ALTER TABLE RecepcionMaquinaria ADD COLUMN IF NOT EXISTS Id_Usuario_Recibio integer NOT NULL DEFAULT 0;
ALTER TABLE RecepcionMaquinaria ADD COLUMN IF NOT EXISTS Id_Empleado integer NOT NULL DEFAULT 0;

CREATE TABLE IF NOT EXISTS AutorizacionesTaller (Id_Autorizacion citext PRIMARY KEY, Autoriza integer);

ALTER TABLE PedidosTaller ADD COLUMN IF NOT EXISTS Movimiento citext;
ALTER TABLE PedidosTaller ADD COLUMN IF NOT EXISTS Id_Cliente citext NOT NULL DEFAULT '';
ALTER TABLE PedidosTaller ADD COLUMN IF NOT EXISTS GrupoGastos citext NOT NULL DEFAULT '';
ALTER TABLE PedidosTaller ADD COLUMN IF NOT EXISTS CodigoAutorizacion citext;
ALTER TABLE PedidosTaller ADD COLUMN IF NOT EXISTS Confirmo citext NOT NULL DEFAULT 'NO';
ALTER TABLE PedidosTaller ADD COLUMN IF NOT EXISTS Solicita integer;
ALTER TABLE PedidosTaller ADD COLUMN IF NOT EXISTS EstatusImpresion citext NOT NULL DEFAULT '';
ALTER TABLE PedidosTaller ADD COLUMN IF NOT EXISTS Moneda citext NOT NULL DEFAULT 'MXN';
ALTER TABLE PedidosTaller ADD COLUMN IF NOT EXISTS Articulos integer NOT NULL DEFAULT 0;
ALTER TABLE PedidosTaller ADD COLUMN IF NOT EXISTS Cantidad numeric(18,4) NOT NULL DEFAULT 0;
ALTER TABLE PedidosTaller ADD COLUMN IF NOT EXISTS Renglones integer NOT NULL DEFAULT 0;
ALTER TABLE PedidosTaller ADD COLUMN IF NOT EXISTS SubtotalCosto numeric(18,4) NOT NULL DEFAULT 0;
ALTER TABLE PedidosTaller ADD COLUMN IF NOT EXISTS SubtotalPrecioVenta numeric(18,4) NOT NULL DEFAULT 0;
ALTER TABLE PedidosTaller ADD COLUMN IF NOT EXISTS ImpuestosCosto numeric(18,4) NOT NULL DEFAULT 0;
ALTER TABLE PedidosTaller ADD COLUMN IF NOT EXISTS ImpuestosVenta numeric(18,4) NOT NULL DEFAULT 0;
ALTER TABLE PedidosTaller ADD COLUMN IF NOT EXISTS TotalCosto numeric(18,4) NOT NULL DEFAULT 0;
ALTER TABLE PedidosTaller ADD COLUMN IF NOT EXISTS TotalPrecioVenta numeric(18,4) NOT NULL DEFAULT 0;
ALTER TABLE PedidosTaller ADD COLUMN IF NOT EXISTS Fum timestamp NOT NULL DEFAULT now();
ALTER TABLE PedidosTaller ADD COLUMN IF NOT EXISTS Id_Usuario citext NOT NULL DEFAULT '';

ALTER TABLE PedidosTallerDet ADD COLUMN IF NOT EXISTS Descripcion citext NOT NULL DEFAULT '';
ALTER TABLE PedidosTallerDet ADD COLUMN IF NOT EXISTS Factura citext NOT NULL DEFAULT '';
ALTER TABLE PedidosTallerDet ADD COLUMN IF NOT EXISTS Cotizacion citext NOT NULL DEFAULT '';
ALTER TABLE PedidosTallerDet ADD COLUMN IF NOT EXISTS Estatus citext NOT NULL DEFAULT 'CAPTURA';
ALTER TABLE PedidosTallerDet ADD COLUMN IF NOT EXISTS Costo numeric(18,4) NOT NULL DEFAULT 0;
ALTER TABLE PedidosTallerDet ADD COLUMN IF NOT EXISTS PrecioVenta numeric(18,4) NOT NULL DEFAULT 0;
ALTER TABLE PedidosTallerDet ADD COLUMN IF NOT EXISTS Iva numeric(18,4) NOT NULL DEFAULT 16;
ALTER TABLE PedidosTallerDet ADD COLUMN IF NOT EXISTS Recibida numeric(18,4) NOT NULL DEFAULT 0;
ALTER TABLE PedidosTallerDet ADD COLUMN IF NOT EXISTS Pendiente numeric(18,4) NOT NULL DEFAULT 0;
ALTER TABLE PedidosTallerDet ADD COLUMN IF NOT EXISTS Devuelta numeric(18,4) NOT NULL DEFAULT 0;
ALTER TABLE PedidosTallerDet ADD COLUMN IF NOT EXISTS ImporteCosto numeric(18,4) NOT NULL DEFAULT 0;
ALTER TABLE PedidosTallerDet ADD COLUMN IF NOT EXISTS ImportePrecioVenta numeric(18,4) NOT NULL DEFAULT 0;
ALTER TABLE PedidosTallerDet ADD COLUMN IF NOT EXISTS ImpIvaCosto numeric(18,4) NOT NULL DEFAULT 0;
ALTER TABLE PedidosTallerDet ADD COLUMN IF NOT EXISTS ImpIvaPrecioVenta numeric(18,4) NOT NULL DEFAULT 0;
ALTER TABLE PedidosTallerDet ADD COLUMN IF NOT EXISTS SubtotalCosto numeric(18,4) NOT NULL DEFAULT 0;
ALTER TABLE PedidosTallerDet ADD COLUMN IF NOT EXISTS SubtotalPrecioVenta numeric(18,4) NOT NULL DEFAULT 0;
ALTER TABLE PedidosTallerDet ADD COLUMN IF NOT EXISTS Fum timestamp NOT NULL DEFAULT now();
ALTER TABLE PedidosTallerDet ADD COLUMN IF NOT EXISTS Id_Usuario citext NOT NULL DEFAULT '';

-- Who authorised what with a supervisor's key, and why.
CREATE TABLE IF NOT EXISTS Gob_RegistroPermisos (
    Id serial PRIMARY KEY,
    TipoPermiso citext NOT NULL, Tabla citext NOT NULL DEFAULT '', Forma citext NOT NULL DEFAULT '',
    Registro citext NOT NULL DEFAULT '', Razon citext NOT NULL DEFAULT '', Supervisor citext NOT NULL DEFAULT '',
    Usuario citext NOT NULL DEFAULT '', Fecha timestamp NOT NULL DEFAULT now()
);

-- Seed: the customer's welder (machine 1) received at the MATRIZ workshop, with a confirmed parts order.
INSERT INTO Clientes (Id_Cliente, Nombre) VALUES ('1001', 'Constructora del Norte SA de CV') ON CONFLICT DO NOTHING;
UPDATE Clientes SET Direccion = 'Av. Constitución 500', Colonia = 'Centro', Ciudad = 'Monterrey', Edo = 'NL', Pais = 'México', CPostal = '64000' WHERE Id_Cliente = '1001';
INSERT INTO Nom_Empleados (Id_Empleado, Id_Empresa, Id_Sucursal, Nombre) VALUES (501, 'EAGLE', 'MATRIZ', 'Pedro Ramos Luna') ON CONFLICT DO NOTHING;
UPDATE RecepcionMaquinaria SET Id_Maquinaria = 1, Concepto = 'Servicio correctivo', Id_Empresa = 'EAGLE',
    Id_Sucursal_Taller = (SELECT Id FROM Gob_Sucursales WHERE Id_Sucursal = 'MATRIZ'),
    Id_Sucursal_Proveedor = (SELECT Id FROM Gob_Sucursales WHERE Id_Sucursal = 'MATRIZ'), Id_Empleado = 501
 WHERE Movimiento = 'RM-100';
INSERT INTO AutorizacionesTaller VALUES ('7001', 2);
INSERT INTO PedidosTaller (Pedido, Movimiento, Fecha, Id_Empresa, Id_Sucursal, Id_Cliente, Tipo, CodigoAutorizacion, Confirmo, Solicita, Estatus)
VALUES ('PT-1', 'RM-100', now(), 'EAGLE', 'MATRIZ', '1001', 'TALLER', '7001', 'SI', 1, 'CAPTURA');
INSERT INTO PedidosTallerDet (Pedido, Renglon, Articulo, Descripcion, Estatus, Costo, PrecioVenta, Iva, Pedida, Recibida, Pendiente, Devuelta)
SELECT 'PT-1', row_number() OVER (ORDER BY Articulo), Articulo, Nombre, 'CAPTURA', 100, 150, 16, 2, 0, 2, 0 FROM (SELECT Articulo, Nombre FROM alm.Articulos ORDER BY Articulo LIMIT 2) a;

INSERT INTO Gob_PerfilesPermisos VALUES (2, 'DESACTUALIZA_PEDIDOTALLER') ON CONFLICT DO NOTHING;

-- Gift items that come with an invoice: what was given to the customer and what is pending.
CREATE TABLE IF NOT EXISTS alm.ArticulosRegalo (
    Factura citext NOT NULL,
    Id_Sucursal citext NOT NULL,
    Id_Cliente citext NOT NULL,
    Fecha timestamp NOT NULL DEFAULT now(),
    Articulo citext NOT NULL,
    Cantidad integer NOT NULL DEFAULT 0,
    Entregada integer NOT NULL DEFAULT 0,
    Pendiente integer NOT NULL DEFAULT 0,
    Fum timestamp NOT NULL DEFAULT now(),
    Id_Usuario citext NOT NULL DEFAULT '',
    PRIMARY KEY (Factura, Articulo)
);

-- @opc 1: delivered lines, 2: pending lines, 3: the customer's id and name.
CREATE FUNCTION alm.articulos_regalo_abc(opc integer, factura citext DEFAULT '0', idcliente integer DEFAULT 0, xfecha integer DEFAULT 0,
    fechainicio timestamp DEFAULT NULL, fechafin timestamp DEFAULT NULL, sucursal citext DEFAULT '', ierror integer DEFAULT 0, msg text DEFAULT '')
RETURNS SETOF refcursor LANGUAGE plpgsql AS $$
#variable_conflict use_variable
DECLARE c refcursor := 'regalo';
BEGIN
    IF opc = 3 THEN
        OPEN c FOR SELECT C.Id_Cliente, C.Nombre FROM Clientes C WHERE C.Id_Cliente = idcliente::text;
    ELSE
        OPEN c FOR
        SELECT R.Id_Sucursal AS Sucursal, R.Factura, R.Fecha, C.Nombre AS Cliente, R.Articulo, A.Nombre,
               R.Cantidad, R.Entregada, R.Pendiente
          FROM alm.ArticulosRegalo R
          JOIN Clientes C ON C.Id_Cliente = R.Id_Cliente
          JOIN alm.Articulos A ON A.Articulo = R.Articulo
         WHERE (opc = 1 AND R.Entregada > 0 OR opc = 2 AND R.Pendiente > 0)
           AND (factura = '0' OR R.Factura = factura)
           AND (idcliente = 0 OR R.Id_Cliente = idcliente::text)
           AND (xfecha = 0 OR R.Fecha::date BETWEEN fechainicio::date AND fechafin::date)
           AND (sucursal = '' OR R.Id_Sucursal = sucursal)
         ORDER BY R.Fecha, R.Factura, R.Articulo;
    END IF;
    RETURN NEXT c;
END $$;

-- @opc 1: a line's quantity, pending and delivered; 2: record the delivered and pending; 3: the branches.
CREATE FUNCTION alm.articulos_regalo_abc_cambio(opc integer, factura citext DEFAULT '', articulo citext DEFAULT '', canpendiente integer DEFAULT 0,
    canentregada integer DEFAULT 0, idusuario citext DEFAULT '', fechafum timestamp DEFAULT now(), ierror integer DEFAULT 0, msg text DEFAULT '')
RETURNS SETOF refcursor LANGUAGE plpgsql AS $$
#variable_conflict use_variable
DECLARE c refcursor := 'regalo';
BEGIN
    IF opc = 1 THEN
        OPEN c FOR SELECT R.Cantidad, R.Pendiente, R.Entregada FROM alm.ArticulosRegalo R WHERE R.Factura = factura AND R.Articulo = articulo;
    ELSIF opc = 2 THEN
        UPDATE alm.ArticulosRegalo R SET Pendiente = canpendiente, Entregada = canentregada, Id_Usuario = idusuario, Fum = fechafum
         WHERE R.Factura = factura AND R.Articulo = articulo;
        OPEN c FOR SELECT R.Cantidad, R.Pendiente, R.Entregada FROM alm.ArticulosRegalo R WHERE R.Factura = factura AND R.Articulo = articulo;
    ELSE
        OPEN c FOR SELECT DISTINCT R.Id_Sucursal FROM alm.ArticulosRegalo R ORDER BY 1;
    END IF;
    RETURN NEXT c;
END $$;

INSERT INTO alm.ArticulosRegalo (Factura, Id_Sucursal, Id_Cliente, Fecha, Articulo, Cantidad, Entregada, Pendiente)
SELECT 'FAC-500', 'MATRIZ', '1001', current_date, Articulo, 3, 1, 2 FROM (SELECT Articulo FROM alm.Articulos ORDER BY Articulo LIMIT 1) a;

-- The audit log (regLogs): each call records five fields.
CREATE TABLE IF NOT EXISTS logs.Logs (Id serial PRIMARY KEY, Campo1 citext, Campo2 citext, Campo3 citext, Campo4 citext, Campo5 citext, Fecha timestamp NOT NULL DEFAULT now());
CREATE FUNCTION logs.abclogs(operacion integer, dttdatos jsonb, ierror integer DEFAULT 0, msg text DEFAULT '')
RETURNS void LANGUAGE plpgsql AS $$
BEGIN
    IF operacion = 1 THEN
        INSERT INTO logs.Logs (Campo1, Campo2, Campo3, Campo4, Campo5)
        SELECT r->>0, r->>1, r->>2, r->>3, r->>4 FROM jsonb_array_elements(dttdatos) r;
    END IF;
END $$;

-- Document control: the steps of each invoice's paperwork (1 = done).
CREATE TABLE IF NOT EXISTS regrep.FacturaDocumentoControl (
    movimiento citext PRIMARY KEY,
    eFactAlm integer NOT NULL DEFAULT 0, rFactAlm integer NOT NULL DEFAULT 0, eAlmReparto integer NOT NULL DEFAULT 0,
    eRepCliente integer NOT NULL DEFAULT 0, eAlmFact integer NOT NULL DEFAULT 0, rAlmFact integer NOT NULL DEFAULT 0,
    usuario citext NOT NULL DEFAULT '', fum timestamp NOT NULL DEFAULT now()
);

-- Movements by structure read the article's reference code.
ALTER TABLE alm.Articulos ADD COLUMN IF NOT EXISTS CodigoRef citext NOT NULL DEFAULT '';
CREATE OR REPLACE VIEW articulos AS SELECT * FROM alm.Articulos;
