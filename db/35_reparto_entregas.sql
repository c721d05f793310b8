-- Deliveries, trips and delivery settings: the RegistroReparto layer's tables and its
-- regrep.* procedures (as functions, parameters named as the T-SQL ones without '@'), with seed
-- rows for company EAGLE. Every writing procedure answers one row (exito, mensaje, id).
-- The invoices (facturas, facturasdet), vehicles, employee roles and the trips' tables
-- (regrep.Salidas, SalidasFacturas, SalidasFacturasArticulos, VehiculoReparto, PeriodosEntrega)
-- are the delivery-orders part's (30_reparto_ordenes.sql): this part adds its columns with
-- ADD COLUMN IF NOT EXISTS.

-- ---------------------------------------------------------------------------------------------
-- Trips (salidas) and their invoices
-- ---------------------------------------------------------------------------------------------
ALTER TABLE regrep.Salidas ADD COLUMN IF NOT EXISTS fechaHoraSalidaReal timestamp;
ALTER TABLE regrep.Salidas ADD COLUMN IF NOT EXISTS fechaHoraRetornoReal timestamp;
ALTER TABLE regrep.Salidas ADD COLUMN IF NOT EXISTS idSolicitud integer;
ALTER TABLE regrep.Salidas ADD COLUMN IF NOT EXISTS esVendedor boolean NOT NULL DEFAULT false;
ALTER TABLE regrep.Salidas ADD COLUMN IF NOT EXISTS usuario citext NOT NULL DEFAULT '';
ALTER TABLE regrep.Salidas ADD COLUMN IF NOT EXISTS fum timestamp NOT NULL DEFAULT now();

ALTER TABLE regrep.SalidasFacturas ADD COLUMN IF NOT EXISTS idMotivoRetraso integer;
ALTER TABLE regrep.SalidasFacturas ADD COLUMN IF NOT EXISTS usuario citext NOT NULL DEFAULT '';
ALTER TABLE regrep.SalidasFacturas ADD COLUMN IF NOT EXISTS fum timestamp NOT NULL DEFAULT now();

-- ---------------------------------------------------------------------------------------------
-- Settings: measures, skills, delivery periods, urgent-delivery reasons
-- ---------------------------------------------------------------------------------------------
CREATE TABLE IF NOT EXISTS regrep.Medidas (
    renglon serial PRIMARY KEY,
    nombre citext NOT NULL,
    descripcion citext NOT NULL DEFAULT '',
    activo boolean NOT NULL DEFAULT true,
    eliminado boolean NOT NULL DEFAULT false,
    incluirSiempre boolean NOT NULL DEFAULT false,
    modificable boolean NOT NULL DEFAULT true,
    puedeConversion boolean NOT NULL DEFAULT false,
    usuario citext NOT NULL DEFAULT '',
    fum timestamp NOT NULL DEFAULT now()
);
CREATE TABLE IF NOT EXISTS regrep.Skills (
    renglon serial PRIMARY KEY,
    nombre citext NOT NULL,
    descripcion citext NOT NULL DEFAULT '',
    activo boolean NOT NULL DEFAULT true,
    eliminado boolean NOT NULL DEFAULT false,
    usuario citext NOT NULL DEFAULT '',
    fum timestamp NOT NULL DEFAULT now()
);
CREATE TABLE IF NOT EXISTS regrep.MotivosEntregaUrgente (
    id serial PRIMARY KEY,
    descripcion citext NOT NULL,
    activo boolean NOT NULL DEFAULT true,
    usuario citext NOT NULL DEFAULT '',
    fum timestamp NOT NULL DEFAULT now()
);

-- ---------------------------------------------------------------------------------------------
-- Vehicles: delivery settings of owned vehicles (tipo 'P') and rented vehicles (tipo 'R')
-- ---------------------------------------------------------------------------------------------
CREATE TABLE IF NOT EXISTS regrep.VehiculoSkills (
    tipo citext NOT NULL, id_vehiculo integer NOT NULL, renglon integer NOT NULL,
    activo boolean NOT NULL DEFAULT true, usuario citext NOT NULL DEFAULT '', fum timestamp NOT NULL DEFAULT now(),
    PRIMARY KEY (tipo, id_vehiculo, renglon)
);
CREATE TABLE IF NOT EXISTS regrep.VehiculoMedidas (
    tipo citext NOT NULL, id_vehiculo integer NOT NULL, renglon integer NOT NULL,
    valorMaximo numeric(18,4) NOT NULL DEFAULT 0, usuario citext NOT NULL DEFAULT '', fum timestamp NOT NULL DEFAULT now(),
    PRIMARY KEY (tipo, id_vehiculo, renglon)
);
CREATE TABLE IF NOT EXISTS regrep.VehiculoHorarios (
    id_vehiculo integer NOT NULL, horaInicio citext NOT NULL, horaFin citext NOT NULL,
    PRIMARY KEY (id_vehiculo, horaInicio, horaFin)
);
CREATE TABLE IF NOT EXISTS regrep.VehiculosRenta (
    id serial PRIMARY KEY,
    empresa citext NOT NULL DEFAULT '',
    sucursal citext NOT NULL DEFAULT '',
    placas citext NOT NULL DEFAULT '',
    activo boolean NOT NULL DEFAULT false,
    idProveedor integer NOT NULL DEFAULT 0,
    idEmpleado integer NOT NULL DEFAULT 0,
    usuario citext NOT NULL DEFAULT '',
    fum timestamp NOT NULL DEFAULT now()
);
CREATE TABLE IF NOT EXISTS regrep.VehiculosRentaPeriodos (
    idRenta serial PRIMARY KEY,
    idVehiculo integer NOT NULL,
    fechaInicioRenta date NOT NULL,
    fechaFinRenta date,
    ordenCompra citext NOT NULL DEFAULT '',
    usuario citext NOT NULL DEFAULT '',
    fum timestamp NOT NULL DEFAULT now()
);

-- ---------------------------------------------------------------------------------------------
-- Optimisation requests (solicitudes), their invoices (entregas) and the computed routes
-- ---------------------------------------------------------------------------------------------
CREATE TABLE IF NOT EXISTS regrep.SolicitudesOptimizacion (
    idSolicitud serial PRIMARY KEY,
    empresa citext NOT NULL,
    sucursal citext NOT NULL,
    fechaSalida date NOT NULL,
    horaSalida citext NOT NULL DEFAULT '',
    -- PENDIENTE -> AUTORIZADA or RECHAZADA
    estatus citext NOT NULL DEFAULT 'PENDIENTE',
    optimizada boolean NOT NULL DEFAULT false,
    -- all its routes became trips
    aceptada boolean NOT NULL DEFAULT false,
    usuario citext NOT NULL DEFAULT '',
    fum timestamp NOT NULL DEFAULT now(),
    usuarioAutoriza citext,
    fumAutoriza timestamp
);
CREATE TABLE IF NOT EXISTS regrep.SolicitudFacturas (
    idSolicitud integer NOT NULL,
    entrega integer NOT NULL,
    idMovimiento citext NOT NULL,
    service integer NOT NULL DEFAULT 15,
    setup integer NOT NULL DEFAULT 10,
    esEntregaParcial boolean NOT NULL DEFAULT false,
    PRIMARY KEY (idSolicitud, entrega)
);
CREATE TABLE IF NOT EXISTS regrep.SolicitudFacturaSkills (
    idSolicitud integer NOT NULL, entrega integer NOT NULL, renglon integer NOT NULL, activo boolean NOT NULL DEFAULT true,
    PRIMARY KEY (idSolicitud, entrega, renglon)
);
CREATE TABLE IF NOT EXISTS regrep.SolicitudFacturaArticulos (
    idSolicitud integer NOT NULL, entrega integer NOT NULL, renglon integer NOT NULL, cantidadProgramada numeric(18,4) NOT NULL DEFAULT 0,
    PRIMARY KEY (idSolicitud, entrega, renglon)
);
CREATE TABLE IF NOT EXISTS regrep.SolicitudRutas (
    idSolicitud integer NOT NULL, entrega integer NOT NULL, ruta integer NOT NULL, orden integer NOT NULL,
    idVehiculo integer NOT NULL, idSalida integer,
    PRIMARY KEY (idSolicitud, entrega)
);

-- ---------------------------------------------------------------------------------------------
-- Addresses: SAT places and the warehouse delivery addresses
-- ---------------------------------------------------------------------------------------------
CREATE TABLE IF NOT EXISTS regrep.SatLugares (
    c_Estado citext NOT NULL, nombreEstado citext NOT NULL,
    c_Municipio citext NOT NULL, nombreMunicipio citext NOT NULL,
    c_CodigoPostal citext NOT NULL, c_Colonia citext NOT NULL, nombreColonia citext NOT NULL,
    PRIMARY KEY (c_CodigoPostal, c_Colonia)
);
CREATE TABLE IF NOT EXISTS regrep.Domicilios (
    idDomicilio bigserial PRIMARY KEY,
    idEmpresa citext NOT NULL, sucursal citext NOT NULL, usuario citext NOT NULL DEFAULT '',
    esCliente boolean NOT NULL DEFAULT false, esPersonalizado boolean NOT NULL DEFAULT true,
    versionSat citext NOT NULL DEFAULT '', pais citext NOT NULL DEFAULT 'MEX',
    estado citext NOT NULL, municipio citext NOT NULL, codigoPostal citext NOT NULL,
    esDomicilioConocido boolean NOT NULL DEFAULT false, idColonia citext NOT NULL DEFAULT '',
    calle citext NOT NULL DEFAULT '', numero citext NOT NULL DEFAULT '', sinNumero boolean NOT NULL DEFAULT false,
    numeroInterior citext NOT NULL DEFAULT '', sinNumeroInterior boolean NOT NULL DEFAULT false,
    idCliente integer NOT NULL DEFAULT -1, rfc citext NOT NULL DEFAULT '', externo boolean NOT NULL DEFAULT false,
    clavePk integer NOT NULL DEFAULT -1, nombre citext NOT NULL DEFAULT '', descripcion citext NOT NULL DEFAULT '',
    entreCalle citext NOT NULL DEFAULT '', entreCalleY citext NOT NULL DEFAULT '',
    latitud citext NOT NULL DEFAULT '', longitud citext NOT NULL DEFAULT '',
    fum timestamp NOT NULL DEFAULT now()
);

-- The items of a comma-separated list, blanks left out.
CREATE OR REPLACE FUNCTION regrep.lista(p text) RETURNS SETOF text LANGUAGE sql IMMUTABLE AS $$
    SELECT trim(x) FROM unnest(string_to_array(COALESCE(p, ''), ',')) x WHERE trim(x) <> ''
$$;

-- =============================================================================================
-- Trips
-- =============================================================================================
-- An invoice can go on a trip when it is the company's, waiting (PROCESO) and on no other live trip.
CREATE OR REPLACE FUNCTION regrep.facturaanadible(p_mov text, p_empresa text) RETURNS text LANGUAGE plpgsql AS $$
DECLARE v_estatus text; v_salida integer;
BEGIN
    SELECT F.Estatus_Reparto INTO v_estatus FROM facturas F WHERE F.Movimiento = p_mov AND F.Id_Empresa = p_empresa;
    IF NOT FOUND THEN RETURN 'La factura ' || p_mov || ' no existe en la empresa ' || p_empresa; END IF;
    IF v_estatus <> 'PROCESO' THEN RETURN 'La factura ' || p_mov || ' no está pendiente de entrega (' || v_estatus || ')'; END IF;
    SELECT S.idSalida INTO v_salida FROM regrep.SalidasFacturas S WHERE S.idMovimiento = p_mov AND S.estatus <> 'IMPOSIBLE' LIMIT 1;
    IF FOUND THEN RETURN 'La factura ' || p_mov || ' ya está en la salida ' || v_salida; END IF;
    RETURN NULL;
END $$;

CREATE OR REPLACE FUNCTION regrep.salidacreamanual(
    parcadempresa text, parcadsucursal text, parintempleado integer, parintvehiculo integer DEFAULT 0,
    parcadhorasalida text DEFAULT '', pardatfechasalida timestamp DEFAULT now(), pardatfechallegada timestamp DEFAULT now(),
    parcadfacturas text DEFAULT '', parcadusuario text DEFAULT '')
RETURNS TABLE (exito boolean, mensaje text, id text) LANGUAGE plpgsql AS $$
#variable_conflict use_column
DECLARE v_id integer; v_mov text; v_err text; v_n integer := 0;
BEGIN
    IF COALESCE(parcadsucursal, '') IN ('', '-01') THEN RETURN QUERY SELECT false, 'Seleccione la sucursal de la salida'::text, ''::text; RETURN; END IF;
    IF NOT EXISTS (SELECT 1 FROM Nom_Empleados E WHERE E.Id_Empleado = parintempleado) THEN
        RETURN QUERY SELECT false, ('El empleado ' || parintempleado || ' no existe')::text, ''::text; RETURN; END IF;
    IF COALESCE(parintvehiculo, 0) > 0 AND NOT EXISTS (SELECT 1 FROM ActFijos_Vehiculo V WHERE V.Id_Vehiculo = parintvehiculo) THEN
        RETURN QUERY SELECT false, ('El vehículo ' || parintvehiculo || ' no existe')::text, ''::text; RETURN; END IF;
    IF pardatfechallegada::date < pardatfechasalida::date THEN
        RETURN QUERY SELECT false, 'La fecha de regreso es anterior a la de salida'::text, ''::text; RETURN; END IF;
    FOR v_mov IN SELECT * FROM regrep.lista(parcadfacturas) LOOP
        v_err := regrep.facturaanadible(v_mov, parcadempresa);
        IF v_err IS NOT NULL THEN RETURN QUERY SELECT false, v_err, ''::text; RETURN; END IF;
    END LOOP;
    INSERT INTO regrep.Salidas (empresa, sucursal, idEmpleado, idVehiculo, fechaSalida, horaSalida, fechaLlegada, estatus, esVendedor, usuario, fum)
    VALUES (parcadempresa, parcadsucursal, parintempleado, COALESCE(parintvehiculo, 0), pardatfechasalida::date, COALESCE(parcadhorasalida, ''),
            pardatfechallegada::date, 'PROGRAMADA', COALESCE(parcadfacturas, '') <> '', COALESCE(parcadusuario, ''), now())
    RETURNING idSalida INTO v_id;
    FOR v_mov IN SELECT * FROM regrep.lista(parcadfacturas) LOOP
        INSERT INTO regrep.SalidasFacturas (idSalida, idMovimiento, estatus, usuario) VALUES (v_id, v_mov, 'PROGRAMADA', COALESCE(parcadusuario, ''));
        v_n := v_n + 1;
    END LOOP;
    RETURN QUERY SELECT true, ('Se creó la salida ' || v_id || CASE WHEN v_n > 0 THEN ' con ' || v_n || ' facturas' ELSE '' END)::text, v_id::text;
END $$;

CREATE OR REPLACE FUNCTION regrep.salidamodificamanual(
    parintidsalida integer, parintempleado integer DEFAULT -1, parintvehiculo integer DEFAULT -1,
    pardatfechasalida timestamp DEFAULT NULL, pardatfechallegada timestamp DEFAULT NULL,
    parcadhorasalida text DEFAULT NULL, parcadhorallegada text DEFAULT NULL,
    parnumkmprevio numeric DEFAULT NULL, parnumkmfinal numeric DEFAULT NULL,
    parbitanadefacturas boolean DEFAULT false, parcadfacturas text DEFAULT '', parcadusuario text DEFAULT '')
RETURNS TABLE (exito boolean, mensaje text, id text) LANGUAGE plpgsql AS $$
#variable_conflict use_column
DECLARE v_s regrep.Salidas%ROWTYPE; v_mov text; v_err text; v_n integer := 0;
BEGIN
    SELECT * INTO v_s FROM regrep.Salidas S WHERE S.idSalida = parintidsalida;
    IF NOT FOUND THEN RETURN QUERY SELECT false, ('La salida ' || parintidsalida || ' no existe')::text, ''::text; RETURN; END IF;
    IF v_s.estatus = 'CERRADA' THEN RETURN QUERY SELECT false, ('La salida ' || parintidsalida || ' está cerrada')::text, ''::text; RETURN; END IF;
    IF parbitanadefacturas THEN
        IF NOT EXISTS (SELECT 1 FROM regrep.lista(parcadfacturas)) THEN
            RETURN QUERY SELECT false, 'No se seleccionó ninguna factura'::text, ''::text; RETURN; END IF;
        FOR v_mov IN SELECT * FROM regrep.lista(parcadfacturas) LOOP
            v_err := regrep.facturaanadible(v_mov, v_s.empresa);
            IF v_err IS NOT NULL THEN RETURN QUERY SELECT false, v_err, ''::text; RETURN; END IF;
        END LOOP;
        FOR v_mov IN SELECT * FROM regrep.lista(parcadfacturas) LOOP
            DELETE FROM regrep.SalidasFacturas F WHERE F.idSalida = parintidsalida AND F.idMovimiento = v_mov;
            INSERT INTO regrep.SalidasFacturas (idSalida, idMovimiento, estatus, usuario) VALUES (parintidsalida, v_mov, 'PROGRAMADA', COALESCE(parcadusuario, ''));
            v_n := v_n + 1;
        END LOOP;
    END IF;
    UPDATE regrep.Salidas S SET
        idEmpleado = CASE WHEN COALESCE(parintempleado, 0) > 0 THEN parintempleado ELSE S.idEmpleado END,
        idVehiculo = CASE WHEN COALESCE(parintvehiculo, 0) > 0 THEN parintvehiculo ELSE S.idVehiculo END,
        fechaSalida = COALESCE(pardatfechasalida::date, S.fechaSalida), fechaLlegada = COALESCE(pardatfechallegada::date, S.fechaLlegada),
        horaSalida = COALESCE(parcadhorasalida, S.horaSalida), horaLlegada = COALESCE(parcadhorallegada, S.horaLlegada),
        kmPrevio = COALESCE(parnumkmprevio, S.kmPrevio), kmFinal = COALESCE(parnumkmfinal, S.kmFinal),
        usuario = COALESCE(parcadusuario, ''), fum = now()
    WHERE S.idSalida = parintidsalida;
    RETURN QUERY SELECT true, (CASE WHEN v_n > 0 THEN 'Se agregaron ' || v_n || ' facturas a la salida ' || parintidsalida
                               ELSE 'Se modificó la salida ' || parintidsalida END)::text, parintidsalida::text;
END $$;

CREATE OR REPLACE FUNCTION regrep.salidaeliminafactura(parintidsalida integer, parcadmovimiento text)
RETURNS TABLE (exito boolean, mensaje text, id text) LANGUAGE plpgsql AS $$
#variable_conflict use_column
DECLARE v_estatus text;
BEGIN
    SELECT S.estatus INTO v_estatus FROM regrep.Salidas S WHERE S.idSalida = parintidsalida;
    IF NOT FOUND THEN RETURN QUERY SELECT false, ('La salida ' || parintidsalida || ' no existe')::text, ''::text; RETURN; END IF;
    IF v_estatus <> 'PROGRAMADA' THEN
        RETURN QUERY SELECT false, ('La salida ' || parintidsalida || ' ya salió (' || v_estatus || '): no se pueden quitar facturas')::text, ''::text; RETURN; END IF;
    DELETE FROM regrep.SalidasFacturas F WHERE F.idSalida = parintidsalida AND F.idMovimiento = parcadmovimiento;
    IF NOT FOUND THEN RETURN QUERY SELECT false, ('La factura ' || parcadmovimiento || ' no está en la salida')::text, ''::text; RETURN; END IF;
    DELETE FROM regrep.SalidasFacturasArticulos A WHERE A.idSalida = parintidsalida AND A.idMovimiento = parcadmovimiento;
    RETURN QUERY SELECT true, ('Se quitó la factura ' || parcadmovimiento || ' de la salida ' || parintidsalida)::text, parintidsalida::text;
END $$;

CREATE OR REPLACE FUNCTION regrep.salidaregistrasalida(parintidsalida integer, parcadhora text DEFAULT '', parnumkm numeric DEFAULT 0, parcadusuario text DEFAULT '')
RETURNS TABLE (exito boolean, mensaje text, id text) LANGUAGE plpgsql AS $$
#variable_conflict use_column
DECLARE v_estatus text;
BEGIN
    SELECT S.estatus INTO v_estatus FROM regrep.Salidas S WHERE S.idSalida = parintidsalida;
    IF NOT FOUND THEN RETURN QUERY SELECT false, ('La salida ' || parintidsalida || ' no existe')::text, ''::text; RETURN; END IF;
    IF v_estatus <> 'PROGRAMADA' THEN
        RETURN QUERY SELECT false, ('La salida ' || parintidsalida || ' ya está ' || v_estatus)::text, ''::text; RETURN; END IF;
    IF NOT EXISTS (SELECT 1 FROM regrep.SalidasFacturas F WHERE F.idSalida = parintidsalida) THEN
        RETURN QUERY SELECT false, ('La salida ' || parintidsalida || ' no tiene facturas')::text, ''::text; RETURN; END IF;
    IF COALESCE(parnumkm, 0) < 0 THEN RETURN QUERY SELECT false, 'El kilometraje de salida no puede ser negativo'::text, ''::text; RETURN; END IF;
    UPDATE regrep.Salidas S SET estatus = 'EN RUTA', horaSalida = COALESCE(NULLIF(parcadhora, ''), S.horaSalida), kmPrevio = COALESCE(parnumkm, 0),
        fechaHoraSalidaReal = now(), usuario = COALESCE(parcadusuario, ''), fum = now()
    WHERE S.idSalida = parintidsalida;
    UPDATE facturas F SET Estatus_Reparto = 'TRANSITO'
    WHERE F.Movimiento IN (SELECT X.idMovimiento FROM regrep.SalidasFacturas X WHERE X.idSalida = parintidsalida AND X.estatus = 'PROGRAMADA');
    RETURN QUERY SELECT true, ('Se registró la salida ' || parintidsalida)::text, parintidsalida::text;
END $$;

CREATE OR REPLACE FUNCTION regrep.salidaregistraretorno(parintidsalida integer, parcadhora text DEFAULT '', parnumkm numeric DEFAULT 0, parcadusuario text DEFAULT '')
RETURNS TABLE (exito boolean, mensaje text, id text) LANGUAGE plpgsql AS $$
#variable_conflict use_column
DECLARE v_estatus text; v_km numeric;
BEGIN
    SELECT S.estatus, S.kmPrevio INTO v_estatus, v_km FROM regrep.Salidas S WHERE S.idSalida = parintidsalida;
    IF NOT FOUND THEN RETURN QUERY SELECT false, ('La salida ' || parintidsalida || ' no existe')::text, ''::text; RETURN; END IF;
    IF v_estatus <> 'EN RUTA' THEN
        RETURN QUERY SELECT false, ('La salida ' || parintidsalida || ' no está en ruta (' || v_estatus || ')')::text, ''::text; RETURN; END IF;
    IF COALESCE(parnumkm, 0) < v_km THEN
        RETURN QUERY SELECT false, ('El kilometraje al regresar (' || COALESCE(parnumkm, 0) || ') es menor al de salida (' || v_km || ')')::text, ''::text; RETURN; END IF;
    UPDATE regrep.Salidas S SET estatus = 'CERRADA', horaLlegada = COALESCE(NULLIF(parcadhora, ''), S.horaLlegada), kmFinal = parnumkm,
        fechaLlegada = current_date, fechaHoraRetornoReal = now(), usuario = COALESCE(parcadusuario, ''), fum = now()
    WHERE S.idSalida = parintidsalida;
    UPDATE regrep.SalidasFacturas F SET estatus = 'ENTREGADA', fum = now() WHERE F.idSalida = parintidsalida AND F.estatus = 'PROGRAMADA';
    UPDATE facturas F SET Estatus_Reparto = 'ENTREGADA', iCliente = 1, Fecha_Entrega = now()
    WHERE F.Movimiento IN (SELECT X.idMovimiento FROM regrep.SalidasFacturas X WHERE X.idSalida = parintidsalida AND X.estatus = 'ENTREGADA');
    UPDATE facturas F SET Estatus_Reparto = 'PROCESO'
    WHERE F.Movimiento IN (SELECT X.idMovimiento FROM regrep.SalidasFacturas X WHERE X.idSalida = parintidsalida AND X.estatus = 'IMPOSIBLE');
    RETURN QUERY SELECT true, ('Se registró el retorno de la salida ' || parintidsalida)::text, parintidsalida::text;
END $$;

CREATE OR REPLACE FUNCTION regrep.salidareabre(parintidsalida integer, parcadusuario text DEFAULT '')
RETURNS TABLE (exito boolean, mensaje text, id text) LANGUAGE plpgsql AS $$
#variable_conflict use_column
DECLARE v_estatus text;
BEGIN
    SELECT S.estatus INTO v_estatus FROM regrep.Salidas S WHERE S.idSalida = parintidsalida;
    IF NOT FOUND THEN RETURN QUERY SELECT false, ('La salida ' || parintidsalida || ' no existe')::text, ''::text; RETURN; END IF;
    IF v_estatus <> 'CERRADA' THEN
        RETURN QUERY SELECT false, ('Sólo se reabre una salida cerrada; la ' || parintidsalida || ' está ' || v_estatus)::text, ''::text; RETURN; END IF;
    UPDATE regrep.Salidas S SET estatus = 'EN RUTA', usuario = COALESCE(parcadusuario, ''), fum = now() WHERE S.idSalida = parintidsalida;
    RETURN QUERY SELECT true, ('Se reabrió la salida ' || parintidsalida)::text, parintidsalida::text;
END $$;

-- parcadestatus IMPOSIBLE with parcadmotivo, or '' to record the late-delivery reason parintidmotivo.
CREATE OR REPLACE FUNCTION regrep.salidafacturaestatus(parintidsalida integer, parcadmovimiento text, parcadestatus text DEFAULT '',
    parintidmotivo integer DEFAULT 0, parcadmotivo text DEFAULT '', parcadusuario text DEFAULT '')
RETURNS TABLE (exito boolean, mensaje text, id text) LANGUAGE plpgsql AS $$
#variable_conflict use_column
DECLARE v_estatus text;
BEGIN
    SELECT S.estatus INTO v_estatus FROM regrep.Salidas S WHERE S.idSalida = parintidsalida;
    IF NOT FOUND THEN RETURN QUERY SELECT false, ('La salida ' || parintidsalida || ' no existe')::text, ''::text; RETURN; END IF;
    IF NOT EXISTS (SELECT 1 FROM regrep.SalidasFacturas F WHERE F.idSalida = parintidsalida AND F.idMovimiento = parcadmovimiento) THEN
        RETURN QUERY SELECT false, ('La factura ' || parcadmovimiento || ' no está en la salida')::text, ''::text; RETURN; END IF;
    IF parcadestatus = 'IMPOSIBLE' THEN
        IF v_estatus = 'CERRADA' THEN RETURN QUERY SELECT false, ('La salida ' || parintidsalida || ' está cerrada')::text, ''::text; RETURN; END IF;
        UPDATE regrep.SalidasFacturas F SET estatus = 'IMPOSIBLE', motivo = parcadmotivo, usuario = COALESCE(parcadusuario, ''), fum = now()
        WHERE F.idSalida = parintidsalida AND F.idMovimiento = parcadmovimiento;
        RETURN QUERY SELECT true, ('La factura ' || parcadmovimiento || ' se marcó imposible de entregar')::text, parintidsalida::text;
    ELSE
        IF NOT EXISTS (SELECT 1 FROM regrep.MotivosEntregaUrgente M WHERE M.id = parintidmotivo AND M.activo) THEN
            RETURN QUERY SELECT false, ('El motivo ' || parintidmotivo || ' no existe o está inactivo')::text, ''::text; RETURN; END IF;
        UPDATE regrep.SalidasFacturas F SET idMotivoRetraso = parintidmotivo, usuario = COALESCE(parcadusuario, ''), fum = now()
        WHERE F.idSalida = parintidsalida AND F.idMovimiento = parcadmovimiento;
        RETURN QUERY SELECT true, ('Se registró el motivo de retraso de la factura ' || parcadmovimiento)::text, parintidsalida::text;
    END IF;
END $$;

CREATE OR REPLACE FUNCTION regrep.salidafacturaarticulosguarda(parintidsalida integer, parcadmovimiento text, parcadrenglones text,
    parcadcantidades text, parcadusuario text DEFAULT '')
RETURNS TABLE (exito boolean, mensaje text, id text) LANGUAGE plpgsql AS $$
#variable_conflict use_column
DECLARE r text[] := string_to_array(parcadrenglones, ','); c text[] := string_to_array(parcadcantidades, ','); i integer; v_disp numeric;
BEGIN
    FOR i IN 1 .. COALESCE(array_length(r, 1), 0) LOOP
        SELECT D.Cantidad INTO v_disp FROM facturasdet D WHERE D.Movimiento = parcadmovimiento AND D.Renglon = r[i]::integer;
        IF c[i]::numeric < 0 OR c[i]::numeric > v_disp THEN
            RETURN QUERY SELECT false, ('La cantidad del renglón ' || r[i] || ' debe estar entre 0 y ' || v_disp)::text, ''::text; RETURN; END IF;
    END LOOP;
    DELETE FROM regrep.SalidasFacturasArticulos A WHERE A.idSalida = parintidsalida AND A.idMovimiento = parcadmovimiento;
    INSERT INTO regrep.SalidasFacturasArticulos (idSalida, idMovimiento, renglon, cantidadProgramada)
    SELECT parintidsalida, parcadmovimiento, r[i]::integer, c[i]::numeric FROM generate_series(1, COALESCE(array_length(r, 1), 0)) i;
    RETURN QUERY SELECT true, 'Se guardó la entrega parcial'::text, parintidsalida::text;
END $$;

-- =============================================================================================
-- Optimisation requests and routes
-- =============================================================================================
-- A new request takes the branch's invoices waiting for delivery (PROCESO, delivered by the
-- company, on no delivery order, trip or other live request) dated up to the departure day.
CREATE OR REPLACE FUNCTION regrep.solicitudoptimizacioncrea(parcadempresa text, parcadsucursal text, pardatfechasalida timestamp,
    parcadhorasalida text, parcadusuario text DEFAULT '')
RETURNS TABLE (exito boolean, mensaje text, id text) LANGUAGE plpgsql AS $$
#variable_conflict use_column
DECLARE v_id integer; v_n integer;
BEGIN
    IF EXISTS (SELECT 1 FROM regrep.SolicitudesOptimizacion S WHERE S.empresa = parcadempresa AND S.sucursal = parcadsucursal
               AND S.fechaSalida = pardatfechasalida::date AND S.estatus <> 'RECHAZADA') THEN
        RETURN QUERY SELECT false, ('Ya existe una solicitud de ' || parcadsucursal || ' para el ' || to_char(pardatfechasalida, 'DD/MM/YYYY'))::text, ''::text; RETURN; END IF;
    CREATE TEMP TABLE IF NOT EXISTS tmp_solfact (mov citext) ON COMMIT DROP;
    DELETE FROM tmp_solfact;
    INSERT INTO tmp_solfact
    SELECT F.Movimiento FROM facturas F
    WHERE F.Id_Empresa = parcadempresa AND F.Id_Sucursal = parcadsucursal AND F.Estatus_Reparto = 'PROCESO' AND F.iTipoEntrega = 2
      AND COALESCE(F.OrdenReparto, '') = '' AND F.Fecha < pardatfechasalida::date + 1
      AND NOT EXISTS (SELECT 1 FROM regrep.SalidasFacturas X WHERE X.idMovimiento = F.Movimiento AND X.estatus <> 'IMPOSIBLE')
      AND NOT EXISTS (SELECT 1 FROM regrep.SolicitudFacturas Q JOIN regrep.SolicitudesOptimizacion O ON O.idSolicitud = Q.idSolicitud
                      WHERE Q.idMovimiento = F.Movimiento AND O.estatus <> 'RECHAZADA' AND NOT O.aceptada);
    SELECT count(*) INTO v_n FROM tmp_solfact;
    IF v_n = 0 THEN
        RETURN QUERY SELECT false, ('No hay facturas pendientes de entrega en ' || parcadsucursal)::text, ''::text; RETURN; END IF;
    INSERT INTO regrep.SolicitudesOptimizacion (empresa, sucursal, fechaSalida, horaSalida, usuario)
    VALUES (parcadempresa, parcadsucursal, pardatfechasalida::date, parcadhorasalida, COALESCE(parcadusuario, ''))
    RETURNING idSolicitud INTO v_id;
    INSERT INTO regrep.SolicitudFacturas (idSolicitud, entrega, idMovimiento)
    SELECT v_id, row_number() OVER (ORDER BY T.mov), T.mov FROM tmp_solfact T;
    RETURN QUERY SELECT true, ('Se creó la solicitud ' || v_id || ' con ' || v_n || ' facturas')::text, v_id::text;
END $$;

CREATE OR REPLACE FUNCTION regrep.solicitudaceptarechaza(parintidsolicitud integer, parbitautorizada boolean, parbitrechazada boolean, parcadusuario text DEFAULT '')
RETURNS TABLE (exito boolean, mensaje text, id text) LANGUAGE plpgsql AS $$
#variable_conflict use_column
DECLARE v_estatus text;
BEGIN
    IF parbitautorizada = parbitrechazada THEN
        RETURN QUERY SELECT false, 'Indique si se autoriza o se rechaza la solicitud'::text, ''::text; RETURN; END IF;
    SELECT S.estatus INTO v_estatus FROM regrep.SolicitudesOptimizacion S WHERE S.idSolicitud = parintidsolicitud;
    IF NOT FOUND THEN RETURN QUERY SELECT false, ('La solicitud ' || parintidsolicitud || ' no existe')::text, ''::text; RETURN; END IF;
    IF v_estatus <> 'PENDIENTE' THEN
        RETURN QUERY SELECT false, ('La solicitud ' || parintidsolicitud || ' ya está ' || v_estatus)::text, ''::text; RETURN; END IF;
    UPDATE regrep.SolicitudesOptimizacion S SET estatus = CASE WHEN parbitautorizada THEN 'AUTORIZADA' ELSE 'RECHAZADA' END,
        usuarioAutoriza = parcadusuario, fumAutoriza = now()
    WHERE S.idSolicitud = parintidsolicitud;
    RETURN QUERY SELECT true, ('La solicitud ' || parintidsolicitud || CASE WHEN parbitautorizada THEN ' se autorizó' ELSE ' se rechazó' END)::text,
        parintidsolicitud::text;
END $$;

CREATE OR REPLACE FUNCTION regrep.solicituddiariaconfiguracionactualiza(parintidsolicitud integer, parintentrega integer, parintservice integer,
    parintsetup integer, parbitentregaparcial boolean, parcadskills text DEFAULT '', parcadrenglones text DEFAULT '',
    parcadcantidades text DEFAULT '', parcadusuario text DEFAULT '')
RETURNS TABLE (exito boolean, mensaje text, id text) LANGUAGE plpgsql AS $$
#variable_conflict use_column
DECLARE r text[] := string_to_array(parcadrenglones, ','); c text[] := string_to_array(parcadcantidades, ','); i integer;
        v_mov text; v_disp numeric; v_aceptada boolean;
BEGIN
    SELECT Q.idMovimiento, O.aceptada INTO v_mov, v_aceptada FROM regrep.SolicitudFacturas Q
    JOIN regrep.SolicitudesOptimizacion O ON O.idSolicitud = Q.idSolicitud WHERE Q.idSolicitud = parintidsolicitud AND Q.entrega = parintentrega;
    IF NOT FOUND THEN RETURN QUERY SELECT false, ('La entrega ' || parintentrega || ' no existe en la solicitud')::text, ''::text; RETURN; END IF;
    IF v_aceptada THEN RETURN QUERY SELECT false, 'La solicitud ya se convirtió en salidas'::text, ''::text; RETURN; END IF;
    FOR i IN 1 .. COALESCE(array_length(r, 1), 0) LOOP
        SELECT D.Cantidad INTO v_disp FROM facturasdet D WHERE D.Movimiento = v_mov AND D.Renglon = r[i]::integer;
        IF c[i]::numeric < 0 OR c[i]::numeric > v_disp THEN
            RETURN QUERY SELECT false, ('La cantidad programada del renglón ' || r[i] || ' debe estar entre 0 y ' || v_disp)::text, ''::text; RETURN; END IF;
    END LOOP;
    UPDATE regrep.SolicitudFacturas Q SET service = parintservice, setup = parintsetup, esEntregaParcial = parbitentregaparcial
    WHERE Q.idSolicitud = parintidsolicitud AND Q.entrega = parintentrega;
    DELETE FROM regrep.SolicitudFacturaSkills K WHERE K.idSolicitud = parintidsolicitud AND K.entrega = parintentrega;
    INSERT INTO regrep.SolicitudFacturaSkills (idSolicitud, entrega, renglon, activo)
    SELECT parintidsolicitud, parintentrega, x::integer, true FROM regrep.lista(parcadskills) x;
    DELETE FROM regrep.SolicitudFacturaArticulos A WHERE A.idSolicitud = parintidsolicitud AND A.entrega = parintentrega;
    INSERT INTO regrep.SolicitudFacturaArticulos (idSolicitud, entrega, renglon, cantidadProgramada)
    SELECT parintidsolicitud, parintentrega, r[i]::integer, c[i]::numeric FROM generate_series(1, COALESCE(array_length(r, 1), 0)) i;
    RETURN QUERY SELECT true, ('Se guardó la configuración de la entrega ' || parintentrega)::text, parintidsolicitud::text;
END $$;

-- The routes: each invoice goes, in turn, to the branch's delivery vehicle with the fewest
-- invoices so far among those with every skill the invoice needs.
CREATE OR REPLACE FUNCTION regrep.solicitudcalcularutas(parintidsolicitud integer, parcadusuario text DEFAULT '')
RETURNS TABLE (exito boolean, mensaje text, id text) LANGUAGE plpgsql AS $$
#variable_conflict use_column
DECLARE v_s regrep.SolicitudesOptimizacion%ROWTYPE; v_e record; v_veh integer; v_rutas integer;
BEGIN
    SELECT * INTO v_s FROM regrep.SolicitudesOptimizacion S WHERE S.idSolicitud = parintidsolicitud;
    IF NOT FOUND THEN RETURN QUERY SELECT false, ('La solicitud ' || parintidsolicitud || ' no existe')::text, ''::text; RETURN; END IF;
    IF v_s.estatus <> 'AUTORIZADA' THEN
        RETURN QUERY SELECT false, ('La solicitud ' || parintidsolicitud || ' no está autorizada (' || v_s.estatus || ')')::text, ''::text; RETURN; END IF;
    IF EXISTS (SELECT 1 FROM regrep.SolicitudRutas R WHERE R.idSolicitud = parintidsolicitud AND R.idSalida IS NOT NULL) THEN
        RETURN QUERY SELECT false, 'Las rutas de esta solicitud ya tienen salidas'::text, ''::text; RETURN; END IF;
    CREATE TEMP TABLE IF NOT EXISTS tmp_veh (idv integer, ruta integer, n integer) ON COMMIT DROP;
    DELETE FROM tmp_veh;
    INSERT INTO tmp_veh SELECT V.Id_Vehiculo, row_number() OVER (ORDER BY V.Id_Vehiculo), 0 FROM ActFijos_Vehiculo V
    JOIN regrep.VehiculoReparto R ON R.id_vehiculo = V.Id_Vehiculo WHERE R.esVehiculoReparto AND R.idDomicilio = v_s.sucursal;
    IF NOT EXISTS (SELECT 1 FROM tmp_veh) THEN
        RETURN QUERY SELECT false, ('La sucursal ' || v_s.sucursal || ' no tiene vehículos de reparto')::text, ''::text; RETURN; END IF;
    DELETE FROM regrep.SolicitudRutas R WHERE R.idSolicitud = parintidsolicitud;
    FOR v_e IN SELECT Q.entrega, Q.idMovimiento FROM regrep.SolicitudFacturas Q WHERE Q.idSolicitud = parintidsolicitud ORDER BY Q.entrega LOOP
        SELECT T.idv INTO v_veh FROM tmp_veh T
        WHERE NOT EXISTS (SELECT 1 FROM regrep.SolicitudFacturaSkills K WHERE K.idSolicitud = parintidsolicitud AND K.entrega = v_e.entrega AND K.activo
                          AND NOT EXISTS (SELECT 1 FROM regrep.VehiculoSkills VS WHERE VS.tipo = 'P' AND VS.id_vehiculo = T.idv AND VS.renglon = K.renglon AND VS.activo))
        ORDER BY T.n, T.ruta LIMIT 1;
        IF v_veh IS NULL THEN
            RETURN QUERY SELECT false, ('Ningún vehículo de ' || v_s.sucursal || ' tiene las necesidades de la factura ' || v_e.idMovimiento)::text, ''::text; RETURN; END IF;
        UPDATE tmp_veh T SET n = T.n + 1 WHERE T.idv = v_veh;
        INSERT INTO regrep.SolicitudRutas (idSolicitud, entrega, ruta, orden, idVehiculo)
        SELECT parintidsolicitud, v_e.entrega, T.ruta, T.n, v_veh FROM tmp_veh T WHERE T.idv = v_veh;
    END LOOP;
    UPDATE regrep.SolicitudesOptimizacion S SET optimizada = true WHERE S.idSolicitud = parintidsolicitud;
    SELECT count(DISTINCT R.ruta) INTO v_rutas FROM regrep.SolicitudRutas R WHERE R.idSolicitud = parintidsolicitud;
    RETURN QUERY SELECT true, ('Se calcularon ' || v_rutas || ' rutas para la solicitud ' || parintidsolicitud)::text, parintidsolicitud::text;
END $$;

CREATE OR REPLACE FUNCTION regrep.solicitudrutacreasalida(parintidsolicitud integer, parintruta integer, parintempleado integer, parcadusuario text DEFAULT '')
RETURNS TABLE (exito boolean, mensaje text, id text) LANGUAGE plpgsql AS $$
#variable_conflict use_column
DECLARE v_s regrep.SolicitudesOptimizacion%ROWTYPE; v_veh integer; v_id integer; v_n integer;
BEGIN
    SELECT * INTO v_s FROM regrep.SolicitudesOptimizacion S WHERE S.idSolicitud = parintidsolicitud;
    IF NOT FOUND THEN RETURN QUERY SELECT false, ('La solicitud ' || parintidsolicitud || ' no existe')::text, ''::text; RETURN; END IF;
    SELECT R.idVehiculo INTO v_veh FROM regrep.SolicitudRutas R WHERE R.idSolicitud = parintidsolicitud AND R.ruta = parintruta AND R.idSalida IS NULL LIMIT 1;
    IF NOT FOUND THEN RETURN QUERY SELECT false, ('La ruta ' || parintruta || ' no existe o ya tiene salida')::text, ''::text; RETURN; END IF;
    IF NOT EXISTS (SELECT 1 FROM Nom_Empleados E WHERE E.Id_Empleado = parintempleado) THEN
        RETURN QUERY SELECT false, ('El empleado ' || parintempleado || ' no existe')::text, ''::text; RETURN; END IF;
    INSERT INTO regrep.Salidas (empresa, sucursal, idEmpleado, idVehiculo, fechaSalida, horaSalida, fechaLlegada, estatus, idSolicitud, usuario)
    VALUES (v_s.empresa, v_s.sucursal, parintempleado, v_veh, v_s.fechaSalida, v_s.horaSalida, v_s.fechaSalida, 'PROGRAMADA', parintidsolicitud, COALESCE(parcadusuario, ''))
    RETURNING idSalida INTO v_id;
    INSERT INTO regrep.SalidasFacturas (idSalida, idMovimiento, estatus, usuario)
    SELECT v_id, Q.idMovimiento, 'PROGRAMADA', COALESCE(parcadusuario, '') FROM regrep.SolicitudRutas R
    JOIN regrep.SolicitudFacturas Q ON Q.idSolicitud = R.idSolicitud AND Q.entrega = R.entrega
    WHERE R.idSolicitud = parintidsolicitud AND R.ruta = parintruta;
    GET DIAGNOSTICS v_n = ROW_COUNT;
    INSERT INTO regrep.SalidasFacturasArticulos (idSalida, idMovimiento, renglon, cantidadProgramada)
    SELECT v_id, Q.idMovimiento, A.renglon, A.cantidadProgramada FROM regrep.SolicitudRutas R
    JOIN regrep.SolicitudFacturas Q ON Q.idSolicitud = R.idSolicitud AND Q.entrega = R.entrega AND Q.esEntregaParcial
    JOIN regrep.SolicitudFacturaArticulos A ON A.idSolicitud = Q.idSolicitud AND A.entrega = Q.entrega
    WHERE R.idSolicitud = parintidsolicitud AND R.ruta = parintruta;
    UPDATE regrep.SolicitudRutas R SET idSalida = v_id WHERE R.idSolicitud = parintidsolicitud AND R.ruta = parintruta;
    UPDATE regrep.SolicitudesOptimizacion S SET aceptada = NOT EXISTS (SELECT 1 FROM regrep.SolicitudRutas R WHERE R.idSolicitud = parintidsolicitud AND R.idSalida IS NULL)
    WHERE S.idSolicitud = parintidsolicitud;
    RETURN QUERY SELECT true, ('Se creó la salida ' || v_id || ' con ' || v_n || ' facturas')::text, v_id::text;
END $$;

-- =============================================================================================
-- Settings
-- =============================================================================================
CREATE OR REPLACE FUNCTION regrep.medidaguarda(parintrenglon integer, parcadnombre text, parcaddescripcion text DEFAULT '',
    parbitincluirsiempre boolean DEFAULT false, parbitpuedeconversion boolean DEFAULT false, parcadusuario text DEFAULT '')
RETURNS TABLE (exito boolean, mensaje text, id text) LANGUAGE plpgsql AS $$
#variable_conflict use_column
DECLARE v_id integer;
BEGIN
    IF COALESCE(trim(parcadnombre), '') = '' THEN RETURN QUERY SELECT false, 'Capture el nombre de la medida'::text, ''::text; RETURN; END IF;
    IF EXISTS (SELECT 1 FROM regrep.Medidas M WHERE M.nombre = trim(parcadnombre)::citext AND NOT M.eliminado AND M.renglon <> parintrenglon) THEN
        RETURN QUERY SELECT false, ('Ya existe la medida ' || parcadnombre)::text, ''::text; RETURN; END IF;
    IF parintrenglon <= 0 THEN
        INSERT INTO regrep.Medidas (nombre, descripcion, incluirSiempre, puedeConversion, usuario)
        VALUES (trim(parcadnombre), COALESCE(parcaddescripcion, ''), parbitincluirsiempre, parbitpuedeconversion, COALESCE(parcadusuario, '')) RETURNING renglon INTO v_id;
        RETURN QUERY SELECT true, ('Se agregó la medida ' || parcadnombre)::text, v_id::text; RETURN;
    END IF;
    IF EXISTS (SELECT 1 FROM regrep.Medidas M WHERE M.renglon = parintrenglon AND NOT M.modificable) THEN
        RETURN QUERY SELECT false, ('La medida ' || parcadnombre || ' no es modificable')::text, ''::text; RETURN; END IF;
    UPDATE regrep.Medidas M SET nombre = trim(parcadnombre), descripcion = COALESCE(parcaddescripcion, ''), incluirSiempre = parbitincluirsiempre,
        puedeConversion = parbitpuedeconversion, usuario = COALESCE(parcadusuario, ''), fum = now() WHERE M.renglon = parintrenglon;
    RETURN QUERY SELECT true, ('Se modificó la medida ' || parcadnombre)::text, parintrenglon::text;
END $$;

CREATE OR REPLACE FUNCTION regrep.skillguarda(parintrenglon integer, parcadnombre text, parcaddescripcion text DEFAULT '', parcadusuario text DEFAULT '')
RETURNS TABLE (exito boolean, mensaje text, id text) LANGUAGE plpgsql AS $$
#variable_conflict use_column
DECLARE v_id integer;
BEGIN
    IF COALESCE(trim(parcadnombre), '') = '' THEN RETURN QUERY SELECT false, 'Capture el nombre de la habilidad'::text, ''::text; RETURN; END IF;
    IF EXISTS (SELECT 1 FROM regrep.Skills K WHERE K.nombre = trim(parcadnombre)::citext AND NOT K.eliminado AND K.renglon <> parintrenglon) THEN
        RETURN QUERY SELECT false, ('Ya existe la habilidad ' || parcadnombre)::text, ''::text; RETURN; END IF;
    IF parintrenglon <= 0 THEN
        INSERT INTO regrep.Skills (nombre, descripcion, usuario) VALUES (trim(parcadnombre), COALESCE(parcaddescripcion, ''), COALESCE(parcadusuario, ''))
        RETURNING renglon INTO v_id;
        RETURN QUERY SELECT true, ('Se agregó la habilidad ' || parcadnombre)::text, v_id::text; RETURN;
    END IF;
    UPDATE regrep.Skills K SET nombre = trim(parcadnombre), descripcion = COALESCE(parcaddescripcion, ''), usuario = COALESCE(parcadusuario, ''), fum = now()
    WHERE K.renglon = parintrenglon;
    RETURN QUERY SELECT true, ('Se modificó la habilidad ' || parcadnombre)::text, parintrenglon::text;
END $$;

-- parcadtipo MEDIDA or SKILL; parcadaccion ACTIVAR, DESACTIVAR or ELIMINAR.
CREATE OR REPLACE FUNCTION regrep.skillmedidaestatus(parcadtipo text, parintrenglon integer, parcadaccion text, parcadusuario text DEFAULT '')
RETURNS TABLE (exito boolean, mensaje text, id text) LANGUAGE plpgsql AS $$
#variable_conflict use_column
DECLARE v_nombre text; v_siempre boolean := false;
BEGIN
    IF parcadtipo = 'MEDIDA' THEN
        SELECT M.nombre, M.incluirSiempre INTO v_nombre, v_siempre FROM regrep.Medidas M WHERE M.renglon = parintrenglon AND NOT M.eliminado;
    ELSE
        SELECT K.nombre INTO v_nombre FROM regrep.Skills K WHERE K.renglon = parintrenglon AND NOT K.eliminado;
    END IF;
    IF v_nombre IS NULL THEN RETURN QUERY SELECT false, ('El registro ' || parintrenglon || ' no existe')::text, ''::text; RETURN; END IF;
    IF parcadaccion <> 'ACTIVAR' AND v_siempre THEN
        RETURN QUERY SELECT false, ('La medida ' || v_nombre || ' se incluye siempre: no se puede desactivar ni eliminar')::text, ''::text; RETURN; END IF;
    IF parcadtipo = 'MEDIDA' THEN
        UPDATE regrep.Medidas M SET activo = (parcadaccion = 'ACTIVAR'), eliminado = (parcadaccion = 'ELIMINAR'), usuario = COALESCE(parcadusuario, ''), fum = now()
        WHERE M.renglon = parintrenglon;
    ELSE
        UPDATE regrep.Skills K SET activo = (parcadaccion = 'ACTIVAR'), eliminado = (parcadaccion = 'ELIMINAR'), usuario = COALESCE(parcadusuario, ''), fum = now()
        WHERE K.renglon = parintrenglon;
    END IF;
    RETURN QUERY SELECT true, (v_nombre || CASE parcadaccion WHEN 'ACTIVAR' THEN ' activado' WHEN 'DESACTIVAR' THEN ' desactivado' ELSE ' eliminado' END)::text,
        parintrenglon::text;
END $$;

CREATE OR REPLACE FUNCTION regrep.periodosentregaguarda(parcadempresa text, parcadsucursales text, parcadhoras text, parcadusuario text DEFAULT '')
RETURNS TABLE (exito boolean, mensaje text, id text) LANGUAGE plpgsql AS $$
#variable_conflict use_column
DECLARE s text[] := string_to_array(parcadsucursales, ','); h text[] := string_to_array(parcadhoras, ','); i integer;
BEGIN
    FOR i IN 1 .. COALESCE(array_length(s, 1), 0) LOOP
        IF h[i]::integer < 0 THEN
            RETURN QUERY SELECT false, ('Las horas de ' || s[i] || ' no pueden ser negativas')::text, ''::text; RETURN; END IF;
    END LOOP;
    FOR i IN 1 .. COALESCE(array_length(s, 1), 0) LOOP
        INSERT INTO regrep.PeriodosEntrega AS P (id_empresa, id_sucursal, cantidadHoras, usuario, fum)
        VALUES (parcadempresa, s[i], h[i]::integer, COALESCE(parcadusuario, ''), now())
        ON CONFLICT (id_empresa, id_sucursal) DO UPDATE SET cantidadHoras = EXCLUDED.cantidadHoras, usuario = EXCLUDED.usuario, fum = now()
        WHERE P.cantidadHoras <> EXCLUDED.cantidadHoras;
    END LOOP;
    RETURN QUERY SELECT true, 'Se guardaron los períodos de entrega'::text, parcadempresa::text;
END $$;

CREATE OR REPLACE FUNCTION regrep.motivoentregaguarda(parintid integer, parcaddescripcion text, parbitactivo boolean DEFAULT true, parcadusuario text DEFAULT '')
RETURNS TABLE (exito boolean, mensaje text, id text) LANGUAGE plpgsql AS $$
#variable_conflict use_column
DECLARE v_id integer;
BEGIN
    IF COALESCE(trim(parcaddescripcion), '') = '' THEN RETURN QUERY SELECT false, 'Capture la descripción del motivo'::text, ''::text; RETURN; END IF;
    IF parintid <= 0 THEN
        INSERT INTO regrep.MotivosEntregaUrgente (descripcion, activo, usuario) VALUES (trim(parcaddescripcion), parbitactivo, COALESCE(parcadusuario, ''))
        RETURNING regrep.MotivosEntregaUrgente.id INTO v_id;
        RETURN QUERY SELECT true, ('Se agregó el motivo ' || parcaddescripcion)::text, v_id::text; RETURN;
    END IF;
    UPDATE regrep.MotivosEntregaUrgente M SET descripcion = trim(parcaddescripcion), activo = parbitactivo, usuario = COALESCE(parcadusuario, ''), fum = now()
    WHERE M.id = parintid;
    IF NOT FOUND THEN RETURN QUERY SELECT false, ('El motivo ' || parintid || ' no existe')::text, ''::text; RETURN; END IF;
    RETURN QUERY SELECT true, ('Se guardó el motivo ' || parcaddescripcion)::text, parintid::text;
END $$;

-- =============================================================================================
-- Vehicles
-- =============================================================================================
-- Skills (active renglones, "1,3") and measures ("renglon:valor,...") of a vehicle.
CREATE OR REPLACE FUNCTION regrep.vehiculoskillsmedidas(p_tipo text, p_id integer, p_skills text, p_medidas text, p_usuario text) RETURNS void LANGUAGE plpgsql AS $$
BEGIN
    DELETE FROM regrep.VehiculoSkills WHERE tipo = p_tipo AND id_vehiculo = p_id;
    INSERT INTO regrep.VehiculoSkills (tipo, id_vehiculo, renglon, activo, usuario) SELECT p_tipo, p_id, x::integer, true, p_usuario FROM regrep.lista(p_skills) x;
    DELETE FROM regrep.VehiculoMedidas WHERE tipo = p_tipo AND id_vehiculo = p_id;
    INSERT INTO regrep.VehiculoMedidas (tipo, id_vehiculo, renglon, valorMaximo, usuario)
    SELECT p_tipo, p_id, split_part(x, ':', 1)::integer, split_part(x, ':', 2)::numeric, p_usuario FROM regrep.lista(p_medidas) x
    WHERE split_part(x, ':', 2)::numeric <> 0;
END $$;

CREATE OR REPLACE FUNCTION regrep.vehiculoactualiza(parintidvehiculo integer, parbitesvehiculoreparto boolean, parcadiddomicilio text,
    parnumrendimiento numeric, parcadskills text DEFAULT '', parcadmedidas text DEFAULT '', parcadhorarios text DEFAULT '', parcadusuario text DEFAULT '')
RETURNS TABLE (exito boolean, mensaje text, id text) LANGUAGE plpgsql AS $$
#variable_conflict use_column
BEGIN
    IF NOT EXISTS (SELECT 1 FROM ActFijos_Vehiculo V WHERE V.Id_Vehiculo = parintidvehiculo) THEN
        RETURN QUERY SELECT false, ('El vehículo ' || parintidvehiculo || ' no existe')::text, ''::text; RETURN; END IF;
    IF parbitesvehiculoreparto AND COALESCE(parcadiddomicilio, '') IN ('', '-01') THEN
        RETURN QUERY SELECT false, 'Seleccione la sucursal de la que sale el vehículo de reparto'::text, ''::text; RETURN; END IF;
    IF COALESCE(parnumrendimiento, 0) < 0 THEN RETURN QUERY SELECT false, 'El rendimiento no puede ser negativo'::text, ''::text; RETURN; END IF;
    INSERT INTO regrep.VehiculoReparto AS R (id_vehiculo, esVehiculoReparto, idDomicilio, rendimiento)
    VALUES (parintidvehiculo, parbitesvehiculoreparto, CASE WHEN parcadiddomicilio = '-01' THEN '' ELSE parcadiddomicilio END, COALESCE(parnumrendimiento, 0))
    ON CONFLICT (id_vehiculo) DO UPDATE SET esVehiculoReparto = EXCLUDED.esVehiculoReparto, idDomicilio = EXCLUDED.idDomicilio, rendimiento = EXCLUDED.rendimiento;
    PERFORM regrep.vehiculoskillsmedidas('P', parintidvehiculo, parcadskills, parcadmedidas, COALESCE(parcadusuario, ''));
    DELETE FROM regrep.VehiculoHorarios H WHERE H.id_vehiculo = parintidvehiculo;
    INSERT INTO regrep.VehiculoHorarios (id_vehiculo, horaInicio, horaFin)
    SELECT DISTINCT parintidvehiculo, split_part(x, '-', 1), split_part(x, '-', 2) FROM regrep.lista(parcadhorarios) x;
    RETURN QUERY SELECT true, ('Se guardó la configuración del vehículo ' || parintidvehiculo)::text, parintidvehiculo::text;
END $$;

CREATE OR REPLACE FUNCTION regrep.vehiculorentainsertaactualiza(parintid integer, parcadempresa text, parcadsucursal text, parcadplacas text,
    parintidproveedor integer, parintidempleado integer DEFAULT 0, parcadskills text DEFAULT '', parcadmedidas text DEFAULT '', parcadusuario text DEFAULT '')
RETURNS TABLE (exito boolean, mensaje text, id text) LANGUAGE plpgsql AS $$
#variable_conflict use_column
DECLARE v_id integer := parintid;
BEGIN
    IF COALESCE(parcadsucursal, '') IN ('', '-01') THEN RETURN QUERY SELECT false, 'Seleccione la sucursal del vehículo'::text, ''::text; RETURN; END IF;
    IF COALESCE(trim(parcadplacas), '') = '' THEN RETURN QUERY SELECT false, 'Capture las placas del vehículo'::text, ''::text; RETURN; END IF;
    IF NOT EXISTS (SELECT 1 FROM Proveedores P WHERE P.Id_Empresa = parcadempresa AND P.Proveedor = parintidproveedor::text) THEN
        RETURN QUERY SELECT false, ('El proveedor ' || parintidproveedor || ' no existe')::text, ''::text; RETURN; END IF;
    IF v_id <= 0 THEN
        INSERT INTO regrep.VehiculosRenta (empresa, sucursal, placas, idProveedor, idEmpleado, usuario)
        VALUES (parcadempresa, parcadsucursal, trim(parcadplacas), parintidproveedor, COALESCE(parintidempleado, 0), COALESCE(parcadusuario, ''))
        RETURNING regrep.VehiculosRenta.id INTO v_id;
    ELSE
        UPDATE regrep.VehiculosRenta V SET sucursal = parcadsucursal, placas = trim(parcadplacas), idProveedor = parintidproveedor,
            idEmpleado = COALESCE(parintidempleado, 0), usuario = COALESCE(parcadusuario, ''), fum = now() WHERE V.id = v_id;
        IF NOT FOUND THEN RETURN QUERY SELECT false, ('El vehículo de renta ' || v_id || ' no existe')::text, ''::text; RETURN; END IF;
    END IF;
    PERFORM regrep.vehiculoskillsmedidas('R', v_id, parcadskills, parcadmedidas, COALESCE(parcadusuario, ''));
    RETURN QUERY SELECT true, ('Se guardó el vehículo de renta ' || v_id)::text, v_id::text;
END $$;

-- parcadaccion ACTIVAR (start a rental), DESACTIVAR (end the open one with its purchase order)
-- or ACTUALIZAR (correct a period).
CREATE OR REPLACE FUNCTION regrep.vehiculorentaperiodo(parcadaccion text, parintidvehiculo integer, parintidrenta integer DEFAULT 0,
    pardatfechainicio timestamp DEFAULT now(), pardatfechafin timestamp DEFAULT now(), parcadordencompra text DEFAULT '', parcadusuario text DEFAULT '')
RETURNS TABLE (exito boolean, mensaje text, id text) LANGUAGE plpgsql AS $$
#variable_conflict use_column
DECLARE v_activo boolean; v_id integer;
BEGIN
    SELECT V.activo INTO v_activo FROM regrep.VehiculosRenta V WHERE V.id = parintidvehiculo;
    IF NOT FOUND THEN RETURN QUERY SELECT false, ('El vehículo de renta ' || parintidvehiculo || ' no existe')::text, ''::text; RETURN; END IF;
    IF parcadaccion = 'ACTIVAR' THEN
        IF v_activo THEN RETURN QUERY SELECT false, 'El vehículo ya tiene una renta abierta'::text, ''::text; RETURN; END IF;
        INSERT INTO regrep.VehiculosRentaPeriodos (idVehiculo, fechaInicioRenta, usuario) VALUES (parintidvehiculo, pardatfechainicio::date, COALESCE(parcadusuario, ''))
        RETURNING idRenta INTO v_id;
        UPDATE regrep.VehiculosRenta V SET activo = true, fum = now() WHERE V.id = parintidvehiculo;
        RETURN QUERY SELECT true, ('Se inició la renta ' || v_id)::text, v_id::text; RETURN;
    END IF;
    IF COALESCE(trim(parcadordencompra), '') = '' THEN RETURN QUERY SELECT false, 'Capture la orden de compra de la renta'::text, ''::text; RETURN; END IF;
    IF pardatfechafin::date < pardatfechainicio::date THEN
        RETURN QUERY SELECT false, 'El fin de la renta es anterior a su inicio'::text, ''::text; RETURN; END IF;
    UPDATE regrep.VehiculosRentaPeriodos P SET fechaInicioRenta = pardatfechainicio::date, fechaFinRenta = pardatfechafin::date,
        ordenCompra = trim(parcadordencompra), usuario = COALESCE(parcadusuario, ''), fum = now()
    WHERE P.idRenta = parintidrenta AND P.idVehiculo = parintidvehiculo;
    IF NOT FOUND THEN RETURN QUERY SELECT false, ('La renta ' || parintidrenta || ' no existe')::text, ''::text; RETURN; END IF;
    IF parcadaccion = 'DESACTIVAR' THEN
        UPDATE regrep.VehiculosRenta V SET activo = false, fum = now() WHERE V.id = parintidvehiculo;
        RETURN QUERY SELECT true, ('Se terminó la renta ' || parintidrenta)::text, parintidrenta::text; RETURN;
    END IF;
    RETURN QUERY SELECT true, ('Se actualizó la renta ' || parintidrenta)::text, parintidrenta::text;
END $$;

-- =============================================================================================
-- Warehouse delivery address
-- =============================================================================================
CREATE OR REPLACE FUNCTION regrep.domicilioguarda(
    parnumiddomicilio bigint, parcadempresa text, parcadsucursal text, parcadusuario text, parbitescliente boolean, parbitespersonalizado boolean,
    parcadversionsat text, parcadestado text, parcadmunicipio text, parcadcodigopostal text, parbitdomicilioconocido boolean,
    parcadidcolonia text, parcadcalle text, parcadnumero text, parbitsinnumero boolean, parcadnumerointerior text, parbitsinnumerointerior boolean,
    parintidcliente integer, parcadrfc text, parbitexterno boolean, parintclavepk integer, parcadnombre text, parcaddescripcion text,
    parcadentrecalle text, parcadentrecalley text, parcadlatitud text, parcadlongitud text)
RETURNS TABLE (exito boolean, mensaje text, id text) LANGUAGE plpgsql AS $$
#variable_conflict use_column
DECLARE v_id bigint := parnumiddomicilio;
BEGIN
    IF COALESCE(parcadempresa, '-01') = '-01' OR COALESCE(parcadsucursal, '-01') = '-01' THEN
        RETURN QUERY SELECT false, 'Seleccione la empresa y la sucursal'::text, ''::text; RETURN; END IF;
    IF '-01' IN (parcadestado, parcadmunicipio, parcadcodigopostal) THEN
        RETURN QUERY SELECT false, 'Seleccione el estado, el municipio y el código postal'::text, ''::text; RETURN; END IF;
    IF parbitescliente AND parintidcliente <= 0 THEN
        RETURN QUERY SELECT false, 'Busque y seleccione el cliente'::text, ''::text; RETURN; END IF;
    IF NOT parbitdomicilioconocido AND (COALESCE(parcadidcolonia, '-01') = '-01' OR COALESCE(trim(parcadcalle), '') = '') THEN
        RETURN QUERY SELECT false, 'Capture la colonia y la calle, o marque domicilio conocido'::text, ''::text; RETURN; END IF;
    IF v_id <= 0 THEN
        INSERT INTO regrep.Domicilios (idEmpresa, sucursal, usuario, esCliente, esPersonalizado, versionSat, estado, municipio, codigoPostal,
            esDomicilioConocido, idColonia, calle, numero, sinNumero, numeroInterior, sinNumeroInterior, idCliente, rfc, externo, clavePk, nombre,
            descripcion, entreCalle, entreCalleY, latitud, longitud)
        VALUES (parcadempresa, parcadsucursal, COALESCE(parcadusuario, ''), parbitescliente, parbitespersonalizado, COALESCE(parcadversionsat, ''),
            parcadestado, parcadmunicipio, parcadcodigopostal, parbitdomicilioconocido, COALESCE(parcadidcolonia, ''), COALESCE(parcadcalle, ''),
            COALESCE(parcadnumero, ''), parbitsinnumero, COALESCE(parcadnumerointerior, ''), parbitsinnumerointerior, parintidcliente,
            COALESCE(parcadrfc, ''), parbitexterno, parintclavepk, COALESCE(parcadnombre, ''), COALESCE(parcaddescripcion, ''),
            COALESCE(parcadentrecalle, ''), COALESCE(parcadentrecalley, ''), parcadlatitud, parcadlongitud)
        RETURNING regrep.Domicilios.idDomicilio INTO v_id;
        RETURN QUERY SELECT true, ('Se registró el domicilio ' || v_id)::text, v_id::text; RETURN;
    END IF;
    UPDATE regrep.Domicilios D SET idEmpresa = parcadempresa, sucursal = parcadsucursal, usuario = COALESCE(parcadusuario, ''), esCliente = parbitescliente,
        esPersonalizado = parbitespersonalizado, versionSat = COALESCE(parcadversionsat, ''), estado = parcadestado, municipio = parcadmunicipio,
        codigoPostal = parcadcodigopostal, esDomicilioConocido = parbitdomicilioconocido, idColonia = COALESCE(parcadidcolonia, ''),
        calle = COALESCE(parcadcalle, ''), numero = COALESCE(parcadnumero, ''), sinNumero = parbitsinnumero, numeroInterior = COALESCE(parcadnumerointerior, ''),
        sinNumeroInterior = parbitsinnumerointerior, idCliente = parintidcliente, rfc = COALESCE(parcadrfc, ''), externo = parbitexterno,
        clavePk = parintclavepk, nombre = COALESCE(parcadnombre, ''), descripcion = COALESCE(parcaddescripcion, ''),
        entreCalle = COALESCE(parcadentrecalle, ''), entreCalleY = COALESCE(parcadentrecalley, ''), latitud = parcadlatitud, longitud = parcadlongitud, fum = now()
    WHERE D.idDomicilio = v_id;
    RETURN QUERY SELECT true, ('Se modificó el domicilio ' || v_id)::text, v_id::text;
END $$;

-- =============================================================================================
-- Seed (company EAGLE, branch MATRIZ)
-- =============================================================================================
INSERT INTO regrep.Medidas (nombre, descripcion, incluirSiempre, puedeConversion, usuario)
SELECT * FROM (VALUES ('PESO', 'Peso máximo en kg', true, true, 'ADMIN'), ('VOLUMEN', 'Volumen máximo en m3', false, true, 'ADMIN'),
                      ('LARGO', 'Largo máximo en m', false, false, 'ADMIN')) v(n, d, i, c, u)
WHERE NOT EXISTS (SELECT 1 FROM regrep.Medidas);
INSERT INTO regrep.Skills (nombre, descripcion, usuario)
SELECT * FROM (VALUES ('MONTACARGAS', 'Descarga con montacargas', 'ADMIN'), ('RAMPA', 'Rampa hidráulica', 'ADMIN')) v(n, d, u)
WHERE NOT EXISTS (SELECT 1 FROM regrep.Skills);
INSERT INTO regrep.MotivosEntregaUrgente (descripcion, usuario)
SELECT * FROM (VALUES ('CLIENTE PRIORITARIO', 'ADMIN'), ('TRÁFICO', 'ADMIN')) v(d, u)
WHERE NOT EXISTS (SELECT 1 FROM regrep.MotivosEntregaUrgente);

INSERT INTO Nom_Empleados (Id_Empleado, Id_Empresa, Id_Sucursal, s_Empleado, Nombre, Estatus) VALUES
 (901, 'EAGLE', 'MATRIZ', 'R901', 'Luis Reparto', 'ACTIVO'), (902, 'EAGLE', 'MATRIZ', 'V902', 'Ana Vendedora', 'ACTIVO') ON CONFLICT DO NOTHING;
INSERT INTO Cat_Tipo_Empleado (Id_Empresa, Id_Empleado, Tipo, Estatus)
SELECT 'EAGLE', 901, 'REPARTIDOR', 'ACTIVO' WHERE NOT EXISTS (SELECT 1 FROM Cat_Tipo_Empleado C WHERE C.Id_Empleado = 901 AND C.Id_Empresa = 'EAGLE');

INSERT INTO ActFijos_Vehiculo (Id_Vehiculo, Id_Empresa, Sucursal, Marca, Modelo, Matricula) VALUES
 (11, 'EAGLE', 'MATRIZ', 'ISUZU', 'ELF 400', 'RE-011'), (12, 'EAGLE', 'MATRIZ', 'NISSAN', 'NP300', 'RE-012') ON CONFLICT DO NOTHING;
INSERT INTO regrep.VehiculoReparto (id_vehiculo, esVehiculoReparto, idDomicilio, rendimiento) VALUES
 (11, true, 'MATRIZ', 7), (12, true, 'MATRIZ', 10) ON CONFLICT DO NOTHING;
INSERT INTO regrep.VehiculoSkills (tipo, id_vehiculo, renglon, activo, usuario)
SELECT 'P', 11, K.renglon, true, 'ADMIN' FROM regrep.Skills K WHERE K.nombre = 'MONTACARGAS' ON CONFLICT DO NOTHING;

INSERT INTO regrep.VehiculosRenta (empresa, sucursal, placas, activo, idProveedor, idEmpleado, usuario)
SELECT 'EAGLE', 'MATRIZ', 'RNT-001', false, 100, 901, 'ADMIN' WHERE NOT EXISTS (SELECT 1 FROM regrep.VehiculosRenta);

-- Invoices waiting for delivery at MATRIZ (RE0001-RE0004) and one the salesman takes (RE0005).
INSERT INTO facturas (Movimiento, Id_Empresa, Id_Sucursal, Fecha, Id_Cliente, NomFac, SerieFiscal, Folio, Concepto, Total, Id_Vendedor,
                      DomicilioEntrega, Estatus_Reparto, iTipoEntrega) VALUES
 ('RE0001', 'EAGLE', 'MATRIZ', current_date - 1, '1001', 'CONSTRUCTORA REGIA', 'E', 1, 'VENTA', 1160, 902, 'Av. Constitución 300, Monterrey', 'PROCESO', 2),
 ('RE0002', 'EAGLE', 'MATRIZ', current_date - 1, '1001', 'CONSTRUCTORA REGIA', 'E', 2, 'VENTA', 580, 902, 'Av. Constitución 300, Monterrey', 'PROCESO', 2),
 ('RE0003', 'EAGLE', 'MATRIZ', current_date - 1, '1001', 'TALLER SAN PEDRO', 'E', 3, 'VENTA', 696, 902, 'Calzada del Valle 10, San Pedro', 'PROCESO', 2),
 ('RE0004', 'EAGLE', 'MATRIZ', current_date - 1, '1001', 'FERRETERÍA APODACA', 'E', 4, 'VENTA', 348, 902, 'Av. Miguel Alemán 5, Apodaca', 'PROCESO', 2),
 ('RE0005', 'EAGLE', 'MATRIZ', current_date - 1, '1001', 'OBRA CUMBRES', 'E', 5, 'VENTA', 232, 902, 'Paseo de los Leones 1, Monterrey', 'PROCESO', 3)
ON CONFLICT DO NOTHING;
INSERT INTO facturasdet (Movimiento, Renglon, Id_Empresa, Articulo, Concepto, Cantidad, UnidadVta) VALUES
 ('RE0001', 1, 'EAGLE', 'ELEC-1', 'ELECTRODO 1/8', 10, 'KG'), ('RE0001', 2, 'EAGLE', 'CAR-1', 'CARETA', 2, 'PZA'),
 ('RE0002', 1, 'EAGLE', 'CAB-10', 'CABLE 10M', 5, 'PZA'), ('RE0003', 1, 'EAGLE', 'SOLD-100', 'SOLDADORA 100A', 1, 'PZA'),
 ('RE0004', 1, 'EAGLE', 'GUA-1', 'GUANTES', 3, 'PAR'), ('RE0005', 1, 'EAGLE', 'GUA-1', 'GUANTES', 2, 'PAR')
ON CONFLICT DO NOTHING;

INSERT INTO regrep.SatLugares VALUES
 ('NLE', 'Nuevo León', '039', 'Monterrey', '64000', '0001', 'Centro'),
 ('NLE', 'Nuevo León', '039', 'Monterrey', '64010', '0002', 'Obispado'),
 ('NLE', 'Nuevo León', '019', 'San Pedro Garza García', '66220', '0003', 'Del Valle'),
 ('COA', 'Coahuila', '030', 'Saltillo', '25000', '0004', 'Zona Centro')
ON CONFLICT DO NOTHING;

-- Profile 1 may edit trips (frmSalidasPrincipal shows new/modify/reopen).
INSERT INTO Gob_PerfilesPermisos (Id_Perfil, Permiso) VALUES (1, 'EDITAR_SALIDAS') ON CONFLICT DO NOTHING;
