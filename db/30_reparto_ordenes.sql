-- Delivery orders and invoice delivery tracking: frmOrdenReparto, frmCapturaKm,
-- frmSelFacturasPendEntrega, frmFacturasRepartoA, frmAbc_Repartidores.
-- Tables with the columns the program's SQL names, the ALM_/GRAL_/CLI_SP_* procedures as
-- functions (parameters named as the T-SQL ones without '@'), and seed rows for company EAGLE.
-- Nom_Empleados (01_shared.sql), Cat_Tipo_Empleado and facturasdet (10_articulos.sql) are made by
-- earlier parts; this part adds its columns to them, and to its own shared tables (facturas,
-- Cli_edocta, ActFijos_Vehiculo, ...), with ADD COLUMN IF NOT EXISTS.

-- ---------------------------------------------------------------------------------------------
-- Employees, drivers, vehicles
-- ---------------------------------------------------------------------------------------------
-- Daily wage (the delivery cost report charges one day a trip).
ALTER TABLE Nom_Empleados ADD COLUMN IF NOT EXISTS Sueldo numeric(18,2) NOT NULL DEFAULT 0;

-- Company an employee works for (Estatus 1 = current).
CREATE TABLE IF NOT EXISTS Nom_Rel_Emp_Emp (
    Id_Empleado integer NOT NULL,
    Id_Empresa citext NOT NULL,
    Estatus integer NOT NULL DEFAULT 1,
    PRIMARY KEY (Id_Empleado, Id_Empresa)
);

-- Employee roles (REPARTIDOR, VENDEDOR, ...) per company.
ALTER TABLE Cat_Tipo_Empleado ADD COLUMN IF NOT EXISTS Email citext NOT NULL DEFAULT '';
ALTER TABLE Cat_Tipo_Empleado ADD COLUMN IF NOT EXISTS Id_Usuario citext NOT NULL DEFAULT '';
ALTER TABLE Cat_Tipo_Empleado ADD COLUMN IF NOT EXISTS Id_Usuario_Fum citext NOT NULL DEFAULT '';
ALTER TABLE Cat_Tipo_Empleado ADD COLUMN IF NOT EXISTS Fum timestamp NOT NULL DEFAULT now();

CREATE TABLE IF NOT EXISTS ActFijos_Vehiculo (
    Id_Vehiculo integer PRIMARY KEY
);
ALTER TABLE ActFijos_Vehiculo ADD COLUMN IF NOT EXISTS Id_Empresa citext NOT NULL DEFAULT '';
ALTER TABLE ActFijos_Vehiculo ADD COLUMN IF NOT EXISTS Sucursal citext NOT NULL DEFAULT '';
ALTER TABLE ActFijos_Vehiculo ADD COLUMN IF NOT EXISTS Marca citext NOT NULL DEFAULT '';
ALTER TABLE ActFijos_Vehiculo ADD COLUMN IF NOT EXISTS Modelo citext NOT NULL DEFAULT '';
ALTER TABLE ActFijos_Vehiculo ADD COLUMN IF NOT EXISTS Matricula citext NOT NULL DEFAULT '';
ALTER TABLE ActFijos_Vehiculo ADD COLUMN IF NOT EXISTS Estatus citext NOT NULL DEFAULT 'ACTIVO';

-- ---------------------------------------------------------------------------------------------
-- Invoices (also read by CFDI and the stock reports) and the customer account
-- ---------------------------------------------------------------------------------------------
CREATE TABLE IF NOT EXISTS facturas (
    Movimiento citext PRIMARY KEY
);
ALTER TABLE facturas ADD COLUMN IF NOT EXISTS Id_Empresa citext NOT NULL DEFAULT '';
ALTER TABLE facturas ADD COLUMN IF NOT EXISTS Id_Sucursal citext NOT NULL DEFAULT '';
ALTER TABLE facturas ADD COLUMN IF NOT EXISTS Tipo citext NOT NULL DEFAULT '';
ALTER TABLE facturas ADD COLUMN IF NOT EXISTS TipoDocto citext NOT NULL DEFAULT '';
ALTER TABLE facturas ADD COLUMN IF NOT EXISTS TipoFactura citext NOT NULL DEFAULT '';
ALTER TABLE facturas ADD COLUMN IF NOT EXISTS Estatus citext NOT NULL DEFAULT 'NORMAL';
ALTER TABLE facturas ADD COLUMN IF NOT EXISTS Pedido citext NOT NULL DEFAULT '';
ALTER TABLE facturas ADD COLUMN IF NOT EXISTS Fecha timestamp NOT NULL DEFAULT now();
ALTER TABLE facturas ADD COLUMN IF NOT EXISTS Id_Cliente citext NOT NULL DEFAULT '';
ALTER TABLE facturas ADD COLUMN IF NOT EXISTS NomFac citext NOT NULL DEFAULT '';
ALTER TABLE facturas ADD COLUMN IF NOT EXISTS Domicilio citext NOT NULL DEFAULT '';
ALTER TABLE facturas ADD COLUMN IF NOT EXISTS Rfc citext NOT NULL DEFAULT '';
ALTER TABLE facturas ADD COLUMN IF NOT EXISTS c_RegimenFiscal citext;
ALTER TABLE facturas ADD COLUMN IF NOT EXISTS c_UsoCFDI citext;
ALTER TABLE facturas ADD COLUMN IF NOT EXISTS CPostal_Fiscal citext;
ALTER TABLE facturas ADD COLUMN IF NOT EXISTS SerieFiscal citext NOT NULL DEFAULT '';
ALTER TABLE facturas ADD COLUMN IF NOT EXISTS Folio integer NOT NULL DEFAULT 0;
ALTER TABLE facturas ADD COLUMN IF NOT EXISTS Concepto citext NOT NULL DEFAULT '';
ALTER TABLE facturas ADD COLUMN IF NOT EXISTS Renglones integer NOT NULL DEFAULT 0;
ALTER TABLE facturas ADD COLUMN IF NOT EXISTS Articulos numeric(18,4) NOT NULL DEFAULT 0;
ALTER TABLE facturas ADD COLUMN IF NOT EXISTS Subtotal numeric(18,4) NOT NULL DEFAULT 0;
ALTER TABLE facturas ADD COLUMN IF NOT EXISTS Impuesto numeric(18,4) NOT NULL DEFAULT 0;
ALTER TABLE facturas ADD COLUMN IF NOT EXISTS ImpRetencion numeric(18,4);
ALTER TABLE facturas ADD COLUMN IF NOT EXISTS Total numeric(18,4) NOT NULL DEFAULT 0;
ALTER TABLE facturas ADD COLUMN IF NOT EXISTS DescuentoArt numeric(18,4) NOT NULL DEFAULT 0;
ALTER TABLE facturas ADD COLUMN IF NOT EXISTS c_FormaPago citext;
ALTER TABLE facturas ADD COLUMN IF NOT EXISTS c_MetodoPago citext;
ALTER TABLE facturas ADD COLUMN IF NOT EXISTS NoCtaPago citext NOT NULL DEFAULT '';
ALTER TABLE facturas ADD COLUMN IF NOT EXISTS TCambio numeric(18,4) NOT NULL DEFAULT 1;
ALTER TABLE facturas ADD COLUMN IF NOT EXISTS c_Moneda citext;
ALTER TABLE facturas ADD COLUMN IF NOT EXISTS Id_Vendedor integer NOT NULL DEFAULT 0;
ALTER TABLE facturas ADD COLUMN IF NOT EXISTS DomicilioEntrega citext;
ALTER TABLE facturas ADD COLUMN IF NOT EXISTS Id_Usuario citext NOT NULL DEFAULT '';
ALTER TABLE facturas ADD COLUMN IF NOT EXISTS Fum timestamp NOT NULL DEFAULT now();
-- Delivery: PROCESO (waiting), TRANSITO (on a delivery order that left), ENTREGADA.
ALTER TABLE facturas ADD COLUMN IF NOT EXISTS Estatus_Reparto citext NOT NULL DEFAULT 'PROCESO';
ALTER TABLE facturas ADD COLUMN IF NOT EXISTS OrdenReparto citext;
-- Where the goods are (1/0): in the warehouse, on the route, with the customer.
ALTER TABLE facturas ADD COLUMN IF NOT EXISTS iAlmacen integer NOT NULL DEFAULT 1;
ALTER TABLE facturas ADD COLUMN IF NOT EXISTS iReparto integer NOT NULL DEFAULT 0;
ALTER TABLE facturas ADD COLUMN IF NOT EXISTS iCliente integer NOT NULL DEFAULT 0;
-- 1 = the customer picks it up, 2 = delivered by a delivery order or a trip, 3 = the salesman takes it.
ALTER TABLE facturas ADD COLUMN IF NOT EXISTS iTipoEntrega integer NOT NULL DEFAULT 2;
ALTER TABLE facturas ADD COLUMN IF NOT EXISTS Fecha_Entrega timestamp;
ALTER TABLE facturas ADD COLUMN IF NOT EXISTS iLiberada integer NOT NULL DEFAULT 0;
-- Printed document hand-over: invoicing -> warehouse (E sent, R received) and back.
ALTER TABLE facturas ADD COLUMN IF NOT EXISTS iE_Fac_Alm integer NOT NULL DEFAULT 0;
ALTER TABLE facturas ADD COLUMN IF NOT EXISTS iR_Fac_Alm integer NOT NULL DEFAULT 0;
ALTER TABLE facturas ADD COLUMN IF NOT EXISTS iE_Alm_Fac integer NOT NULL DEFAULT 0;
ALTER TABLE facturas ADD COLUMN IF NOT EXISTS iR_Alm_Fac integer NOT NULL DEFAULT 0;
ALTER TABLE facturas ADD COLUMN IF NOT EXISTS Fecha_E_Fac_Alm timestamp;
ALTER TABLE facturas ADD COLUMN IF NOT EXISTS Fecha_R_Fac_Alm timestamp;
ALTER TABLE facturas ADD COLUMN IF NOT EXISTS Fecha_E_Alm_Fac timestamp;
ALTER TABLE facturas ADD COLUMN IF NOT EXISTS Fecha_R_Alm_Fac timestamp;
ALTER TABLE facturas ADD COLUMN IF NOT EXISTS Usuario_Rel_Doc citext NOT NULL DEFAULT '';

ALTER TABLE facturasdet ADD COLUMN IF NOT EXISTS Renglon integer;
ALTER TABLE facturasdet ADD COLUMN IF NOT EXISTS Id_Empresa citext NOT NULL DEFAULT '';
ALTER TABLE facturasdet ADD COLUMN IF NOT EXISTS Pedido citext NOT NULL DEFAULT '';
ALTER TABLE facturasdet ADD COLUMN IF NOT EXISTS Concepto citext NOT NULL DEFAULT '';
ALTER TABLE facturasdet ADD COLUMN IF NOT EXISTS Division citext NOT NULL DEFAULT '';
ALTER TABLE facturasdet ADD COLUMN IF NOT EXISTS Depto citext NOT NULL DEFAULT '';
ALTER TABLE facturasdet ADD COLUMN IF NOT EXISTS UnidadVta citext NOT NULL DEFAULT '';
ALTER TABLE facturasdet ADD COLUMN IF NOT EXISTS PrecioVenta numeric(18,4) NOT NULL DEFAULT 0;
ALTER TABLE facturasdet ADD COLUMN IF NOT EXISTS Importe numeric(18,4) NOT NULL DEFAULT 0;
ALTER TABLE facturasdet ADD COLUMN IF NOT EXISTS Descuento numeric(18,4) NOT NULL DEFAULT 0;
ALTER TABLE facturasdet ADD COLUMN IF NOT EXISTS Impuesto numeric(18,4) NOT NULL DEFAULT 0;
ALTER TABLE facturasdet ADD COLUMN IF NOT EXISTS Retencion numeric(18,4) NOT NULL DEFAULT 0;
ALTER TABLE facturasdet ADD COLUMN IF NOT EXISTS ImpRetencion numeric(18,4) NOT NULL DEFAULT 0;
ALTER TABLE facturasdet ADD COLUMN IF NOT EXISTS c_ClaveUnidad citext;
ALTER TABLE facturasdet ADD COLUMN IF NOT EXISTS c_ClaveProdServ citext;
ALTER TABLE facturasdet ADD COLUMN IF NOT EXISTS c_TipoFactor citext;
ALTER TABLE facturasdet ADD COLUMN IF NOT EXISTS c_Tasa numeric(18,6);
ALTER TABLE facturasdet ADD COLUMN IF NOT EXISTS c_Impuesto citext;
ALTER TABLE facturasdet ADD COLUMN IF NOT EXISTS c_TipoFactorR citext;
ALTER TABLE facturasdet ADD COLUMN IF NOT EXISTS c_TasaR numeric(18,6);
ALTER TABLE facturasdet ADD COLUMN IF NOT EXISTS c_ImpuestoR citext;

-- Customer account: one row per document; Cve_Documento = movimiento + id_cliente.
CREATE TABLE IF NOT EXISTS Cli_edocta (
    Cve_Documento citext PRIMARY KEY
);
ALTER TABLE Cli_edocta ADD COLUMN IF NOT EXISTS Id_Empresa citext NOT NULL DEFAULT '';
ALTER TABLE Cli_edocta ADD COLUMN IF NOT EXISTS Id_Cliente citext NOT NULL DEFAULT '';
ALTER TABLE Cli_edocta ADD COLUMN IF NOT EXISTS Movimiento citext NOT NULL DEFAULT '';
ALTER TABLE Cli_edocta ADD COLUMN IF NOT EXISTS cfdi_UUID citext;

-- ---------------------------------------------------------------------------------------------
-- Delivery orders
-- ---------------------------------------------------------------------------------------------
CREATE TABLE IF NOT EXISTS Alm_OrdenesReparto (
    Id_Empresa citext NOT NULL,
    Orden citext NOT NULL,
    Tipo citext NOT NULL DEFAULT 'PROGRAMADO',
    Fecha timestamp NOT NULL DEFAULT now(),
    Id_Sucursal citext NOT NULL DEFAULT '',
    Id_Repartidor citext NOT NULL DEFAULT '',
    Id_Vehiculo integer,
    Km_Salida numeric(18,2),
    Km_Regreso numeric(18,2),
    -- CAPTURA -> TRANSITO -> FINALIZADO, or CANCELADO.
    Estatus citext NOT NULL DEFAULT 'CAPTURA',
    -- The next action offered in the list's button (ENVIAR, FINALIZAR or none).
    tempAccion citext,
    Renglones integer NOT NULL DEFAULT 0,
    Articulos numeric(18,4) NOT NULL DEFAULT 0,
    Movimientos integer NOT NULL DEFAULT 0,
    Id_Usuario citext NOT NULL DEFAULT '',
    Fum timestamp NOT NULL DEFAULT now(),
    PRIMARY KEY (Id_Empresa, Orden)
);

CREATE TABLE IF NOT EXISTS Alm_OrdenesRepartoDet (
    Id_Empresa citext NOT NULL,
    Orden citext NOT NULL,
    Movimiento citext NOT NULL,
    Id_Cliente citext NOT NULL DEFAULT '',
    Id_Usuario citext NOT NULL DEFAULT '',
    Fum timestamp NOT NULL DEFAULT now(),
    PRIMARY KEY (Id_Empresa, Orden, Movimiento)
);

-- ---------------------------------------------------------------------------------------------
-- Procedures
-- ---------------------------------------------------------------------------------------------

-- New delivery order in CAPTURA, without invoices yet. Returns the order number and code 0.
CREATE OR REPLACE FUNCTION alm_sp_generaordenreparto(
    id_empresa text, id_sucursal text, fecha text, tipo text, id_repartidor text, id_vehiculo integer,
    id_usuario text DEFAULT '')
RETURNS TABLE (Orden citext, Codigo integer) LANGUAGE plpgsql AS $$
DECLARE
    v_orden citext;
BEGIN
    SELECT 'R' || lpad((COALESCE(MAX(substr(O.Orden, 2)::integer), 0) + 1)::text, 6, '0')
      INTO v_orden FROM Alm_OrdenesReparto O WHERE O.Id_Empresa = $1 AND O.Orden ~ '^R[0-9]+$';
    INSERT INTO Alm_OrdenesReparto (Id_Empresa, Orden, Tipo, Fecha, Id_Sucursal, Id_Repartidor, Id_Vehiculo,
                                    Estatus, tempAccion, Id_Usuario, Fum)
    VALUES ($1, v_orden, COALESCE(NULLIF($4, ''), 'PROGRAMADO'), $3::timestamp, $2, $5, $6,
            'CAPTURA', 'ENVIAR', $7, now());
    RETURN QUERY SELECT v_orden, 0;
END $$;

-- Sets the vehicle and the invoices of an order in CAPTURA or TRANSITO. movimientos: the rows of
-- the detail table (one column, the invoice's movement). Invoices left out are freed.
CREATE OR REPLACE FUNCTION alm_sp_modificafactura_reparto(
    id_empresa text, orden text, id_vehiculo integer, movimientos jsonb, id_usuario text DEFAULT '')
RETURNS TABLE (Codigo integer, Mensaje text) LANGUAGE plpgsql AS $$
DECLARE
    v_estatus citext;
    v_ocupada citext;
BEGIN
    SELECT O.Estatus INTO v_estatus FROM Alm_OrdenesReparto O WHERE O.Id_Empresa = $1 AND O.Orden = $2;
    IF v_estatus IS NULL THEN
        RETURN QUERY SELECT 1, 'La orden ' || $2 || ' no existe';
        RETURN;
    END IF;
    IF v_estatus NOT IN ('CAPTURA', 'TRANSITO') THEN
        RETURN QUERY SELECT 1, 'La orden ' || $2 || ' esta ' || v_estatus;
        RETURN;
    END IF;
    SELECT string_agg(r->>0, ', ') INTO v_ocupada
      FROM jsonb_array_elements(COALESCE($4, '[]')) r
      LEFT JOIN facturas F ON F.Movimiento = (r->>0) AND F.Id_Empresa = $1
     WHERE F.Movimiento IS NULL OR COALESCE(F.OrdenReparto, '') NOT IN ('', $2);
    IF v_ocupada IS NOT NULL OR EXISTS (SELECT 1 FROM jsonb_array_elements(COALESCE($4, '[]')) r
                                        WHERE NOT EXISTS (SELECT 1 FROM facturas F WHERE F.Movimiento = (r->>0) AND F.Id_Empresa = $1)) THEN
        RETURN QUERY SELECT 2, 'Facturas inexistentes o en otra orden: ' || COALESCE(v_ocupada, '');
        RETURN;
    END IF;

    UPDATE facturas F SET OrdenReparto = NULL, iReparto = 0, Estatus_Reparto = 'PROCESO'
     WHERE F.Id_Empresa = $1 AND F.OrdenReparto = $2
       AND F.Movimiento NOT IN (SELECT r->>0 FROM jsonb_array_elements(COALESCE($4, '[]')) r);
    DELETE FROM Alm_OrdenesRepartoDet D WHERE D.Id_Empresa = $1 AND D.Orden = $2;
    INSERT INTO Alm_OrdenesRepartoDet (Id_Empresa, Orden, Movimiento, Id_Cliente, Id_Usuario, Fum)
    SELECT $1, $2, F.Movimiento, F.Id_Cliente, $5, now()
      FROM (SELECT DISTINCT r->>0 AS mov FROM jsonb_array_elements(COALESCE($4, '[]')) r) m
      JOIN facturas F ON F.Movimiento = m.mov AND F.Id_Empresa = $1;
    UPDATE facturas F SET OrdenReparto = $2,
           iReparto = CASE WHEN v_estatus = 'TRANSITO' THEN 1 ELSE F.iReparto END,
           Estatus_Reparto = CASE WHEN v_estatus = 'TRANSITO' THEN 'TRANSITO' ELSE F.Estatus_Reparto END
     WHERE F.Id_Empresa = $1 AND F.Movimiento IN (SELECT D.Movimiento FROM Alm_OrdenesRepartoDet D WHERE D.Id_Empresa = $1 AND D.Orden = $2);
    UPDATE Alm_OrdenesReparto O SET Id_Vehiculo = COALESCE($3, O.Id_Vehiculo),
           Movimientos = (SELECT COUNT(*) FROM Alm_OrdenesRepartoDet D WHERE D.Id_Empresa = $1 AND D.Orden = $2),
           Renglones = (SELECT COALESCE(SUM(F.Renglones), 0) FROM Alm_OrdenesRepartoDet D JOIN facturas F ON F.Movimiento = D.Movimiento WHERE D.Id_Empresa = $1 AND D.Orden = $2),
           Articulos = (SELECT COALESCE(SUM(F.Articulos), 0) FROM Alm_OrdenesRepartoDet D JOIN facturas F ON F.Movimiento = D.Movimiento WHERE D.Id_Empresa = $1 AND D.Orden = $2),
           Id_Usuario = $5, Fum = now()
     WHERE O.Id_Empresa = $1 AND O.Orden = $2;
    RETURN QUERY SELECT 0, 'OK'::text;
END $$;

-- Status action from the list: ENVIAR (CAPTURA -> TRANSITO, the invoices go on the route),
-- FINALIZAR (TRANSITO -> FINALIZADO, the invoices are delivered), CANCELAR (frees the invoices).
CREATE OR REPLACE FUNCTION alm_sp_actualizaestausordenreparto(
    id_empresa text, orden text, accion text, id_usuario text DEFAULT '')
RETURNS TABLE (Codigo integer, Mensaje text) LANGUAGE plpgsql AS $$
DECLARE
    v_estatus citext;
    v_movs integer;
BEGIN
    SELECT O.Estatus, O.Movimientos INTO v_estatus, v_movs FROM Alm_OrdenesReparto O WHERE O.Id_Empresa = $1 AND O.Orden = $2;
    IF v_estatus IS NULL THEN
        RETURN QUERY SELECT 1, 'La orden ' || $2 || ' no existe';
        RETURN;
    END IF;
    IF upper($3) = 'CANCELAR' THEN
        IF v_estatus IN ('FINALIZADO', 'CANCELADO') THEN
            RETURN QUERY SELECT 2, 'La orden ' || $2 || ' esta ' || v_estatus;
            RETURN;
        END IF;
        UPDATE facturas F SET OrdenReparto = NULL, iReparto = 0, Estatus_Reparto = 'PROCESO'
         WHERE F.Id_Empresa = $1 AND F.OrdenReparto = $2;
        UPDATE Alm_OrdenesReparto O SET Estatus = 'CANCELADO', tempAccion = '', Id_Usuario = $4, Fum = now()
         WHERE O.Id_Empresa = $1 AND O.Orden = $2;
    ELSIF upper($3) = 'ENVIAR' THEN
        IF v_estatus <> 'CAPTURA' OR v_movs = 0 THEN
            RETURN QUERY SELECT 3, 'La orden ' || $2 || ' no esta en captura o no tiene facturas';
            RETURN;
        END IF;
        UPDATE facturas F SET iReparto = 1, Estatus_Reparto = 'TRANSITO'
         WHERE F.Id_Empresa = $1 AND F.OrdenReparto = $2;
        UPDATE Alm_OrdenesReparto O SET Estatus = 'TRANSITO', tempAccion = 'FINALIZAR', Id_Usuario = $4, Fum = now()
         WHERE O.Id_Empresa = $1 AND O.Orden = $2;
    ELSIF upper($3) = 'FINALIZAR' THEN
        IF v_estatus <> 'TRANSITO' THEN
            RETURN QUERY SELECT 3, 'La orden ' || $2 || ' no esta en transito';
            RETURN;
        END IF;
        UPDATE facturas F SET iCliente = 1, Estatus_Reparto = 'ENTREGADA', Fecha_Entrega = now()
         WHERE F.Id_Empresa = $1 AND F.OrdenReparto = $2;
        UPDATE Alm_OrdenesReparto O SET Estatus = 'FINALIZADO', tempAccion = '', Id_Usuario = $4, Fum = now()
         WHERE O.Id_Empresa = $1 AND O.Orden = $2;
    ELSE
        RETURN QUERY SELECT 4, 'Accion desconocida: ' || $3;
        RETURN;
    END IF;
    RETURN QUERY SELECT 0, 'OK'::text;
END $$;

-- Odometer at departure (S) or return (E); the return reading cannot be below the departure one.
CREATE OR REPLACE FUNCTION alm_sp_registrakm_ordenreparto(
    id_empresa text, orden text, km numeric, tipo text, id_usuario text DEFAULT '')
RETURNS TABLE (Codigo integer, Mensaje text) LANGUAGE plpgsql AS $$
DECLARE
    v_salida numeric;
    v_estatus citext;
BEGIN
    SELECT O.Km_Salida, O.Estatus INTO v_salida, v_estatus FROM Alm_OrdenesReparto O WHERE O.Id_Empresa = $1 AND O.Orden = $2;
    IF v_estatus IS NULL THEN
        RETURN QUERY SELECT 1, 'La orden ' || $2 || ' no existe';
        RETURN;
    END IF;
    IF upper($4) = 'S' THEN
        UPDATE Alm_OrdenesReparto O SET Km_Salida = $3, Id_Usuario = $5, Fum = now() WHERE O.Id_Empresa = $1 AND O.Orden = $2;
    ELSIF upper($4) = 'E' THEN
        IF $3 < COALESCE(v_salida, 0) THEN
            RETURN QUERY SELECT 2, 'El kilometraje de regreso es menor al de salida';
            RETURN;
        END IF;
        UPDATE Alm_OrdenesReparto O SET Km_Regreso = $3, Id_Usuario = $5, Fum = now() WHERE O.Id_Empresa = $1 AND O.Orden = $2;
    ELSE
        RETURN QUERY SELECT 3, 'Tipo de kilometraje desconocido: ' || $4;
        RETURN;
    END IF;
    RETURN QUERY SELECT 0, 'OK'::text;
END $$;

-- The printed delivery order: one row per invoice (dsAlmacen.dtOrdenReparto).
CREATE TYPE t_imprimeordenreparto AS (Orden citext, Tipo citext, Fecha timestamp, Id_Sucursal citext, Id_Repartidor citext, Repartidor citext,
               Id_Vehiculo text, Vehiculo text, Km_Salida numeric, Km_Regreso numeric, Estatus citext,
               Movimiento citext, FechaFactura timestamp, Id_Cliente citext, Cliente citext, Domicilio citext,
               Serie citext, Folio text, UUID citext, Renglones integer, Total numeric);
CREATE OR REPLACE FUNCTION alm_sp_imprimeordenreparto(id_empresa text, orden text)
RETURNS SETOF t_imprimeordenreparto
LANGUAGE sql AS $$
    SELECT R.Orden, R.Tipo, R.Fecha, R.Id_Sucursal, R.Id_Repartidor,
           COALESCE((SELECT NE.Nombre FROM Nom_Empleados NE JOIN Nom_Rel_Emp_Emp REE ON REE.Id_Empleado = NE.Id_Empleado
                      WHERE REE.Id_Empresa = R.Id_Empresa AND NE.s_Empleado = R.Id_Repartidor LIMIT 1), ''),
           COALESCE(R.Id_Vehiculo::text, ''),
           COALESCE(V.Marca || ' ' || V.Modelo || ' Placa [' || V.Matricula || ']', ''),
           COALESCE(R.Km_Salida, 0), COALESCE(R.Km_Regreso, 0), R.Estatus,
           F.Movimiento, F.Fecha, F.Id_Cliente, F.NomFac, F.Domicilio, F.SerieFiscal, F.Folio::text,
           COALESCE((SELECT C.cfdi_UUID FROM Cli_edocta C WHERE C.Cve_Documento = F.Movimiento || F.Id_Cliente), ''),
           F.Renglones, F.Total
      FROM Alm_OrdenesReparto R
      JOIN Alm_OrdenesRepartoDet D ON D.Id_Empresa = R.Id_Empresa AND D.Orden = R.Orden
      JOIN facturas F ON F.Movimiento = D.Movimiento
      LEFT JOIN ActFijos_Vehiculo V ON V.Id_Empresa = R.Id_Empresa AND V.Id_Vehiculo = R.Id_Vehiculo
     WHERE R.Id_Empresa = $1 AND R.Orden = $2
     ORDER BY F.Movimiento
$$;

-- Invoices to deliver (iTipoEntrega 1 customer pick-up, 2 delivery order) by delivery state.
-- porfechas = 1 ignores the other filters and lists by invoice date; rptimp = 1 keeps the
-- invoices whose printed document moved on the given day (opcionrel 2: received by the
-- warehouse, 3: sent back to invoicing).
CREATE TYPE t_rpt_facturas_reparto AS (iTipoEntrega integer, iAlmacen boolean, iReparto boolean, iCliente boolean, Id_Sucursal citext,
               Fecha timestamp, Movimiento citext, Serie citext, Folio text, iE_Fac_Alm boolean, iR_Fac_Alm boolean,
               iE_Alm_Fac boolean, iR_Alm_Fac boolean, OrdenReparto citext, Repartidor citext, Id_Cliente citext,
               Cliente citext, Vendedor citext, Total numeric);
CREATE OR REPLACE FUNCTION alm_sp_rpt_facturas_reparto(
    id_empresa text, id_sucursal text DEFAULT '', id_cliente text DEFAULT '', id_vendedor text DEFAULT '',
    id_repartidor text DEFAULT '', ordenreparto text DEFAULT '', factura text DEFAULT '',
    tipocliente integer DEFAULT 1, tiporeparto integer DEFAULT 1, porentregar integer DEFAULT 1,
    entransito integer DEFAULT 1, entregado integer DEFAULT 1, porfechas integer DEFAULT 0,
    fechaini text DEFAULT NULL, fechafin text DEFAULT NULL, rptimp integer DEFAULT 0, opcionrel integer DEFAULT 2,
    anio integer DEFAULT NULL, mes integer DEFAULT NULL, dia integer DEFAULT NULL)
RETURNS SETOF t_rpt_facturas_reparto
LANGUAGE sql AS $$
    SELECT F.iTipoEntrega, F.iAlmacen = 1, F.iReparto = 1, F.iCliente = 1, F.Id_Sucursal, F.Fecha, F.Movimiento,
           F.SerieFiscal, F.Folio::text, F.iE_Fac_Alm = 1, F.iR_Fac_Alm = 1, F.iE_Alm_Fac = 1, F.iR_Alm_Fac = 1,
           COALESCE(F.OrdenReparto, ''),
           COALESCE((SELECT NE.Nombre FROM Alm_OrdenesReparto R JOIN Nom_Empleados NE ON NE.s_Empleado = R.Id_Repartidor
                      WHERE R.Id_Empresa = F.Id_Empresa AND R.Orden = F.OrdenReparto LIMIT 1), ''),
           F.Id_Cliente, F.NomFac,
           COALESCE((SELECT NE.Nombre FROM Nom_Empleados NE WHERE NE.Id_Empleado = F.Id_Vendedor LIMIT 1), ''),
           F.Total
      FROM facturas F
     WHERE F.Id_Empresa = $1 AND F.iTipoEntrega IN (1, 2) AND F.Estatus <> 'CANCELADA'
       AND (CASE WHEN $13 = 1 THEN
                F.Fecha >= $14::timestamp AND F.Fecha <= $15::timestamp
            ELSE
                (COALESCE($2, '') = '' OR F.Id_Sucursal = $2)
            AND (COALESCE($3, '') = '' OR F.Id_Cliente = $3)
            AND (COALESCE($4, '') = '' OR F.Id_Vendedor::text = $4)
            AND (COALESCE($5, '') = '' OR EXISTS (SELECT 1 FROM Alm_OrdenesReparto R WHERE R.Id_Empresa = F.Id_Empresa
                                                   AND R.Orden = F.OrdenReparto AND R.Id_Repartidor = $5))
            AND (COALESCE($6, '') = '' OR F.OrdenReparto = $6)
            AND (COALESCE($7, '') = '' OR F.Movimiento = $7 OR F.Folio::text = $7)
            AND ((F.iTipoEntrega = 1 AND $8 = 1) OR (F.iTipoEntrega = 2 AND $9 = 1))
            AND ((F.iCliente = 0 AND F.iReparto = 0 AND $10 = 1) OR (F.iCliente = 0 AND F.iReparto = 1 AND $11 = 1)
                 OR (F.iCliente = 1 AND $12 = 1))
            END)
       AND ($16 = 0 OR (CASE WHEN $17 = 3 THEN F.Fecha_E_Alm_Fac ELSE F.Fecha_R_Fac_Alm END)::date = make_date($18, $19, $20))
     ORDER BY F.Fecha, F.Movimiento
$$;

-- Marks (entregado 1) or unmarks (0) an invoice as handed to the customer.
CREATE OR REPLACE FUNCTION alm_sp_entregafacturacliente(
    id_empresa text, movimiento text, entregado integer, id_usuario text DEFAULT '')
RETURNS TABLE (Codigo integer, Mensaje text) LANGUAGE plpgsql AS $$
BEGIN
    UPDATE facturas F SET iCliente = $3,
           Estatus_Reparto = CASE WHEN $3 = 1 THEN 'ENTREGADA' ELSE 'PROCESO' END,
           Fecha_Entrega = CASE WHEN $3 = 1 THEN now() END, Fum = now()
     WHERE F.Id_Empresa = $1 AND F.Movimiento = $2;
    IF NOT FOUND THEN
        RETURN QUERY SELECT 1, 'La factura ' || $2 || ' no existe';
        RETURN;
    END IF;
    RETURN QUERY SELECT 0, 'OK'::text;
END $$;

-- Printed document hand-over: opcion 1 invoicing sent it, 2 the warehouse received it,
-- 3 the warehouse sent it back, 4 invoicing received it back.
CREATE OR REPLACE FUNCTION alm_sp_registra_rel_doc_fact_alm(
    id_empresa text, movimiento text, opcion integer, valor integer, id_usuario text DEFAULT '')
RETURNS TABLE (Codigo integer, Mensaje text) LANGUAGE plpgsql AS $$
BEGIN
    IF $3 NOT IN (1, 2, 3, 4) THEN
        RETURN QUERY SELECT 2, 'Opcion desconocida';
        RETURN;
    END IF;
    UPDATE facturas F SET
           iE_Fac_Alm = CASE WHEN $3 = 1 THEN $4 ELSE F.iE_Fac_Alm END,
           Fecha_E_Fac_Alm = CASE WHEN $3 = 1 THEN now() ELSE F.Fecha_E_Fac_Alm END,
           iR_Fac_Alm = CASE WHEN $3 = 2 THEN $4 ELSE F.iR_Fac_Alm END,
           Fecha_R_Fac_Alm = CASE WHEN $3 = 2 THEN now() ELSE F.Fecha_R_Fac_Alm END,
           iE_Alm_Fac = CASE WHEN $3 = 3 THEN $4 ELSE F.iE_Alm_Fac END,
           Fecha_E_Alm_Fac = CASE WHEN $3 = 3 THEN now() ELSE F.Fecha_E_Alm_Fac END,
           iR_Alm_Fac = CASE WHEN $3 = 4 THEN $4 ELSE F.iR_Alm_Fac END,
           Fecha_R_Alm_Fac = CASE WHEN $3 = 4 THEN now() ELSE F.Fecha_R_Alm_Fac END,
           Usuario_Rel_Doc = $5
     WHERE F.Id_Empresa = $1 AND F.Movimiento = $2;
    IF NOT FOUND THEN
        RETURN QUERY SELECT 1, 'La factura ' || $2 || ' no existe';
        RETURN;
    END IF;
    RETURN QUERY SELECT 0, 'OK'::text;
END $$;

-- The printed documents that moved between invoicing and the warehouse on a day.
CREATE TYPE t_imprime_rel_doc_alm_fact AS (Id_Sucursal citext, Movimiento citext, Fecha timestamp, Serie citext, Folio text, Id_Cliente citext,
               Cliente citext, Total numeric, Recibido timestamp, Enviado timestamp, Id_Usuario citext);
CREATE OR REPLACE FUNCTION alm_sp_imprime_rel_doc_alm_fact(
    id_empresa text, id_sucursal text, anio integer, mes integer, dia integer)
RETURNS SETOF t_imprime_rel_doc_alm_fact
LANGUAGE sql AS $$
    SELECT F.Id_Sucursal, F.Movimiento, F.Fecha, F.SerieFiscal, F.Folio::text, F.Id_Cliente, F.NomFac, F.Total,
           F.Fecha_R_Fac_Alm, F.Fecha_E_Alm_Fac, F.Usuario_Rel_Doc
      FROM facturas F
     WHERE F.Id_Empresa = $1 AND (COALESCE($2, '') = '' OR F.Id_Sucursal = $2)
       AND (F.Fecha_R_Fac_Alm::date = make_date($3, $4, $5) OR F.Fecha_E_Alm_Fac::date = make_date($3, $4, $5))
     ORDER BY F.Id_Sucursal, F.Movimiento
$$;

-- Releases delivered invoices for collection.
CREATE OR REPLACE FUNCTION cli_sp_liberarfacturareparto(id_empresa text, movimientos jsonb, id_usuario text DEFAULT '')
RETURNS TABLE (Codigo integer, Mensaje text) LANGUAGE plpgsql AS $$
BEGIN
    UPDATE facturas F SET iLiberada = 1, Fum = now()
     WHERE F.Id_Empresa = $1 AND F.iCliente = 1
       AND F.Movimiento IN (SELECT r->>0 FROM jsonb_array_elements(COALESCE($2, '[]')) r);
    RETURN QUERY SELECT 0, 'OK'::text;
END $$;

-- Employee roles: opcion 1 adds, 2 changes the e-mail, 3 removes (estatus BAJA).
CREATE OR REPLACE FUNCTION gral_sp_abc_cat_tipo_empleado(
    id integer, id_empleado integer, tipo text, email text, opcion integer, id_empresa text, id_usuario text DEFAULT '')
RETURNS TABLE (Codigo integer, Mensaje text) LANGUAGE plpgsql AS $$
BEGIN
    IF $5 = 1 THEN
        IF NOT EXISTS (SELECT 1 FROM Nom_Empleados N WHERE N.Id_Empleado = $2) THEN
            RETURN QUERY SELECT 1, 'El empleado ' || $2 || ' no existe';
            RETURN;
        END IF;
        IF EXISTS (SELECT 1 FROM Cat_Tipo_Empleado C WHERE C.Id_Empresa = $6 AND C.Id_Empleado = $2 AND C.Tipo = $3 AND C.Estatus = 'ACTIVO') THEN
            RETURN QUERY SELECT 2, 'El empleado ' || $2 || ' ya esta registrado como ' || $3;
            RETURN;
        END IF;
        INSERT INTO Cat_Tipo_Empleado (Id_Empresa, Id_Empleado, Id_Ca_T_E, Tipo, Email, Estatus, Id_Usuario, Id_Usuario_Fum, Fum)
        VALUES ($6, $2, $2, $3, COALESCE($4, ''), 'ACTIVO', $7, $7, now());
    ELSIF $5 = 2 THEN
        UPDATE Cat_Tipo_Empleado C SET Email = COALESCE($4, ''), Id_Usuario_Fum = $7, Fum = now() WHERE C.Id = $1;
    ELSIF $5 = 3 THEN
        UPDATE Cat_Tipo_Empleado C SET Estatus = 'BAJA', Id_Usuario_Fum = $7, Fum = now() WHERE C.Id = $1 AND C.Id_Empresa = $6;
        IF NOT FOUND THEN
            RETURN QUERY SELECT 1, 'El registro ' || $1 || ' no existe';
            RETURN;
        END IF;
    ELSE
        RETURN QUERY SELECT 3, 'Opcion desconocida';
        RETURN;
    END IF;
    RETURN QUERY SELECT 0, 'OK'::text;
END $$;

-- ---------------------------------------------------------------------------------------------
-- Seed (company EAGLE)
-- ---------------------------------------------------------------------------------------------
INSERT INTO Nom_Empleados (Id_Empleado, Id_Empresa, s_Empleado, Nombre, Id_Sucursal, Estatus) VALUES
 (801, 'EAGLE', 'R01', 'JUAN PEREZ (REPARTO)', 'MATRIZ', 'ACTIVO'),
 (802, 'EAGLE', 'R02', 'LUIS GOMEZ (REPARTO)', 'MATRIZ', 'ACTIVO'),
 (803, 'EAGLE', 'V01', 'ANA LOPEZ (VENTAS)', 'MATRIZ', 'ACTIVO'),
 (804, 'EAGLE', 'R03', 'PEDRO RUIZ (REPARTO)', 'SALTILLO', 'ACTIVO'),
 (805, 'EAGLE', 'A05', 'MARIO DIAZ (ALMACEN)', 'MATRIZ', 'ACTIVO')
ON CONFLICT DO NOTHING;
INSERT INTO Nom_Rel_Emp_Emp (Id_Empleado, Id_Empresa, Estatus) VALUES
 (801, 'EAGLE', 1), (802, 'EAGLE', 1), (803, 'EAGLE', 1), (804, 'EAGLE', 1), (805, 'EAGLE', 1)
ON CONFLICT DO NOTHING;
INSERT INTO Cat_Tipo_Empleado (Id_Empresa, Id_Empleado, Id_Ca_T_E, Tipo, Email, Estatus, Id_Usuario, Id_Usuario_Fum, Fum) VALUES
 ('EAGLE', 801, 801, 'REPARTIDOR', 'jperez@eagle.example', 'ACTIVO', 'ADMIN', 'ADMIN', now()),
 ('EAGLE', 802, 802, 'REPARTIDOR', 'lgomez@eagle.example', 'ACTIVO', 'ADMIN', 'ADMIN', now()),
 ('EAGLE', 803, 803, 'VENDEDOR', 'alopez@eagle.example', 'ACTIVO', 'ADMIN', 'ADMIN', now()),
 ('EAGLE', 804, 804, 'REPARTIDOR', 'pruiz@eagle.example', 'ACTIVO', 'ADMIN', 'ADMIN', now());

INSERT INTO ActFijos_Vehiculo (Id_Vehiculo, Id_Empresa, Sucursal, Marca, Modelo, Matricula, Estatus) VALUES
 (1, 'EAGLE', 'MATRIZ', 'NISSAN', 'NP300', 'RST-123-A', 'ACTIVO'),
 (2, 'EAGLE', 'MATRIZ', 'FORD', 'F-350', 'RST-456-B', 'ACTIVO'),
 (3, 'EAGLE', 'SALTILLO', 'ISUZU', 'ELF 400', 'SAL-789-C', 'ACTIVO')
ON CONFLICT DO NOTHING;

-- RP0001..RP0004 wait for a delivery order at MATRIZ, RP0005 waits for the customer to pick it up
-- (its printed document already sent by invoicing), RP0006 was picked up, RP0007 waits at SALTILLO.
INSERT INTO facturas (Movimiento, Id_Empresa, Id_Sucursal, Tipo, TipoDocto, Estatus, Fecha, Id_Cliente, NomFac, Domicilio,
                      Rfc, SerieFiscal, Folio, Concepto, Renglones, Articulos, Subtotal, Impuesto, ImpRetencion, Total,
                      c_FormaPago, c_MetodoPago, c_Moneda, c_UsoCFDI, Id_Vendedor, Id_Usuario, Fum, Estatus_Reparto,
                      iAlmacen, iReparto, iCliente, iTipoEntrega, iE_Fac_Alm, Fecha_E_Fac_Alm) VALUES
 ('RP0001', 'EAGLE', 'MATRIZ', 'FACTURA', 'FAC', 'NORMAL', current_date - 3 + time '10:00', '0001', 'CONSTRUCTORA DEL NORTE', 'Av. Constitucion 100, Monterrey',
  'CNO010101AA1', 'A', 1001, 'VENTA DE MAQUINARIA', 2, 3, 1000, 160, 0, 1160, '03', 'PUE', 'MXN', 'G03', 803, 'ADMIN', now(), 'PROCESO', 1, 0, 0, 2, 0, NULL),
 ('RP0002', 'EAGLE', 'MATRIZ', 'FACTURA', 'FAC', 'NORMAL', current_date - 2 + time '11:00', '0002', 'FERRETERIA LA PAZ', 'Calle Hidalgo 22, Guadalupe',
  'FPA020202BB2', 'A', 1002, 'VENTA DE REFACCIONES', 3, 10, 2000, 320, 0, 2320, '03', 'PUE', 'MXN', 'G03', 803, 'ADMIN', now(), 'PROCESO', 1, 0, 0, 2, 0, NULL),
 ('RP0003', 'EAGLE', 'MATRIZ', 'FACTURA', 'FAC', 'NORMAL', current_date - 2 + time '12:30', '0003', 'TALLERES UNIDOS', 'Av. Ruiz Cortines 5, San Nicolas',
  'TUN030303CC3', 'A', 1003, 'VENTA DE EQUIPO', 1, 1, 500, 80, 0, 580, '01', 'PUE', 'MXN', 'G03', 803, 'ADMIN', now(), 'PROCESO', 1, 0, 0, 2, 0, NULL),
 ('RP0004', 'EAGLE', 'MATRIZ', 'FACTURA', 'FAC', 'NORMAL', current_date - 1 + time '09:15', '0001', 'CONSTRUCTORA DEL NORTE', 'Av. Constitucion 100, Monterrey',
  'CNO010101AA1', 'A', 1004, 'VENTA DE CONSUMIBLES', 4, 40, 800, 128, 0, 928, '03', 'PPD', 'MXN', 'G03', 803, 'ADMIN', now(), 'PROCESO', 1, 0, 0, 2, 0, NULL),
 ('RP0005', 'EAGLE', 'MATRIZ', 'FACTURA', 'FAC', 'NORMAL', current_date - 1 + time '16:00', '0004', 'AGRICOLA EL SOL', 'Carretera a Laredo km 10',
  'AES040404DD4', 'A', 1005, 'VENTA MOSTRADOR', 1, 2, 300, 48, 0, 348, '01', 'PUE', 'MXN', 'G03', 803, 'ADMIN', now(), 'PROCESO', 1, 0, 0, 1, 1, now()),
 ('RP0006', 'EAGLE', 'MATRIZ', 'FACTURA', 'FAC', 'NORMAL', current_date - 5 + time '13:00', '0002', 'FERRETERIA LA PAZ', 'Calle Hidalgo 22, Guadalupe',
  'FPA020202BB2', 'A', 1000, 'VENTA MOSTRADOR', 1, 1, 100, 16, 0, 116, '01', 'PUE', 'MXN', 'G03', 803, 'ADMIN', now(), 'ENTREGADA', 1, 0, 1, 1, 1, now()),
 ('RP0007', 'EAGLE', 'SALTILLO', 'FACTURA', 'FAC', 'NORMAL', current_date - 1 + time '10:00', '0003', 'TALLERES UNIDOS', 'Blvd. Venustiano Carranza 9, Saltillo',
  'TUN030303CC3', 'B', 2001, 'VENTA DE EQUIPO', 2, 2, 1500, 240, 0, 1740, '03', 'PUE', 'MXN', 'G03', 803, 'ADMIN', now(), 'PROCESO', 1, 0, 0, 2, 0, NULL)
ON CONFLICT DO NOTHING;
UPDATE facturas SET Fecha_Entrega = Fecha + interval '2 hours' WHERE Movimiento = 'RP0006' AND Fecha_Entrega IS NULL;

-- The articles the seed's invoices and deliveries name.
INSERT INTO alm.Articulos (Articulo, Id_Empresa, Nombre, UnidadVta, c_ClaveUnidad, c_ClaveProdServ) VALUES
 ('SOLD-100', 'EAGLE', 'SOLDADORA 100A', 'PZA', 'H87', '23271400'), ('CAB-10', 'EAGLE', 'CABLE 10M', 'PZA', 'H87', '26121600'),
 ('ELEC-1', 'EAGLE', 'VARILLA PARA SOLDAR 1/8', 'KG', 'KGM', '23271800'), ('CAR-1', 'EAGLE', 'CARETA', 'PZA', 'H87', '46181700'),
 ('GUA-1', 'EAGLE', 'GUANTES', 'PAR', 'PR', '46181504')
ON CONFLICT DO NOTHING;
INSERT INTO facturasdet (Movimiento, Renglon, Id_Empresa, Articulo, Concepto, Cantidad, UnidadVta, PrecioVenta, Importe, Impuesto,
                         c_ClaveUnidad, c_ClaveProdServ, c_TipoFactor, c_Tasa, c_Impuesto) VALUES
 ('RP0001', 1, 'EAGLE', 'SOLD-100', 'SOLDADORA 100A', 1, 'PZA', 700, 700, 112, 'H87', '23271400', 'Tasa', 0.16, '002'),
 ('RP0001', 2, 'EAGLE', 'CAB-10', 'CABLE 10M', 2, 'PZA', 150, 300, 48, 'H87', '26121600', 'Tasa', 0.16, '002'),
 ('RP0002', 1, 'EAGLE', 'ELEC-1', 'ELECTRODO 1/8', 5, 'KG', 200, 1000, 160, 'KGM', '23271800', 'Tasa', 0.16, '002'),
 ('RP0002', 2, 'EAGLE', 'CAB-10', 'CABLE 10M', 3, 'PZA', 200, 600, 96, 'H87', '26121600', 'Tasa', 0.16, '002'),
 ('RP0002', 3, 'EAGLE', 'CAR-1', 'CARETA', 2, 'PZA', 200, 400, 64, 'H87', '46181700', 'Tasa', 0.16, '002'),
 ('RP0003', 1, 'EAGLE', 'SOLD-100', 'SOLDADORA 100A', 1, 'PZA', 500, 500, 80, 'H87', '23271400', 'Tasa', 0.16, '002')
ON CONFLICT DO NOTHING;

INSERT INTO Cli_edocta (Cve_Documento, Id_Empresa, Id_Cliente, Movimiento, cfdi_UUID) VALUES
 ('RP00010001', 'EAGLE', '0001', 'RP0001', '6F1C2A10-0001-4A5B-9C1D-00000000A001'),
 ('RP00020002', 'EAGLE', '0002', 'RP0002', '6F1C2A10-0002-4A5B-9C1D-00000000A002'),
 ('RP00030003', 'EAGLE', '0003', 'RP0003', '6F1C2A10-0003-4A5B-9C1D-00000000A003'),
 ('RP00040001', 'EAGLE', '0001', 'RP0004', '6F1C2A10-0004-4A5B-9C1D-00000000A004'),
 ('RP00050004', 'EAGLE', '0004', 'RP0005', '6F1C2A10-0005-4A5B-9C1D-00000000A005')
ON CONFLICT DO NOTHING;

-- Permissions: profile 1 may do everything on the three forms and remove drivers; profile 2
-- (SUPER) may unmark an invoice delivered to the customer.
INSERT INTO Gob_PerfilesAcciones (Id_Perfil, Forma, Accion)
SELECT 1, f, a FROM unnest(ARRAY['frmOrdenReparto', 'frmAbc_Repartidores', 'frmFacturasRepartoA']) f,
                    unnest(ARRAY['NUEVO', 'MODIFICAR', 'CONSULTAR', 'ELIMINAR']) a
ON CONFLICT DO NOTHING;
INSERT INTO Gob_PerfilesPermisos (Id_Perfil, Permiso) VALUES
 (1, 'ELIMINA_REPARTIDOR'), (2, 'ELIMINA_REPARTIDOR'), (2, 'DESMARCAR_FACT_REPARTO')
ON CONFLICT DO NOTHING;

-- =============================================================================================
-- Delivery cost and delivery period reports: frmReparto, frmReportePeriodosEntrega.
-- Regions and zones of the company's branches, and the trips (regrep.Salidas and its invoices,
-- which the trips part, 35_reparto_entregas.sql, completes with its columns) with their costs.
-- =============================================================================================
CREATE TABLE IF NOT EXISTS regrep.Regiones (
    empresa citext NOT NULL,
    idRegion citext NOT NULL,
    descripcion citext NOT NULL DEFAULT '',
    PRIMARY KEY (empresa, idRegion)
);
CREATE TABLE IF NOT EXISTS regrep.Zonas (
    empresa citext NOT NULL,
    idZona citext NOT NULL,
    idRegion citext NOT NULL,
    descripcion citext NOT NULL DEFAULT '',
    PRIMARY KEY (empresa, idZona)
);
CREATE TABLE IF NOT EXISTS regrep.ZonasSucursales (
    empresa citext NOT NULL,
    idZona citext NOT NULL,
    sucursal citext NOT NULL,
    PRIMARY KEY (empresa, sucursal)
);

CREATE TABLE IF NOT EXISTS regrep.Salidas (
    idSalida serial PRIMARY KEY
);
ALTER TABLE regrep.Salidas ADD COLUMN IF NOT EXISTS empresa citext NOT NULL DEFAULT '';
ALTER TABLE regrep.Salidas ADD COLUMN IF NOT EXISTS sucursal citext NOT NULL DEFAULT '';
ALTER TABLE regrep.Salidas ADD COLUMN IF NOT EXISTS idEmpleado integer NOT NULL DEFAULT 0;
ALTER TABLE regrep.Salidas ADD COLUMN IF NOT EXISTS idVehiculo integer NOT NULL DEFAULT 0;
ALTER TABLE regrep.Salidas ADD COLUMN IF NOT EXISTS fechaSalida date;
ALTER TABLE regrep.Salidas ADD COLUMN IF NOT EXISTS horaSalida citext NOT NULL DEFAULT '';
ALTER TABLE regrep.Salidas ADD COLUMN IF NOT EXISTS fechaLlegada date;
ALTER TABLE regrep.Salidas ADD COLUMN IF NOT EXISTS horaLlegada citext NOT NULL DEFAULT '';
ALTER TABLE regrep.Salidas ADD COLUMN IF NOT EXISTS kmPrevio numeric(18,2) NOT NULL DEFAULT 0;
ALTER TABLE regrep.Salidas ADD COLUMN IF NOT EXISTS kmFinal numeric(18,2) NOT NULL DEFAULT 0;
-- PROGRAMADA -> EN RUTA (departure) -> CERRADA (return); a closed trip can be reopened.
ALTER TABLE regrep.Salidas ADD COLUMN IF NOT EXISTS estatus citext NOT NULL DEFAULT 'PROGRAMADA';
-- Costs of the trip: fuel price a litre and other expenses (tolls, meals).
ALTER TABLE regrep.Salidas ADD COLUMN IF NOT EXISTS precioLitro numeric(18,2) NOT NULL DEFAULT 0;
ALTER TABLE regrep.Salidas ADD COLUMN IF NOT EXISTS otrosGastos numeric(18,2) NOT NULL DEFAULT 0;

CREATE TABLE IF NOT EXISTS regrep.SalidasFacturas (
    idSalida integer NOT NULL,
    idMovimiento citext NOT NULL,
    PRIMARY KEY (idSalida, idMovimiento)
);
-- PROGRAMADA -> ENTREGADA at the return, or IMPOSIBLE (with motivo).
ALTER TABLE regrep.SalidasFacturas ADD COLUMN IF NOT EXISTS estatus citext NOT NULL DEFAULT 'PROGRAMADA';
ALTER TABLE regrep.SalidasFacturas ADD COLUMN IF NOT EXISTS motivo citext;
-- The row's number, the key the cost report drills into the items with.
ALTER TABLE regrep.SalidasFacturas ADD COLUMN IF NOT EXISTS renglon serial;

CREATE TABLE IF NOT EXISTS regrep.SalidasFacturasArticulos (
    idSalida integer NOT NULL,
    idMovimiento citext NOT NULL,
    renglon integer NOT NULL,
    PRIMARY KEY (idSalida, idMovimiento, renglon)
);
ALTER TABLE regrep.SalidasFacturasArticulos ADD COLUMN IF NOT EXISTS cantidadProgramada numeric(18,4) NOT NULL DEFAULT 0;

CREATE TABLE IF NOT EXISTS regrep.VehiculoReparto (
    id_vehiculo integer PRIMARY KEY
);
ALTER TABLE regrep.VehiculoReparto ADD COLUMN IF NOT EXISTS esVehiculoReparto boolean NOT NULL DEFAULT true;
ALTER TABLE regrep.VehiculoReparto ADD COLUMN IF NOT EXISTS idDomicilio citext NOT NULL DEFAULT '';
-- Kilometres a litre.
ALTER TABLE regrep.VehiculoReparto ADD COLUMN IF NOT EXISTS rendimiento numeric(18,2) NOT NULL DEFAULT 0;

-- Hours a branch has to deliver an invoice.
CREATE TABLE IF NOT EXISTS regrep.PeriodosEntrega (
    id_empresa citext NOT NULL,
    id_sucursal citext NOT NULL,
    PRIMARY KEY (id_empresa, id_sucursal)
);
ALTER TABLE regrep.PeriodosEntrega ADD COLUMN IF NOT EXISTS cantidadHoras integer NOT NULL DEFAULT 0;
ALTER TABLE regrep.PeriodosEntrega ADD COLUMN IF NOT EXISTS usuario citext NOT NULL DEFAULT '';
ALTER TABLE regrep.PeriodosEntrega ADD COLUMN IF NOT EXISTS fum timestamp NOT NULL DEFAULT now();

-- The ids of a table-valued parameter (one column, VAL).
CREATE OR REPLACE FUNCTION regrep.valores(p jsonb) RETURNS SETOF citext LANGUAGE sql IMMUTABLE AS $$
    SELECT (r->>0)::citext FROM jsonb_array_elements(COALESCE(p, '[]'::jsonb)) r
$$;

-- One row a trip of the period with its zone, units and costs. Fuel: km / (km a litre) x price a
-- litre; wage: the driver's daily wage; units: the scheduled quantity of each item (the invoiced
-- one when none was scheduled), by the company that invoiced it.
CREATE OR REPLACE FUNCTION regrep.costossalidas(inicio date, fin date)
RETURNS TABLE (idSalida integer, empresa citext, idZona citext, zona citext, sucursal citext, fechaSalida date, horaSalida citext,
               fechaLlegada date, horaLlegada citext, kmPrevio numeric, kmRegreso numeric, kmRecorridos numeric,
               placasVehiculo citext, modelo citext, rendimientoKmLitros numeric, rendimientoDineroLitros numeric, nombre citext,
               sueldo numeric, costoSueldoSalida numeric, costoOtrosGastos numeric, costoAproximadoGasolina numeric,
               unidadesEagle numeric, unidadesLincoln numeric, unidadesRepartidas numeric)
LANGUAGE sql AS $$
    SELECT S.idSalida, S.empresa, Z.idZona, Z.descripcion, S.sucursal, S.fechaSalida, S.horaSalida, S.fechaLlegada, S.horaLlegada,
           S.kmPrevio, S.kmFinal, S.kmFinal - S.kmPrevio, COALESCE(V.Matricula, ''), COALESCE(V.Marca || ' ' || V.Modelo, ''),
           COALESCE(VR.rendimiento, 0), S.precioLitro, COALESCE(E.Nombre, ''), COALESCE(E.Sueldo, 0), COALESCE(E.Sueldo, 0),
           S.otrosGastos,
           round(CASE WHEN COALESCE(VR.rendimiento, 0) > 0 THEN (S.kmFinal - S.kmPrevio) / VR.rendimiento * S.precioLitro ELSE 0 END, 2),
           COALESCE(U.eagle, 0), COALESCE(U.lincoln, 0), COALESCE(U.total, 0)
      FROM regrep.Salidas S
      JOIN regrep.ZonasSucursales ZS ON ZS.empresa = S.empresa AND ZS.sucursal = S.sucursal
      JOIN regrep.Zonas Z ON Z.empresa = ZS.empresa AND Z.idZona = ZS.idZona
      LEFT JOIN ActFijos_Vehiculo V ON V.Id_Vehiculo = S.idVehiculo
      LEFT JOIN regrep.VehiculoReparto VR ON VR.id_vehiculo = S.idVehiculo
      LEFT JOIN Nom_Empleados E ON E.Id_Empleado = S.idEmpleado
      LEFT JOIN LATERAL (
            SELECT SUM(Q.cantidad) FILTER (WHERE Q.empresa = 'EAGLE') AS eagle,
                   SUM(Q.cantidad) FILTER (WHERE Q.empresa = 'LINCOLN') AS lincoln,
                   SUM(Q.cantidad) AS total
              FROM (SELECT F.Id_Empresa AS empresa, COALESCE(A.cantidadProgramada, D.Cantidad) AS cantidad
                      FROM regrep.SalidasFacturas SF
                      JOIN facturas F ON F.Movimiento = SF.idMovimiento
                      JOIN facturasdet D ON D.Movimiento = SF.idMovimiento
                      LEFT JOIN regrep.SalidasFacturasArticulos A ON A.idSalida = SF.idSalida AND A.idMovimiento = SF.idMovimiento AND A.renglon = D.Renglon
                     WHERE SF.idSalida = S.idSalida AND SF.estatus <> 'IMPOSIBLE') Q) U ON true
     WHERE S.fechaSalida BETWEEN $1 AND $2
$$;

-- Delivery cost report. ParIntOpcion 1: by zone; 2: the branches of ParCadZonaEspecifica; 3: the
-- trips of ParCadSucursalEspecifica; 4: the trip ParCadSalidaEspecifica (header, invoices);
-- 5: an invoice of that trip, ParIntMovimientoEspecifico being its row (header, items).
-- Zones and branches are filtered by the table parameters when they carry ids.
CREATE OR REPLACE FUNCTION regrep.reportecostosreparto(
    parintopcion integer, partabzona jsonb DEFAULT '[]', partabsucursal jsonb DEFAULT '[]',
    parcadzonaespecifica text DEFAULT '', parcadsucursalespecifica text DEFAULT '', parcadsalidaespecifica text DEFAULT '',
    parintmovimientoespecifico integer DEFAULT 0, pardatefechainicio timestamp DEFAULT NULL, pardatefechafin timestamp DEFAULT NULL)
RETURNS SETOF refcursor LANGUAGE plpgsql AS $$
DECLARE
    c1 refcursor := 'costos1';
    c2 refcursor := 'costos2';
    v_ini date := COALESCE(pardatefechainicio, '1900-01-01')::date;
    v_fin date := COALESCE(pardatefechafin, '2999-12-31')::date;
BEGIN
    CREATE TEMP TABLE IF NOT EXISTS tmp_costos AS SELECT * FROM regrep.costossalidas(v_ini, v_fin) WITH NO DATA;
    TRUNCATE tmp_costos;
    INSERT INTO tmp_costos
    SELECT * FROM regrep.costossalidas(v_ini, v_fin) T
     WHERE (jsonb_array_length(COALESCE(partabzona, '[]')) = 0 OR T.idZona IN (SELECT regrep.valores(partabzona)))
       AND (jsonb_array_length(COALESCE(partabsucursal, '[]')) = 0 OR T.sucursal IN (SELECT regrep.valores(partabsucursal)));

    IF parintopcion IN (1, 2) THEN
        OPEN c1 FOR
        SELECT CASE WHEN parintopcion = 1 THEN T.idZona ELSE MIN(T.idZona) END AS "Id_Zona",
               CASE WHEN parintopcion = 1 THEN T.zona ELSE MIN(T.zona) END AS "Zona",
               CASE WHEN parintopcion = 2 THEN T.sucursal ELSE '' END AS "sucursal",
               SUM(T.unidadesRepartidas) AS "unidadesRepartidas",
               SUM(T.costoSueldoSalida + T.costoOtrosGastos + T.costoAproximadoGasolina) AS "costoTotal",
               round(SUM(T.costoSueldoSalida + T.costoOtrosGastos + T.costoAproximadoGasolina) / NULLIF(SUM(T.unidadesRepartidas), 0), 4) AS "costoPorUnidad",
               SUM(T.kmRecorridos) AS "kmRecorridos",
               SUM(T.unidadesEagle) AS "unidadesEagle", SUM(T.unidadesLincoln) AS "unidadesLincoln",
               round(SUM(T.costoSueldoSalida + T.costoOtrosGastos + T.costoAproximadoGasolina) / NULLIF(SUM(T.kmRecorridos), 0), 4) AS "costoPorKm",
               SUM(T.costoSueldoSalida) AS "costoSueldoSalida", SUM(T.costoAproximadoGasolina) AS "costoAproximadoGasolina"
          FROM tmp_costos T
         WHERE parintopcion = 1 OR T.idZona = parcadzonaespecifica
         GROUP BY CASE WHEN parintopcion = 1 THEN T.idZona ELSE T.sucursal END,
                  CASE WHEN parintopcion = 1 THEN T.zona ELSE '' END, T.idZona, T.zona,
                  CASE WHEN parintopcion = 2 THEN T.sucursal ELSE '' END
         ORDER BY 1, 3;
        RETURN NEXT c1;
    ELSIF parintopcion = 3 THEN
        OPEN c1 FOR
        SELECT T.idSalida AS "idSalida", T.idZona AS "Id_Zona", T.zona AS "Zona", T.sucursal AS "sucursal",
               T.fechaSalida AS "fechaSalida", T.horaSalida AS "horaSalida", T.fechaLlegada AS "fechaLlegada", T.horaLlegada AS "horaLlegada",
               T.unidadesEagle AS "unidadesEagle", T.unidadesLincoln AS "unidadesLincoln", T.unidadesRepartidas AS "unidadesRepartidas",
               T.kmPrevio AS "kmPrevio", T.kmRegreso AS "kmRegreso", T.kmRecorridos AS "kmRecorridos", T.placasVehiculo AS "placasVehiculo",
               T.rendimientoKmLitros AS "RendimientoKmLitros", T.rendimientoDineroLitros AS "RendimientoDineroLitros",
               T.nombre AS "Nombre", T.sueldo AS "Sueldo", T.costoSueldoSalida AS "costoSueldoSalida", T.costoOtrosGastos AS "costoOtrosGastos",
               T.costoAproximadoGasolina AS "costoAproximadoGasolina",
               T.costoSueldoSalida + T.costoOtrosGastos + T.costoAproximadoGasolina AS "costosTotales",
               round((T.costoSueldoSalida + T.costoOtrosGastos + T.costoAproximadoGasolina) / NULLIF(T.unidadesRepartidas, 0), 4) AS "costoPorUnidad",
               to_char(T.fechaSalida, 'DD/MM/YYYY') || ' ' || T.horaSalida AS "fechaHoraSalida"
          FROM tmp_costos T
         WHERE T.sucursal = parcadsucursalespecifica
         ORDER BY T.fechaSalida, T.idSalida;
        RETURN NEXT c1;
    ELSIF parintopcion = 4 THEN
        OPEN c1 FOR
        SELECT S.fechaSalida AS "fechaSalida", S.horaSalida AS "horaSalida", S.fechaLlegada AS "fechaLlegada", S.horaLlegada AS "horaLlegada",
               COALESCE(V.Marca || ' ' || V.Modelo, '') AS "modelo", COALESCE(E.Nombre, '') AS "Nombre",
               S.kmFinal AS "kmFinal", S.kmPrevio AS "kmPrevio"
          FROM regrep.Salidas S
          LEFT JOIN ActFijos_Vehiculo V ON V.Id_Vehiculo = S.idVehiculo
          LEFT JOIN Nom_Empleados E ON E.Id_Empleado = S.idEmpleado
         WHERE S.idSalida::text = parcadsalidaespecifica;
        RETURN NEXT c1;
        OPEN c2 FOR
        SELECT SF.idSalida AS "idSalida", SF.renglon AS "idMovimiento", F.Id_Empresa AS "idEmpresa", F.Movimiento AS "movimiento",
               F.Fecha AS "fechaHoraFacturacion", F.Concepto AS "concepto", F.Total AS "precio",
               COALESCE((SELECT NE.Nombre FROM Nom_Empleados NE WHERE NE.Id_Empleado = F.Id_Vendedor), '') AS "vendedor",
               F.NomFac AS "cliente", COALESCE(F.DomicilioEntrega, F.Domicilio) AS "domicilio"
          FROM regrep.SalidasFacturas SF
          JOIN facturas F ON F.Movimiento = SF.idMovimiento
         WHERE SF.idSalida::text = parcadsalidaespecifica
         ORDER BY SF.renglon;
        RETURN NEXT c2;
    ELSIF parintopcion = 5 THEN
        OPEN c1 FOR
        SELECT F.Id_Sucursal AS "sucursal", F.Movimiento AS "movimiento",
               COALESCE((SELECT NE.Nombre FROM Nom_Empleados NE WHERE NE.Id_Empleado = F.Id_Vendedor), '') AS "vendedor",
               F.NomFac AS "cliente"
          FROM regrep.SalidasFacturas SF
          JOIN facturas F ON F.Movimiento = SF.idMovimiento
         WHERE SF.idSalida::text = parcadsalidaespecifica AND SF.renglon = parintmovimientoespecifico;
        RETURN NEXT c1;
        OPEN c2 FOR
        SELECT F.Id_Empresa AS "idEmpresa", D.Renglon AS "renglon", D.Articulo AS "articulo", D.Concepto AS "concepto",
               D.UnidadVta AS "unidad", COALESCE(A.cantidadProgramada, D.Cantidad) AS "cantidadProgramada", D.Cantidad AS "cantidadTotal",
               1::numeric AS "factorConversion", COALESCE(A.cantidadProgramada, D.Cantidad) AS "totalUnidades"
          FROM regrep.SalidasFacturas SF
          JOIN facturas F ON F.Movimiento = SF.idMovimiento
          JOIN facturasdet D ON D.Movimiento = SF.idMovimiento
          LEFT JOIN regrep.SalidasFacturasArticulos A ON A.idSalida = SF.idSalida AND A.idMovimiento = SF.idMovimiento AND A.renglon = D.Renglon
         WHERE SF.idSalida::text = parcadsalidaespecifica AND SF.renglon = parintmovimientoespecifico
         ORDER BY D.Renglon;
        RETURN NEXT c2;
    ELSE
        RAISE EXCEPTION 'Opcion % no valida', parintopcion;
    END IF;
END $$;

-- Delivery period report: the company invoices to deliver (iTipoEntrega 2) of the branches of the
-- selected zones, dated in the period. An invoice is late when it was delivered, or is still
-- pending now, after its date plus the branch's hours (regrep.PeriodosEntrega).
-- ParIntOpcion 1: by zone; 2: the branches of ParCadZonaEspecifica; 3: the invoices of
-- ParCadSucursalEspecifica, each flag 0 or 1 (the form adds them up).
CREATE OR REPLACE FUNCTION regrep.reporteperiodosrepartocorregido(
    parintopcion integer, pardatfechainicio timestamp DEFAULT NULL, pardatfechafin timestamp DEFAULT NULL,
    partabzonas jsonb DEFAULT '[]', partabsucursales jsonb DEFAULT '[]',
    parcadzonaespecifica text DEFAULT '', parcadsucursalespecifica text DEFAULT '')
RETURNS SETOF refcursor LANGUAGE plpgsql AS $$
DECLARE
    c1 refcursor := 'periodos1';
BEGIN
    CREATE TEMP TABLE IF NOT EXISTS tmp_periodos (idZona citext, zona citext, idSucursal citext, movimiento citext, limite timestamp,
                                                  llegada timestamp, entregada boolean, tarde boolean) ON COMMIT PRESERVE ROWS;
    TRUNCATE tmp_periodos;
    INSERT INTO tmp_periodos
    SELECT Z.idZona, Z.descripcion, F.Id_Sucursal, F.Movimiento,
           F.Fecha + make_interval(hours => COALESCE(P.cantidadHoras, 0)),
           F.Fecha_Entrega, F.iCliente = 1,
           COALESCE(F.Fecha_Entrega, now()::timestamp) > F.Fecha + make_interval(hours => COALESCE(P.cantidadHoras, 0))
      FROM facturas F
      JOIN regrep.ZonasSucursales ZS ON ZS.empresa = F.Id_Empresa AND ZS.sucursal = F.Id_Sucursal
      JOIN regrep.Zonas Z ON Z.empresa = ZS.empresa AND Z.idZona = ZS.idZona
      LEFT JOIN regrep.PeriodosEntrega P ON P.id_empresa = F.Id_Empresa AND P.id_sucursal = F.Id_Sucursal
     WHERE F.iTipoEntrega = 2 AND F.Estatus <> 'CANCELADA'
       AND F.Fecha::date BETWEEN COALESCE(pardatfechainicio, '1900-01-01')::date AND COALESCE(pardatfechafin, '2999-12-31')::date
       AND (jsonb_array_length(COALESCE(partabzonas, '[]')) = 0 OR Z.idZona IN (SELECT regrep.valores(partabzonas)))
       AND (jsonb_array_length(COALESCE(partabsucursales, '[]')) = 0 OR F.Id_Sucursal IN (SELECT regrep.valores(partabsucursales)));

    IF parintopcion IN (1, 2) THEN
        OPEN c1 FOR
        SELECT MIN(T.idZona) AS "Id_Zona", MIN(T.zona) AS "Zona", CASE WHEN parintopcion = 2 THEN T.idSucursal ELSE '' END AS "idSucursal",
               COUNT(*)::integer AS "totalFacturas",
               COUNT(*) FILTER (WHERE T.entregada)::integer AS "entregada",
               COUNT(*) FILTER (WHERE NOT T.entregada)::integer AS "pendiente",
               COUNT(*) FILTER (WHERE T.entregada AND NOT T.tarde)::integer AS "entregadaTiempo",
               COUNT(*) FILTER (WHERE T.entregada AND T.tarde)::integer AS "entregadaRetraso",
               COUNT(*) FILTER (WHERE NOT T.entregada AND T.tarde)::integer AS "pendienteConRetraso"
          FROM tmp_periodos T
         WHERE parintopcion = 1 OR T.idZona = parcadzonaespecifica
         GROUP BY CASE WHEN parintopcion = 1 THEN T.idZona ELSE T.idSucursal END, CASE WHEN parintopcion = 2 THEN T.idSucursal ELSE '' END
         ORDER BY 1, 3;
    ELSIF parintopcion = 3 THEN
        OPEN c1 FOR
        SELECT T.movimiento AS "movimiento",
               CASE WHEN T.entregada THEN 'ENTREGADA' ELSE 'PENDIENTE' END AS "estado",
               T.limite AS "fechaEntrega", T.llegada AS "fechaLlegada",
               T.entregada::integer AS "entregada", (NOT T.entregada)::integer AS "pendiente",
               (T.entregada AND NOT T.tarde)::integer AS "entregadaTiempo", (T.entregada AND T.tarde)::integer AS "entregadaRetraso",
               (NOT T.entregada AND T.tarde)::integer AS "pendienteConRetraso"
          FROM tmp_periodos T
         WHERE T.idSucursal = parcadsucursalespecifica
         ORDER BY T.limite, T.movimiento;
    ELSE
        RAISE EXCEPTION 'Opcion % no valida', parintopcion;
    END IF;
    RETURN NEXT c1;
END $$;

-- Seed: one region, two zones, trips on the first of the month (inside the reports' default
-- period) at MATRIZ and SALTILLO, with invoices of EAGLE and LINCOLN.
INSERT INTO regrep.Regiones (empresa, idRegion, descripcion) VALUES ('EAGLE', 'NORTE', 'REGION NORTE') ON CONFLICT DO NOTHING;
INSERT INTO regrep.Zonas (empresa, idZona, idRegion, descripcion) VALUES
 ('EAGLE', 'Z1', 'NORTE', 'MONTERREY'), ('EAGLE', 'Z2', 'NORTE', 'COAHUILA') ON CONFLICT DO NOTHING;
INSERT INTO regrep.ZonasSucursales (empresa, idZona, sucursal) VALUES
 ('EAGLE', 'Z1', 'MATRIZ'), ('EAGLE', 'Z2', 'SALTILLO') ON CONFLICT DO NOTHING;
INSERT INTO regrep.VehiculoReparto (id_vehiculo, esVehiculoReparto, idDomicilio, rendimiento) VALUES
 (1, true, 'MATRIZ', 8), (2, true, 'MATRIZ', 6), (3, true, 'SALTILLO', 10) ON CONFLICT DO NOTHING;
UPDATE regrep.VehiculoReparto SET rendimiento = v.r FROM (VALUES (1, 8), (2, 6), (3, 10)) v(id, r) WHERE id_vehiculo = v.id AND rendimiento = 0;
UPDATE Nom_Empleados SET Sueldo = v.s FROM (VALUES (801, 450), (802, 420), (804, 400)) v(id, s) WHERE Id_Empleado = v.id;
INSERT INTO regrep.PeriodosEntrega (id_empresa, id_sucursal, cantidadHoras, usuario) VALUES
 ('EAGLE', 'MATRIZ', 4, 'ADMIN'), ('EAGLE', 'SALTILLO', 48, 'ADMIN') ON CONFLICT DO NOTHING;

-- Trip invoices, dated the first of the month: RP0101 (EAGLE, 10 units) and RP0102 (LINCOLN, 5)
-- on trip 9001, RP0103 (6) on 9002 (delivered late: 7 h against 4), RP0104 (4) on 9003 at
-- SALTILLO; RP0105 waits, late, at MATRIZ.
INSERT INTO facturas (Movimiento, Id_Empresa, Id_Sucursal, Tipo, TipoDocto, Estatus, Fecha, Id_Cliente, NomFac, Domicilio, SerieFiscal, Folio,
                      Concepto, Renglones, Articulos, Subtotal, Impuesto, Total, Id_Vendedor, Id_Usuario, Estatus_Reparto, iAlmacen, iReparto,
                      iCliente, iTipoEntrega, Fecha_Entrega) VALUES
 ('RP0101', 'EAGLE', 'MATRIZ', 'FACTURA', 'FAC', 'NORMAL', date_trunc('month', current_date) + time '07:00', '0001', 'CONSTRUCTORA DEL NORTE', 'Av. Constitucion 100, Monterrey', 'A', 1101,
  'VENTA DE ELECTRODOS', 1, 10, 1000, 160, 1160, 803, 'ADMIN', 'ENTREGADA', 1, 1, 1, 2, date_trunc('month', current_date) + time '10:00'),
 ('RP0102', 'LINCOLN', 'MATRIZ', 'FACTURA', 'FAC', 'NORMAL', date_trunc('month', current_date) + time '07:10', '0002', 'FERRETERIA LA PAZ', 'Calle Hidalgo 22, Guadalupe', 'L', 501,
  'VENTA DE CABLE', 1, 5, 500, 80, 580, 803, 'ADMIN', 'ENTREGADA', 1, 1, 1, 2, date_trunc('month', current_date) + time '11:00'),
 ('RP0103', 'EAGLE', 'MATRIZ', 'FACTURA', 'FAC', 'NORMAL', date_trunc('month', current_date) + time '06:00', '0003', 'TALLERES UNIDOS', 'Av. Ruiz Cortines 5, San Nicolas', 'A', 1103,
  'VENTA DE CARETAS', 1, 6, 600, 96, 696, 803, 'ADMIN', 'ENTREGADA', 1, 1, 1, 2, date_trunc('month', current_date) + time '13:00'),
 ('RP0104', 'EAGLE', 'SALTILLO', 'FACTURA', 'FAC', 'NORMAL', date_trunc('month', current_date) + time '08:00', '0004', 'AGRICOLA EL SOL', 'Blvd. Fundadores 1, Saltillo', 'B', 2101,
  'VENTA DE SOLDADORA', 1, 4, 4000, 640, 4640, 803, 'ADMIN', 'ENTREGADA', 1, 1, 1, 2, date_trunc('month', current_date) + time '15:00'),
 ('RP0105', 'EAGLE', 'MATRIZ', 'FACTURA', 'FAC', 'NORMAL', date_trunc('month', current_date) + time '00:00', '0001', 'CONSTRUCTORA DEL NORTE', 'Av. Constitucion 100, Monterrey', 'A', 1105,
  'VENTA DE GUANTES', 1, 3, 300, 48, 348, 803, 'ADMIN', 'TRANSITO', 1, 1, 0, 2, NULL)
ON CONFLICT DO NOTHING;
INSERT INTO facturasdet (Movimiento, Renglon, Id_Empresa, Articulo, Concepto, Cantidad, UnidadVta, PrecioVenta, Importe, Impuesto) VALUES
 ('RP0101', 1, 'EAGLE', 'ELEC-1', 'ELECTRODO 1/8', 10, 'KG', 100, 1000, 160),
 ('RP0102', 1, 'LINCOLN', 'CAB-10', 'CABLE 10M', 5, 'PZA', 100, 500, 80),
 ('RP0103', 1, 'EAGLE', 'CAR-1', 'CARETA', 6, 'PZA', 100, 600, 96),
 ('RP0104', 1, 'EAGLE', 'SOLD-100', 'SOLDADORA 100A', 4, 'PZA', 1000, 4000, 640),
 ('RP0105', 1, 'EAGLE', 'GUA-1', 'GUANTES', 3, 'PAR', 100, 300, 48)
ON CONFLICT DO NOTHING;
INSERT INTO regrep.Salidas (idSalida, empresa, sucursal, idEmpleado, idVehiculo, fechaSalida, horaSalida, fechaLlegada, horaLlegada,
                            kmPrevio, kmFinal, estatus, precioLitro, otrosGastos) VALUES
 (9001, 'EAGLE', 'MATRIZ', 801, 1, date_trunc('month', current_date), '08:00', date_trunc('month', current_date), '14:00', 1000, 1120, 'CERRADA', 24, 150),
 (9002, 'EAGLE', 'MATRIZ', 802, 2, date_trunc('month', current_date), '09:00', date_trunc('month', current_date), '13:30', 5000, 5060, 'CERRADA', 24, 0),
 (9003, 'EAGLE', 'SALTILLO', 804, 3, date_trunc('month', current_date), '09:30', date_trunc('month', current_date), '16:00', 200, 300, 'CERRADA', 24, 50)
ON CONFLICT DO NOTHING;
INSERT INTO regrep.SalidasFacturas (idSalida, idMovimiento, estatus) VALUES
 (9001, 'RP0101', 'ENTREGADA'), (9001, 'RP0102', 'ENTREGADA'), (9002, 'RP0103', 'ENTREGADA'), (9003, 'RP0104', 'ENTREGADA'), (9002, 'RP0105', 'IMPOSIBLE')
ON CONFLICT DO NOTHING;
