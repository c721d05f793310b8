-- Part Reportes (issues 13 and 14): stock reports, kardex, stock maintenance, service dashboards,
-- purchasing management. The articles, catalogues, movements, stock, invoices and purchase orders
-- are made by the earlier parts (01 to 35): this part adds the columns it reads with ADD COLUMN
-- IF NOT EXISTS. The workshop's orders (65_taller.sql completes them) are made here, as this
-- part's seed fills them.

-- ---------------------------------------------------------------------------------------------
-- Tables shared with the warehouse, invoicing, workshop and article parts (columns this part reads)
-- ---------------------------------------------------------------------------------------------
ALTER TABLE alm.Departamentos ADD COLUMN IF NOT EXISTS Division citext;
ALTER TABLE MovtosInvent ADD COLUMN IF NOT EXISTS Referencia citext;
ALTER TABLE MovtosInvent ADD COLUMN IF NOT EXISTS Autonumsuc citext;
ALTER TABLE MovtosInvent ADD COLUMN IF NOT EXISTS Folio_Recosteo citext;
ALTER TABLE Existencias ADD COLUMN IF NOT EXISTS Disponible numeric(18,4);
ALTER TABLE Existencias ADD COLUMN IF NOT EXISTS CostoUltimo numeric(18,4);
CREATE TABLE IF NOT EXISTS PedidosTaller (
    Pedido citext,
    Tipo citext,
    Estatus citext,
    Id_Empresa citext,
    Id_Sucursal citext,
    Fecha timestamp
);
CREATE TABLE IF NOT EXISTS PedidosTallerDet (
    Pedido citext,
    Renglon integer,
    Articulo citext,
    Pedida numeric(18,4)
);

-- ---------------------------------------------------------------------------------------------
-- Tables of this part
-- ---------------------------------------------------------------------------------------------
-- Lines of movements that carry a customs entry (pedimento).
CREATE TABLE IF NOT EXISTS MovtosInventDetPedimento (
    Movimiento citext NOT NULL,
    Renglon integer NOT NULL DEFAULT 1,
    Id_Empresa citext NOT NULL,
    Id_Sucursal citext NOT NULL,
    Pedimento citext NOT NULL,
    Articulo citext NOT NULL,
    Entrada numeric(18,4) NOT NULL DEFAULT 0,
    Salida numeric(18,4) NOT NULL DEFAULT 0,
    CostoNeto numeric(18,4) NOT NULL DEFAULT 0,
    CostoProm numeric(18,4) NOT NULL DEFAULT 0
);

-- Stock by customs entry (ExistenciasxPedimento, the articles part's).
ALTER TABLE ExistenciasxPedimento ADD COLUMN IF NOT EXISTS CostoUltimo numeric(18,4) NOT NULL DEFAULT 0;
ALTER TABLE ExistenciasxPedimento ADD COLUMN IF NOT EXISTS CostoProm numeric(18,4) NOT NULL DEFAULT 0;
ALTER TABLE ExistenciasxPedimento ADD COLUMN IF NOT EXISTS Arancel citext NOT NULL DEFAULT '';

-- Articles kept outside the inventory (services, consumables; ArticulosSinInv is the articles
-- part's) and their own stock and movements.
ALTER TABLE ArticulosSinInv ADD COLUMN IF NOT EXISTS Arancel citext NOT NULL DEFAULT '';
ALTER TABLE ArticulosSinInv ADD COLUMN IF NOT EXISTS UnidadVta citext NOT NULL DEFAULT 'PZA';
CREATE TABLE IF NOT EXISTS ExistenciasSinInv (
    Id_Empresa citext NOT NULL,
    Id_Sucursal citext NOT NULL,
    Articulo citext NOT NULL,
    Existencia numeric(18,4) NOT NULL DEFAULT 0,
    CostoUltimo numeric(18,4) NOT NULL DEFAULT 0,
    CostoProm numeric(18,4) NOT NULL DEFAULT 0,
    Arancel citext NOT NULL DEFAULT ''
);
CREATE TABLE IF NOT EXISTS MovtosSinInv (
    Movimiento citext PRIMARY KEY,
    Id_Empresa citext NOT NULL,
    Id_Sucursal citext NOT NULL,
    Tipo citext NOT NULL,
    Folio integer NOT NULL DEFAULT 0,
    Estatus citext NOT NULL DEFAULT 'Actualizad',
    Fecha timestamp NOT NULL
);
CREATE TABLE IF NOT EXISTS MovtosSinInvDet (
    Movimiento citext NOT NULL,
    Renglon integer NOT NULL DEFAULT 1,
    Articulo citext NOT NULL,
    Entrada numeric(18,4) NOT NULL DEFAULT 0,
    Salida numeric(18,4) NOT NULL DEFAULT 0
);

-- Tanker receipts: weighings, API gravity, litres and a photo. The numbers are money, which takes the
-- form's text with thousands separators ("35,000.00").
CREATE TABLE IF NOT EXISTS BitacoraPipas (
    Id_Bitacora integer PRIMARY KEY,
    Id_Empresa citext NOT NULL DEFAULT '',
    Fecha timestamp,
    Articulo citext NOT NULL DEFAULT '',
    Descripcion citext NOT NULL DEFAULT '',
    LtsFactura tsql_money DEFAULT 0,
    Pesada1 tsql_money DEFAULT 0,
    Pesada2 tsql_money DEFAULT 0,
    PesadoNeto tsql_money DEFAULT 0,
    GradosApi tsql_money DEFAULT 0,
    Gravedad tsql_money DEFAULT 0,
    LtsCalculados tsql_money DEFAULT 0,
    LtsFisicos tsql_money DEFAULT 0,
    DifCalvsFac tsql_money DEFAULT 0,
    DifCalvsFis tsql_money DEFAULT 0,
    Imagen bytea,
    RecPed citext NOT NULL DEFAULT '',
    Transporte citext NOT NULL DEFAULT '',
    Estatus integer NOT NULL DEFAULT 1,
    Fum timestamp,
    Id_Usuario citext NOT NULL DEFAULT ''
);

-- The branches as the older forms read them, without schema (the articles' view is the shared part's).
CREATE VIEW Sucursales AS SELECT Id_Empresa, Id_Sucursal, Clave, Nombre FROM Gob_Rel_DirEmpSuc;

-- ---------------------------------------------------------------------------------------------
-- Stored procedures of the stock reports and kardex (PostgreSQL functions, T-SQL names)
-- ---------------------------------------------------------------------------------------------
-- Kardex rows of an article ('0' = all) in a branch ('0' = all) between two dates.
CREATE OR REPLACE FUNCTION RPT_SP_KARDEX(id_empresa citext, articulo citext, fechaini text, fechafin text, id_sucursal citext DEFAULT '0')
RETURNS TABLE (Fecha timestamp, Articulo citext, Nombre citext, Division citext, Depto citext, Familia citext, Movimiento citext,
               UnidadVta citext, Tipo citext, Folio citext, Referencia citext, Movimiento1 citext, Id_Sucursal citext, Autonumsuc citext,
               Coment1 citext, Coment2 citext, TCambio numeric, NumeroFactura citext, Estatus citext, Fum timestamp,
               Entrada numeric, Salida numeric, CostoNeto numeric, Debe numeric, Haber numeric, CostoProm numeric, Id_Usuario citext)
LANGUAGE sql AS $$
    SELECT MI.Fecha, MID.Articulo, A.Nombre, COALESCE(A.Division, ''), COALESCE(A.Depto, ''), COALESCE(A.Familia, ''), MI.Movimiento,
           COALESCE(A.UnidadVta, ''), MI.Tipo, COALESCE(MI.Folio::text, '')::citext, COALESCE(MI.Referencia, ''), COALESCE(MI.Movimiento1, ''),
           MID.Id_Sucursal, COALESCE(MI.Autonumsuc, ''), COALESCE(MI.Coment1, ''), COALESCE(MI.Coment2, ''), COALESCE(MI.TCambio, 1),
           COALESCE(MI.NumeroFactura, ''), MI.Estatus, COALESCE(MI.Fum, MI.Fecha),
           COALESCE(MID.Entrada, 0), COALESCE(MID.Salida, 0), COALESCE(MID.CostoNeto, 0),
           COALESCE(MID.Entrada, 0) * COALESCE(MID.CostoNeto, 0), COALESCE(MID.Salida, 0) * COALESCE(MID.CostoNeto, 0),
           COALESCE(MID.CostoProm, 0), COALESCE(MI.Id_Usuario, '')
    FROM MovtosInvent MI
    INNER JOIN MovtosInventDet MID ON MI.Movimiento = MID.Movimiento AND MI.Id_Empresa = MID.Id_Empresa
    INNER JOIN alm.Articulos A ON A.Articulo = MID.Articulo
    WHERE MI.Id_Empresa = $1
      AND ($2 = '0' OR MID.Articulo = $2)
      AND ($5 = '0' OR MID.Id_Sucursal = $5)
      AND MI.Fecha >= $3::timestamp AND MI.Fecha <= $4::timestamp
    ORDER BY MI.Fecha, MI.Movimiento
$$;

-- Average cost in Existencias against the kardex's, movement by movement.
CREATE OR REPLACE FUNCTION RPT_SP_MonitorCostos(id_empresa citext, articulo citext, id_sucursal citext DEFAULT '0')
RETURNS TABLE (Id_Sucursal citext, Articulo citext, Fecha timestamp, Tipo citext, Movimiento citext, Exist_Inicial numeric,
               Entrada numeric, Salida numeric, Exist_Final numeric, Exist_Actual numeric, CPExistencia numeric, CPKardex numeric,
               CostoUltimo numeric, CP_Variacion numeric)
LANGUAGE sql AS $$
    SELECT K.Id_Sucursal, K.Articulo, K.Fecha, K.Tipo, K.Movimiento, K.Exist_Final - K.Entrada + K.Salida, K.Entrada, K.Salida, K.Exist_Final,
           COALESCE(E.Existencia, 0), COALESCE(E.CostoProm, 0), K.CostoProm, COALESCE(E.CostoUltimo, 0), COALESCE(E.CostoProm, 0) - K.CostoProm
    FROM (SELECT MID.Id_Sucursal, MID.Articulo, MI.Fecha, MI.Tipo, MI.Movimiento, MI.Id_Empresa,
                 COALESCE(MID.Entrada, 0) AS Entrada, COALESCE(MID.Salida, 0) AS Salida, COALESCE(MID.CostoProm, 0) AS CostoProm,
                 SUM(COALESCE(MID.Entrada, 0) - COALESCE(MID.Salida, 0)) OVER (PARTITION BY MID.Id_Sucursal, MID.Articulo ORDER BY MI.Fecha, MI.Movimiento) AS Exist_Final
          FROM MovtosInvent MI INNER JOIN MovtosInventDet MID ON MI.Movimiento = MID.Movimiento AND MI.Id_Empresa = MID.Id_Empresa
          WHERE MI.Id_Empresa = $1 AND MI.Estatus = 'Actualizad' AND ($2 = '0' OR MID.Articulo = $2) AND ($3 = '0' OR MID.Id_Sucursal = $3)) K
    LEFT JOIN Gob_Rel_DirEmpSuc S ON S.Id_Empresa = K.Id_Empresa AND S.Id_Sucursal = K.Id_Sucursal
    LEFT JOIN Existencias E ON E.Id_Empresa = K.Id_Empresa AND E.Tienda = S.Clave AND E.Articulo = K.Articulo
    ORDER BY K.Id_Sucursal, K.Articulo, K.Fecha, K.Movimiento
$$;

-- Stock of a branch with the last entry and exit of each article (base of the slow-moving lists).
CREATE OR REPLACE FUNCTION reportes_existencias_ult_movtos(p_empresa citext, p_sucursal citext, p_sdk citext, p_filtro citext,
                                                           p_division citext, p_depto citext, p_familia citext)
RETURNS TABLE (Id_Sucursal citext, Arancel citext, Articulo citext, Nombre citext, Division citext, Depto citext, UnidadVta citext,
               Familia citext, Existencia numeric, CostoUltimo numeric, CostoProm numeric, FecUltEntrada timestamp, UltEntrada citext,
               FecUltSalida timestamp, UltSalida citext)
LANGUAGE sql AS $$
    SELECT S.Id_Sucursal, COALESCE(E.Arancel, ''), A.Articulo, A.Nombre,
           COALESCE((SELECT D.Nombre FROM alm.Divisiones D WHERE D.Division = A.Division), ''),
           COALESCE((SELECT D.Nombre FROM alm.Departamentos D WHERE D.Depto = A.Depto), ''),
           COALESCE(A.UnidadVta, ''),
           COALESCE((SELECT F.Nombre FROM alm.Familias F WHERE F.Familia = A.Familia), ''),
           COALESCE(E.Existencia, 0), COALESCE(E.CostoUltimo, 0), COALESCE(E.CostoProm, 0),
           UE.Fecha, COALESCE(UE.Movimiento || '-' || UE.Tipo || '-' || UE.Folio, '---------')::citext,
           US.Fecha, COALESCE(US.Movimiento || '-' || US.Tipo || '-' || US.Folio, '---------')::citext
    FROM Existencias E
    INNER JOIN Gob_Rel_DirEmpSuc S ON S.Id_Empresa = E.Id_Empresa AND S.Clave = E.Tienda
    INNER JOIN alm.Articulos A ON A.Articulo = E.Articulo
    LEFT JOIN LATERAL (SELECT M.Movimiento, M.Tipo, M.Folio, M.Fecha FROM MovtosInvent M INNER JOIN MovtosInventDet D ON D.Movimiento = M.Movimiento
                       WHERE M.Id_Empresa = E.Id_Empresa AND D.Id_Sucursal = S.Id_Sucursal AND D.Articulo = E.Articulo
                         AND D.Entrada > 0 AND M.Estatus = 'Actualizad' ORDER BY M.Fecha DESC LIMIT 1) UE ON true
    LEFT JOIN LATERAL (SELECT M.Movimiento, M.Tipo, M.Folio, M.Fecha FROM MovtosInvent M INNER JOIN MovtosInventDet D ON D.Movimiento = M.Movimiento
                       WHERE M.Id_Empresa = E.Id_Empresa AND D.Id_Sucursal = S.Id_Sucursal AND D.Articulo = E.Articulo
                         AND D.Salida > 0 AND M.Estatus = 'Actualizad' ORDER BY M.Fecha DESC LIMIT 1) US ON true
    WHERE E.Id_Empresa = p_empresa AND COALESCE(E.Existencia, 0) > 0
      AND (p_sucursal = '0' OR S.Id_Sucursal = p_sucursal)
      AND (p_sdk = '0' OR A.Articulo LIKE '%' || p_sdk || '%')
      AND (COALESCE(p_filtro, '') = '' OR A.Nombre LIKE '%' || p_filtro || '%')
      AND (p_division = '0' OR A.Division = p_division OR A.Division IN (SELECT D.Division FROM alm.Divisiones D WHERE D.Nombre = p_division))
      AND (p_depto = '0' OR A.Depto = p_depto OR A.Depto IN (SELECT D.Depto FROM alm.Departamentos D WHERE D.Nombre = p_depto))
      AND (p_familia = '0' OR A.Familia = p_familia OR A.Familia IN (SELECT F.Familia FROM alm.Familias F WHERE F.Nombre = p_familia))
$$;

-- Slow-moving articles: stock whose last exit (or, with none, last entry) is at least Dias days
-- before the pivot date. Dates come back as dd-mm-yyyy text.
CREATE OR REPLACE FUNCTION ALM_SP_RPT_ART_LENTO_MOVTO(id_empresa citext, id_sucursal citext DEFAULT '0', codigosdk citext DEFAULT '0',
                                                      filtro citext DEFAULT '', division citext DEFAULT '0', depto citext DEFAULT '0',
                                                      familia citext DEFAULT '0', dias integer DEFAULT 0, fecha text DEFAULT NULL)
RETURNS TABLE (Id_Sucursal citext, Arancel citext, Articulo citext, Nombre citext, Division citext, Depto citext, UnidadVta citext,
               Familia citext, Existencia numeric, CostoUltimo numeric, CostoProm numeric, FecUltEntrada citext, UltEntrada citext,
               FecUltSalida citext, UltSalida citext, Diasalmacen integer)
LANGUAGE sql AS $$
    SELECT R.Id_Sucursal, R.Arancel, R.Articulo, R.Nombre, R.Division, R.Depto, R.UnidadVta, R.Familia, R.Existencia, R.CostoUltimo, R.CostoProm,
           COALESCE(to_char(R.FecUltEntrada, 'DD-MM-YYYY'), '------')::citext, R.UltEntrada,
           COALESCE(to_char(R.FecUltSalida, 'DD-MM-YYYY'), '------')::citext, R.UltSalida,
           (COALESCE($9::timestamp, now())::date - COALESCE(R.FecUltSalida, R.FecUltEntrada, '1900-01-01')::date)
    FROM reportes_existencias_ult_movtos($1, $2, $3, $4, $5, $6, $7) R
    WHERE (COALESCE($9::timestamp, now())::date - COALESCE(R.FecUltSalida, R.FecUltEntrada, '1900-01-01')::date) >= COALESCE($8, 0)
    ORDER BY 16 DESC, R.Articulo
$$;

-- The stock of today with the last entry and exit (second tab of the slow-moving report).
CREATE OR REPLACE FUNCTION ALM_SP_RPT_ART_LENTO_MOVTO_RR(id_empresa citext, id_sucursal citext DEFAULT '0', codigosdk citext DEFAULT '0',
                                                         filtro citext DEFAULT '', division citext DEFAULT '0', depto citext DEFAULT '0',
                                                         familia citext DEFAULT '0')
RETURNS TABLE (Id_Sucursal citext, Arancel citext, Articulo citext, Nombre citext, Division citext, Depto citext, UnidadVta citext,
               Familia citext, Existencia numeric, CostoUltimo numeric, CostoProm numeric, FecUltEntrada citext, UltEntrada citext,
               FecUltSalida citext, UltSalida citext, Diasalmacen integer)
LANGUAGE sql AS $$
    SELECT * FROM ALM_SP_RPT_ART_LENTO_MOVTO($1, $2, $3, $4, $5, $6, $7, 0, NULL)
$$;

-- Transfers sent (TRAENV) that the receiving branch has not received yet (no Movimiento1).
CREATE OR REPLACE FUNCTION ALM_SP_ArticulosEnTransito(id_empresa citext DEFAULT '', sucursalorigen citext DEFAULT '0',
                                                      sucursaldestino citext DEFAULT '0', movimiento citext DEFAULT '')
RETURNS TABLE (Movimiento citext, Fecha timestamp, SucOrigen citext, SucDestino citext, TipoMovimiento citext, FolioAlmacen citext,
               Articulo citext, Nombre citext, Cantidad numeric, UnidadVta citext, Costo numeric, Total numeric, Concepto citext,
               Poliza citext, Fum timestamp, Id_Usuario citext)
LANGUAGE sql AS $$
    SELECT MI.Movimiento, MI.Fecha, MI.Id_Sucursal, COALESCE(MI.Id_Sucursal1, ''), MI.Tipo, COALESCE(MI.Folio::text, '')::citext,
           MID.Articulo, A.Nombre, COALESCE(MID.Salida, MID.Cantidad, 0), COALESCE(A.UnidadVta, ''), COALESCE(MID.CostoNeto, 0),
           COALESCE(MID.Salida, MID.Cantidad, 0) * COALESCE(MID.CostoNeto, 0), COALESCE(MI.Coment1, ''), COALESCE(MID.Poliza, ''),
           COALESCE(MI.Fum, MI.Fecha), COALESCE(MI.Id_Usuario, '')
    FROM MovtosInvent MI
    INNER JOIN MovtosInventDet MID ON MI.Movimiento = MID.Movimiento AND MI.Id_Empresa = MID.Id_Empresa
    INNER JOIN alm.Articulos A ON A.Articulo = MID.Articulo
    WHERE MI.Tipo = 'TRAENV' AND MI.Estatus = 'Actualizad' AND COALESCE(MI.Movimiento1, '') = ''
      AND ($1 = '' OR MI.Id_Empresa = $1)
      AND ($2 = '0' OR MI.Id_Sucursal = $2)
      AND ($3 = '0' OR MI.Id_Sucursal1 = $3)
      AND (COALESCE($4, '') = '' OR MI.Movimiento LIKE '%' || $4 || '%')
    ORDER BY MI.Fecha, MI.Movimiento
$$;

-- Rebuilds Existencias.Existencia/Disponible of a company from its updated movements up to the
-- end of the year.
CREATE OR REPLACE FUNCTION SP_ActualizaExistencias(id_empresa citext, ejercicio integer)
RETURNS void LANGUAGE plpgsql AS $$
#variable_conflict use_variable
BEGIN
    UPDATE Existencias E SET Existencia = X.Saldo, Disponible = X.Saldo
    FROM (SELECT S.Clave, D.Articulo, SUM(COALESCE(D.Entrada, 0) - COALESCE(D.Salida, 0)) AS Saldo
          FROM MovtosInvent M INNER JOIN MovtosInventDet D ON D.Movimiento = M.Movimiento AND D.Id_Empresa = M.Id_Empresa
          INNER JOIN Gob_Rel_DirEmpSuc S ON S.Id_Empresa = M.Id_Empresa AND S.Id_Sucursal = D.Id_Sucursal
          WHERE M.Id_Empresa = SP_ActualizaExistencias.id_empresa AND M.Estatus = 'Actualizad'
            AND M.Fecha < make_date(SP_ActualizaExistencias.ejercicio + 1, 1, 1)
          GROUP BY S.Clave, D.Articulo) X
    WHERE E.Id_Empresa = SP_ActualizaExistencias.id_empresa AND E.Tienda = X.Clave AND E.Articulo = X.Articulo;
END $$;

-- Recalculates the average cost of each article of a movement, from that movement on: entries
-- weigh their cost into the average, exits keep it.
CREATE OR REPLACE FUNCTION ALM_ACTUALIZA_COSTOS_MOVTOSINVENTDET_X_MOVTO(id_sucursal citext, movimiento citext, OUT iError integer, OUT msg text)
LANGUAGE plpgsql AS $$
#variable_conflict use_variable
DECLARE
    art record; r record; v_fecha timestamp; v_emp citext; v_exist numeric; v_cto numeric;
BEGIN
    SELECT M.Fecha, M.Id_Empresa INTO v_fecha, v_emp FROM MovtosInvent M WHERE M.Movimiento = ALM_ACTUALIZA_COSTOS_MOVTOSINVENTDET_X_MOVTO.movimiento;
    IF v_fecha IS NULL THEN
        iError := 1; msg := 'No existe el movimiento ' || movimiento; RETURN;
    END IF;
    -- each article of the movement in the branch, or in every branch it moves in (TODAS)
    FOR art IN SELECT DISTINCT D.Articulo, S.Id_Sucursal FROM MovtosInventDet D INNER JOIN MovtosInventDet S ON S.Articulo = D.Articulo AND S.Id_Empresa = v_emp
               WHERE D.Movimiento = ALM_ACTUALIZA_COSTOS_MOVTOSINVENTDET_X_MOVTO.movimiento
                 AND (S.Id_Sucursal = ALM_ACTUALIZA_COSTOS_MOVTOSINVENTDET_X_MOVTO.id_sucursal OR ALM_ACTUALIZA_COSTOS_MOVTOSINVENTDET_X_MOVTO.id_sucursal IN ('TODAS', 'TODOS')) LOOP
        v_exist := 0; v_cto := 0;
        FOR r IN SELECT D.Movimiento, D.Renglon, COALESCE(D.Entrada, 0) AS Entrada, COALESCE(D.Salida, 0) AS Salida, COALESCE(D.CostoNeto, 0) AS CostoNeto, M.Fecha
                 FROM MovtosInvent M INNER JOIN MovtosInventDet D ON D.Movimiento = M.Movimiento AND D.Id_Empresa = M.Id_Empresa
                 WHERE M.Id_Empresa = v_emp AND D.Id_Sucursal = art.Id_Sucursal
                   AND D.Articulo = art.Articulo AND M.Estatus = 'Actualizad'
                 ORDER BY M.Fecha, M.Movimiento, D.Renglon LOOP
            IF r.Entrada > 0 AND v_exist + r.Entrada <> 0 THEN
                v_cto := (GREATEST(v_exist, 0) * v_cto + r.Entrada * r.CostoNeto) / (GREATEST(v_exist, 0) + r.Entrada);
            END IF;
            v_exist := v_exist + r.Entrada - r.Salida;
            IF r.Fecha >= v_fecha THEN
                UPDATE MovtosInventDet SET CostoProm = round(v_cto, 4)
                WHERE MovtosInventDet.Movimiento = r.Movimiento AND MovtosInventDet.Renglon = r.Renglon AND MovtosInventDet.Articulo = art.Articulo;
            END IF;
        END LOOP;
    END LOOP;
    iError := 0; msg := 'CORRECTO';
END $$;

-- ---------------------------------------------------------------------------------------------
-- Seed of the stock reports and kardex. Article 900001 (EAGLE, MATRIZ) has this kardex:
--   2024-01-10 RECPED  +10 at 100.00 -> stock 10, average cost 100.00
--   2024-02-05 RECPED  +10 at 120.00 -> stock 20, average cost 110.00
--   2024-03-01 SALIDA   -5 (invoice)  -> stock 15, average cost 110.00
--   2024-03-15 TRAENV   -3 to SALTILLO, still in transit -> stock 12
-- 900002 last left the branch on 2023-06-01 (slow-moving); 900003 never left it (no movement).
-- ---------------------------------------------------------------------------------------------
INSERT INTO alm.Divisiones (Division, Nombre) VALUES ('D90', 'LUBRICANTES') ON CONFLICT DO NOTHING;
INSERT INTO alm.Departamentos (Depto, Division, Nombre) VALUES ('P90', 'D90', 'ACEITES') ON CONFLICT DO NOTHING;
INSERT INTO alm.Familias (Familia, Division, Depto, Nombre) VALUES ('F90', 'D90', 'P90', 'HIDRAULICOS') ON CONFLICT DO NOTHING;
INSERT INTO Marcas (Marca, Ver_Articulos) SELECT 'HIDROLUB', 1 WHERE NOT EXISTS (SELECT 1 FROM Marcas WHERE Marca = 'HIDROLUB');
INSERT INTO alm.Articulos (Articulo, Id_Empresa, Codigo, Nombre, Division, Depto, Familia, Marca, Estatus, Inventariable, Arancel, CodBarra_A1, UnidadVta, Unidad_Empaque, Capacidad_Operacion, Unidad_Operacion) VALUES
 ('900001', 'EAGLE', 90001, 'ACEITE HIDRAULICO 19L', 'D90', 'P90', 'F90', 0, 'ACTIVO', 1, 'E-01', '7500000900001', 'CUB', 'CAJA', 19, 'LT'),
 ('900002', 'EAGLE', 90002, 'FILTRO DE AIRE', 'D90', 'P90', 'F90', 0, 'ACTIVO', 1, 'E-02', '7500000900002', 'PZA', 'PZA', 1, 'PZA'),
 ('900003', 'EAGLE', 90003, 'BANDA EN V', 'D90', 'P90', 'F90', 0, 'ACTIVO', 1, 'A-01', '7500000900003', 'PZA', 'PZA', 1, 'PZA')
ON CONFLICT DO NOTHING;
UPDATE alm.Articulos SET Marca = (SELECT MIN(Id_Marca) FROM Marcas WHERE Marca = 'HIDROLUB') WHERE Articulo IN ('900001', '900002', '900003');

INSERT INTO MovtosInvent (Movimiento, Id_Empresa, Id_Sucursal, Id_Sucursal1, Tipo, TipoFactura, Folio, Estatus, Fecha, Movimiento1, Referencia, NumeroFactura, Autonumsuc, Folio_Recosteo, Coment1, Coment2, TCambio, Fum, Id_Usuario) VALUES
 ('RPK0000001', 'EAGLE', 'MATRIZ', '', 'RECPED', '', 1, 'Actualizad', '2024-01-10 10:00', '', 'OC-1', 'F-100', 'MTY-1', '', 'COMPRA INICIAL', '', 1, '2024-01-10 10:00', 'ADMIN'),
 ('RPK0000002', 'EAGLE', 'MATRIZ', '', 'RECPED', '', 2, 'Actualizad', '2024-02-05 10:00', '', 'OC-2', 'F-101', 'MTY-2', '', 'COMPRA', '', 1, '2024-02-05 10:00', 'ADMIN'),
 ('RPK0000003', 'EAGLE', 'MATRIZ', '', 'SALIDA', 'FACTURA', 3, 'Actualizad', '2024-03-01 12:00', 'RPF0000001', 'FAC-1', 'A-1', 'MTY-3', '', 'VENTA', '', 1, '2024-03-01 12:00', 'ADMIN'),
 ('RPK0000004', 'EAGLE', 'MATRIZ', 'SALTILLO', 'TRAENV', '', 4, 'ACTUALIZAD', '2024-03-15 09:00', '', 'TR-1', '', 'MTY-4', '', 'ENVIO A SALTILLO', '', 1, '2024-03-15 09:00', 'ADMIN'),
 ('RPK0000005', 'EAGLE', 'MATRIZ', '', 'RECPED', '', 5, 'Actualizad', '2023-01-15 10:00', '', 'OC-0', 'F-090', 'MTY-5', '', 'COMPRA', '', 1, '2023-01-15 10:00', 'ADMIN'),
 ('RPK0000006', 'EAGLE', 'MATRIZ', '', 'SALIDA', 'FACTURA', 6, 'Actualizad', '2023-06-01 12:00', '', 'FAC-0', 'A-0', 'MTY-6', '', 'VENTA', '', 1, '2023-06-01 12:00', 'ADMIN'),
 ('RPK0000007', 'EAGLE', 'MATRIZ', '', 'RECPED', '', 7, 'Actualizad', '2024-01-20 10:00', '', 'OC-3', 'F-102', 'MTY-7', '', 'COMPRA', '', 1, '2024-01-20 10:00', 'ADMIN')
ON CONFLICT DO NOTHING;
INSERT INTO MovtosInventDet (Movimiento, Renglon, Id_Empresa, Id_Sucursal, Cve_Sucursal, Articulo, Cantidad, Entrada, Salida, CostoNeto, CostoProm, Poliza, Fum, Id_Usuario) VALUES
 ('RPK0000001', 1, 'EAGLE', 'MATRIZ', 'MTY', '900001', 10, 10, 0, 100, 100, 'P-1', '2024-01-10 10:00', 'ADMIN'),
 ('RPK0000002', 1, 'EAGLE', 'MATRIZ', 'MTY', '900001', 10, 10, 0, 120, 110, 'P-2', '2024-02-05 10:00', 'ADMIN'),
 ('RPK0000003', 1, 'EAGLE', 'MATRIZ', 'MTY', '900001', 5, 0, 5, 110, 110, 'P-3', '2024-03-01 12:00', 'ADMIN'),
 ('RPK0000004', 1, 'EAGLE', 'MATRIZ', 'MTY', '900001', 3, 0, 3, 110, 110, 'P-4', '2024-03-15 09:00', 'ADMIN'),
 ('RPK0000005', 1, 'EAGLE', 'MATRIZ', 'MTY', '900002', 6, 6, 0, 50, 50, 'P-5', '2023-01-15 10:00', 'ADMIN'),
 ('RPK0000006', 1, 'EAGLE', 'MATRIZ', 'MTY', '900002', 2, 0, 2, 50, 50, 'P-6', '2023-06-01 12:00', 'ADMIN'),
 ('RPK0000007', 1, 'EAGLE', 'MATRIZ', 'MTY', '900003', 7, 7, 0, 30, 30, 'P-7', '2024-01-20 10:00', 'ADMIN');

INSERT INTO Existencias (Id_Empresa, Tienda, Articulo, Existencia, Disponible, CostoUltimo, CostoProm, Arancel) VALUES
 ('EAGLE', 'MTY', '900001', 12, 12, 120, 110, 'E-01'),
 ('EAGLE', 'MTY', '900002', 4, 4, 50, 50, 'E-02'),
 ('EAGLE', 'MTY', '900003', 7, 7, 30, 30, 'A-01');

-- Invoices of 900001: the sale of March 2024 and a quote that holds 2 units.
INSERT INTO Facturas (Movimiento, Id_Empresa, Id_Sucursal, TipoDocto, Estatus, Id_Cliente, Fecha, Folio) VALUES
 ('RPF0000001', 'EAGLE', 'MATRIZ', 'FACTURA', 'ACTUALIZAD', '1001', '2024-03-01 12:00', 1),
 ('RPF0000002', 'EAGLE', 'MATRIZ', 'COTIZACION', 'NORMAL', '1001', '2024-03-10 12:00', 2)
ON CONFLICT DO NOTHING;
INSERT INTO FacturasDet (Movimiento, Renglon, Articulo, Cantidad) VALUES
 ('RPF0000001', 1, '900001', 5), ('RPF0000002', 1, '900001', 2);

-- A workshop order in capture that holds one unit of 900001.
INSERT INTO PedidosTaller (Pedido, Tipo, Estatus, Id_Empresa, Id_Sucursal, Fecha) VALUES ('RPT0000001', 'TALLER', 'Captura', 'EAGLE', 'MATRIZ', '2024-03-20') ON CONFLICT DO NOTHING;
INSERT INTO PedidosTallerDet (Pedido, Renglon, Articulo, Pedida) VALUES ('RPT0000001', 1, '900001', 1);

-- Purchase order of 900001 (the last one, shown by the held-orders report).
INSERT INTO Pedidos (Pedido, Id_Empresa, Id_Sucursal, Fecha, Estatus, Observ1) VALUES ('RPO0000001', 'EAGLE', 'MATRIZ', '2024-01-05', 'Actualizad', 'COMPRA DE ACEITE') ON CONFLICT DO NOTHING;
INSERT INTO PedidosDet (Pedido, Renglon, Id_Empresa, Id_Sucursal, Articulo, Pedida, Recibida, CantPendiente, Costo) VALUES ('RPO0000001', 1, 'EAGLE', 'MATRIZ', '900001', 10, 10, 0, 100);

-- Customs entry 24-47-3001-4000123 of 900001: 10 in, 5 out.
INSERT INTO MovtosInventDetPedimento (Movimiento, Renglon, Id_Empresa, Id_Sucursal, Pedimento, Articulo, Entrada, Salida, CostoNeto, CostoProm) VALUES
 ('RPK0000001', 1, 'EAGLE', 'MATRIZ', '24-47-3001-4000123', '900001', 10, 0, 100, 100),
 ('RPK0000003', 1, 'EAGLE', 'MATRIZ', '24-47-3001-4000123', '900001', 0, 5, 110, 110);
INSERT INTO ExistenciasxPedimento (Pedimento, Articulo, Id_Empresa, Id_Sucursal, Existencia, CostoUltimo, CostoProm, Arancel) VALUES
 ('24-47-3001-4000123', '900001', 'EAGLE', 'MATRIZ', 5, 100, 100, 'E-01');

-- Non-inventory article with its stock and an entry.
INSERT INTO ArticulosSinInv (Articulo, Codigo, Nombre, Division, Depto, Familia, Marca, Arancel, Estatus, UnidadVta, Unidad_Operacion, Capacidad_Operacion) VALUES
 ('SI0001', 901, 'GUANTES DE CARNAZA', 'D90', 'P90', 'F90', (SELECT MIN(Id_Marca) FROM Marcas WHERE Marca = 'HIDROLUB'), 'C-01', 'ACTIVO', 'PAR', 'PAR', 1) ON CONFLICT DO NOTHING;
INSERT INTO ExistenciasSinInv (Id_Empresa, Id_Sucursal, Articulo, Existencia, CostoUltimo, CostoProm, Arancel) VALUES ('EAGLE', 'MATRIZ', 'SI0001', 25, 40, 38, 'C-01');
INSERT INTO MovtosSinInv (Movimiento, Id_Empresa, Id_Sucursal, Tipo, Folio, Estatus, Fecha) VALUES
 ('RPS0000001', 'EAGLE', 'MATRIZ', 'RECPED', 1, 'Actualizad', '2024-01-15'),
 ('RPS0000002', 'EAGLE', 'MATRIZ', 'SALIDA', 2, 'Actualizad', '2024-02-15') ON CONFLICT DO NOTHING;
INSERT INTO MovtosSinInvDet (Movimiento, Renglon, Articulo, Entrada, Salida) VALUES ('RPS0000001', 1, 'SI0001', 30, 0), ('RPS0000002', 1, 'SI0001', 0, 5);

-- One tanker log entry.
INSERT INTO BitacoraPipas (Id_Bitacora, Id_Empresa, Fecha, Articulo, Descripcion, LtsFactura, Pesada1, Pesada2, PesadoNeto, GradosApi, Gravedad, LtsCalculados, LtsFisicos, DifCalvsFac, DifCalvsFis, RecPed, Transporte, Estatus, Fum, Id_Usuario) VALUES
 (1, 'EAGLE', '2024-03-05 08:30', '900001', 'ACEITE HIDRAULICO 19L', 30000, 40000, 14000, 26000, 31.1, 0.87, 29885, 29900, -115, 15, 'RPK0000002', 'TRANSPORTES DEL NORTE', 1, '2024-03-05 08:30', 'ADMIN')
ON CONFLICT DO NOTHING;

-- Permissions of the forms of this part (profile 1) and the supervisor overrides (profiles 1, 2).
INSERT INTO Gob_PerfilesAcciones (Id_Perfil, Forma, Accion)
SELECT 1, F, A FROM unnest(ARRAY['FrmBitacoraPipas', 'frmInvArtPedResagados']) F, unnest(ARRAY['NUEVO', 'MODIFICAR', 'CONSULTAR', 'ELIMINAR']) A
ON CONFLICT DO NOTHING;
INSERT INTO Gob_PerfilesPermisos (Id_Perfil, Permiso) VALUES
 (1, 'ACT_CTO_MOV_KDX'), (1, 'MODIFICA_BITACORAPIPAS'), (1, 'ELIMINAR_BITACORAPIPAS'),
 (2, 'MODIFICA_BITACORAPIPAS'), (2, 'ELIMINAR_BITACORAPIPAS')
ON CONFLICT DO NOTHING;

-- =============================================================================================
-- Service dashboards, purchasing management, transit and SLA
-- =============================================================================================
-- Service data of an invoice: the promised and delivered dates and, per line, the quantity asked.
ALTER TABLE Gob_Rel_DirEmpSuc ADD COLUMN IF NOT EXISTS Region citext NOT NULL DEFAULT '', ADD COLUMN IF NOT EXISTS Zona citext NOT NULL DEFAULT '';
ALTER TABLE Facturas ADD COLUMN IF NOT EXISTS FechaPromesa timestamp, ADD COLUMN IF NOT EXISTS FechaEntrega timestamp,
    ADD COLUMN IF NOT EXISTS DiasPromesa integer NOT NULL DEFAULT 1, ADD COLUMN IF NOT EXISTS Entregado integer NOT NULL DEFAULT 1;
ALTER TABLE FacturasDet ADD COLUMN IF NOT EXISTS Pedida numeric(18,4);
-- Purchase orders followed in transit: tracking id, product type, estimated and real arrival.
ALTER TABLE Pedidos ADD COLUMN IF NOT EXISTS Rastreo citext NOT NULL DEFAULT '', ADD COLUMN IF NOT EXISTS TipoProd citext NOT NULL DEFAULT '',
    ADD COLUMN IF NOT EXISTS FechaEstimada timestamp, ADD COLUMN IF NOT EXISTS FechaRecepcion timestamp;
ALTER TABLE PedidosDet ADD COLUMN IF NOT EXISTS Estatus citext NOT NULL DEFAULT 'ACTIVO';

-- Inventory parameters of each SKU (per branch; '' = all branches): supply strategy, transit and
-- review days, ABC class and minimum stock.
CREATE TABLE IF NOT EXISTS alm.ParametrosSKU (
    Id_Sucursal citext NOT NULL DEFAULT '',
    SKU citext NOT NULL,
    Suministro citext NOT NULL DEFAULT 'MTS',
    Fijo integer NOT NULL DEFAULT 0,
    DiasTransito integer NOT NULL DEFAULT 0,
    TiempoRev integer NOT NULL DEFAULT 7,
    RevExtra integer NOT NULL DEFAULT 0,
    TipoABC citext NOT NULL DEFAULT 'C',
    EstatusAsignacion citext NOT NULL DEFAULT 'ACTIVO',
    InvMinimo numeric(18,4) NOT NULL DEFAULT 0,
    InvSugerido numeric(18,4) NOT NULL DEFAULT 0,
    EstatusInvMin citext NOT NULL DEFAULT 'ACTIVO',
    ZValue numeric(18,4) NOT NULL DEFAULT 1.65,
    MultiplosCompra numeric(18,4) NOT NULL DEFAULT 1,
    UnidadesTarima numeric(18,4) NOT NULL DEFAULT 1,
    Fum timestamp DEFAULT now(),
    PRIMARY KEY (Id_Sucursal, SKU)
);
-- SKUs bought under another SKU (the grouped articles of the purchasing sheet).
CREATE TABLE IF NOT EXISTS alm.ArticulosAgrupados (
    SKU citext NOT NULL,
    Articulo citext NOT NULL,
    PRIMARY KEY (SKU, Articulo)
);

-- Invoices of the service period (0 = the two dates, 1 = the week of the start, 2 = its month)
-- with their promise and whether they were delivered on time and complete.
-- p_sucursales: the branches table-valued parameter (@Sucursales: Campo1..Campo5, the branch in Campo1).
CREATE OR REPLACE FUNCTION reportes_servicio(p_ini timestamp, p_fin timestamp, p_periodo integer, p_cliente citext, p_articulo citext,
                                             p_empresa citext, p_sucursales jsonb, p_todos integer DEFAULT 1)
RETURNS TABLE (Movimiento citext, Id_Empresa citext, Id_Sucursal citext, Id_Cliente citext, Cliente citext, Folio integer, FechaPedido timestamp,
               FechaPromesa timestamp, FechaEntrega timestamp, DiasPromesa integer, Pedida numeric, Surtida numeric, ATiempo text, Completo text)
LANGUAGE sql AS $$
    WITH R AS (
        SELECT CASE p_periodo WHEN 1 THEN date_trunc('week', p_ini) WHEN 2 THEN date_trunc('month', p_ini) ELSE p_ini::date::timestamp END AS Desde,
               CASE p_periodo WHEN 1 THEN date_trunc('week', p_ini) + interval '7 days' WHEN 2 THEN date_trunc('month', p_ini) + interval '1 month'
                    ELSE p_fin::date::timestamp + interval '1 day' END AS Hasta)
    SELECT F.Movimiento, F.Id_Empresa, F.Id_Sucursal, F.Id_Cliente, COALESCE(C.Nombre, ''), F.Folio, F.Fecha, F.FechaPromesa, F.FechaEntrega,
           F.DiasPromesa, D.Pedida, D.Surtida,
           CASE WHEN F.FechaEntrega IS NOT NULL AND F.FechaEntrega <= F.FechaPromesa THEN 'SI' ELSE 'NO' END,
           CASE WHEN D.Surtida >= D.Pedida THEN 'SI' ELSE 'NO' END
    FROM Facturas F CROSS JOIN R
    INNER JOIN LATERAL (SELECT SUM(COALESCE(X.Pedida, X.Cantidad)) AS Pedida, SUM(X.Cantidad) AS Surtida FROM FacturasDet X
                        WHERE X.Movimiento = F.Movimiento AND (COALESCE(p_articulo, '0') IN ('0', '') OR X.Articulo = p_articulo)) D ON D.Pedida IS NOT NULL
    LEFT JOIN Clientes C ON C.Id_Cliente = F.Id_Cliente
    WHERE F.TipoDocto = 'FACTURA' AND F.Fecha >= R.Desde AND F.Fecha < R.Hasta
      AND (COALESCE(p_empresa, '') IN ('', '0') OR F.Id_Empresa = p_empresa)
      AND (COALESCE(p_cliente, '0') IN ('0', '') OR F.Id_Cliente = p_cliente)
      AND (NOT EXISTS (SELECT 1 FROM regrep.valores(p_sucursales)) OR F.Id_Sucursal IN (SELECT * FROM regrep.valores(p_sucursales)))
      AND (COALESCE(p_todos, 1) = 1 OR F.FechaEntrega IS NOT NULL)
$$;

-- Service dashboard: @opc 1 one row an invoice, 2 one row an invoice line, 3 one row a branch
-- (orders, on time, complete and the NeSe / Fill Rate / OTIF percentages).
CREATE OR REPLACE FUNCTION srv.DashboardPrincipal_v2(fechainicio timestamp DEFAULT now(), fechafin timestamp DEFAULT now(), periodo integer DEFAULT 0,
                                                     idcliente citext DEFAULT '0', articulo citext DEFAULT '0', idempresa citext DEFAULT '',
                                                     sucursales jsonb DEFAULT NULL, opc integer DEFAULT 1, ierror integer DEFAULT 0, msg text DEFAULT '')
RETURNS SETOF refcursor LANGUAGE plpgsql AS $$
#variable_conflict use_variable
DECLARE c refcursor := 'dashboard';
BEGIN
    IF opc = 3 THEN
        OPEN c FOR SELECT S.Id_Sucursal AS "Sucursal", COUNT(*)::integer AS "Pedidos",
                          SUM(CASE WHEN S.ATiempo = 'SI' THEN 1 ELSE 0 END)::integer AS "A Tiempo",
                          SUM(CASE WHEN S.Completo = 'SI' THEN 1 ELSE 0 END)::integer AS "Completos",
                          round(100.0 * SUM(CASE WHEN S.ATiempo = 'SI' THEN 1 ELSE 0 END) / COUNT(*), 2) AS "NeSe",
                          round(100.0 * SUM(CASE WHEN S.Completo = 'SI' THEN 1 ELSE 0 END) / COUNT(*), 2) AS "Fill Rate",
                          round(100.0 * SUM(CASE WHEN S.ATiempo = 'SI' AND S.Completo = 'SI' THEN 1 ELSE 0 END) / COUNT(*), 2) AS "OTIF"
                   FROM reportes_servicio(fechainicio, fechafin, periodo, idcliente, articulo, idempresa, sucursales) S
                   GROUP BY S.Id_Sucursal ORDER BY S.Id_Sucursal;
    ELSIF opc = 2 THEN
        OPEN c FOR SELECT S.Movimiento AS "Movimiento", S.Id_Sucursal AS "Sucursal", S.Cliente AS "Cliente", S.FechaPedido AS "Fecha Pedido",
                          S.FechaPromesa AS "Fecha Promesa", S.FechaEntrega AS "Fecha Entrega", S.DiasPromesa AS "Dias Promesa",
                          X.Articulo AS "Articulo", A.Nombre AS "Nombre", COALESCE(X.Pedida, X.Cantidad) AS "Pedida", X.Cantidad AS "Surtida",
                          S.ATiempo AS "A Tiempo", CASE WHEN X.Cantidad >= COALESCE(X.Pedida, X.Cantidad) THEN 'SI' ELSE 'NO' END AS "Completo"
                   FROM reportes_servicio(fechainicio, fechafin, periodo, idcliente, articulo, idempresa, sucursales) S
                   INNER JOIN FacturasDet X ON X.Movimiento = S.Movimiento LEFT JOIN alm.Articulos A ON A.Articulo = X.Articulo
                   WHERE COALESCE(articulo, '0') IN ('0', '') OR X.Articulo = articulo
                   ORDER BY S.FechaPedido, S.Movimiento, X.Renglon;
    ELSE
        OPEN c FOR SELECT S.Movimiento AS "Movimiento", S.Id_Sucursal AS "Sucursal", S.Cliente AS "Cliente", S.FechaPedido AS "Fecha Pedido",
                          S.FechaPromesa AS "Fecha Promesa", S.FechaEntrega AS "Fecha Entrega", S.DiasPromesa AS "Dias Promesa",
                          S.Pedida AS "Pedida", S.Surtida AS "Surtida", S.ATiempo AS "A Tiempo", S.Completo AS "Completo"
                   FROM reportes_servicio(fechainicio, fechafin, periodo, idcliente, articulo, idempresa, sucursales) S
                   ORDER BY S.FechaPedido, S.Movimiento;
    END IF;
    RETURN NEXT c;
END $$;

-- Logistics SLA: @opc 1 one row a branch (deliveries, on time, complete, percentages), 2 the
-- invoices of the branches sent. @TodosPedidos 0 = delivered invoices only.
CREATE OR REPLACE FUNCTION srv.DConsultaServicios_Logistica(fechainicio timestamp DEFAULT now(), fechafin timestamp DEFAULT now(), periodo integer DEFAULT 0,
                                                            idcliente citext DEFAULT '0', articulo citext DEFAULT '0', sucursales jsonb DEFAULT NULL,
                                                            opc integer DEFAULT 1, todospedidos integer DEFAULT 1, idempresa citext DEFAULT '',
                                                            ierror integer DEFAULT 0, msg text DEFAULT '')
RETURNS SETOF refcursor LANGUAGE plpgsql AS $$
#variable_conflict use_variable
DECLARE c refcursor := 'sla';
BEGIN
    IF opc = 2 THEN
        OPEN c FOR SELECT S.Id_Sucursal AS "Sucursal", S.Movimiento AS "Movimiento", S.Folio AS "Folio", S.Cliente AS "Cliente",
                          S.FechaPedido AS "Fecha Pedido", S.FechaPromesa AS "Fecha Promesa", S.FechaEntrega AS "Fecha Entrega",
                          S.DiasPromesa AS "Dias Promesa", S.Pedida AS "Pedida", S.Surtida AS "Surtida", S.ATiempo AS "A Tiempo", S.Completo AS "Completo"
                   FROM reportes_servicio(fechainicio, fechafin, periodo, idcliente, articulo, idempresa, sucursales, todospedidos) S
                   ORDER BY S.Id_Sucursal, S.FechaPedido, S.Movimiento;
    ELSE
        OPEN c FOR SELECT S.Id_Sucursal AS "Sucursal", COUNT(*)::integer AS "Servicios",
                          SUM(CASE WHEN S.ATiempo = 'SI' THEN 1 ELSE 0 END)::integer AS "A Tiempo",
                          SUM(CASE WHEN S.Completo = 'SI' THEN 1 ELSE 0 END)::integer AS "Completos",
                          round(100.0 * SUM(CASE WHEN S.ATiempo = 'SI' THEN 1 ELSE 0 END) / COUNT(*), 2) AS "% A Tiempo",
                          round(100.0 * SUM(CASE WHEN S.Completo = 'SI' THEN 1 ELSE 0 END) / COUNT(*), 2) AS "% Completo",
                          round(100.0 * SUM(CASE WHEN S.ATiempo = 'SI' AND S.Completo = 'SI' THEN 1 ELSE 0 END) / COUNT(*), 2) AS "% SLA"
                   FROM reportes_servicio(fechainicio, fechafin, periodo, idcliente, articulo, idempresa, sucursales, todospedidos) S
                   GROUP BY S.Id_Sucursal ORDER BY S.Id_Sucursal;
    END IF;
    RETURN NEXT c;
END $$;

CREATE SCHEMA IF NOT EXISTS cli;
-- Customer and item lists of the dashboards (their callers are not reached; kept for the SP name).
CREATE OR REPLACE FUNCTION cli.LoadItems(tipo integer DEFAULT 0, todo integer DEFAULT 0, ierror integer DEFAULT 0, msg text DEFAULT '')
RETURNS TABLE (Id citext, Nombre citext) LANGUAGE sql AS $$ SELECT Id_Cliente, Nombre FROM Clientes ORDER BY Nombre $$;

-- Fill-rate modal of an invoice: header values by position (1 branch, 2 invoice folio, 5 customer
-- id, 6 customer name), one row a line.
CREATE OR REPLACE FUNCTION vtas.Reporte_modal(movimiento citext, ierror integer DEFAULT 0, msg text DEFAULT '')
RETURNS TABLE ("Movimiento" citext, "Sucursal" citext, "Factura" integer, "Articulo" citext, "Nombre" citext, "Id_Cliente" citext,
               "Cliente" citext, "Pedida" numeric, "Surtida" numeric, "Fill Rate" numeric, "Fecha Pedido" timestamp, "Fecha Entrega" timestamp)
LANGUAGE sql AS $$
    SELECT F.Movimiento, F.Id_Sucursal, F.Folio, D.Articulo, A.Nombre, F.Id_Cliente, COALESCE(C.Nombre, ''),
           COALESCE(D.Pedida, D.Cantidad), D.Cantidad, round(100.0 * D.Cantidad / NULLIF(COALESCE(D.Pedida, D.Cantidad), 0), 2), F.Fecha, F.FechaEntrega
    FROM Facturas F INNER JOIN FacturasDet D ON D.Movimiento = F.Movimiento
    LEFT JOIN Clientes C ON C.Id_Cliente = F.Id_Cliente LEFT JOIN alm.Articulos A ON A.Articulo = D.Articulo
    WHERE F.Movimiento = $1 ORDER BY D.Renglon
$$;

-- Purchasing sheet: one row a SKU with parameters, in the 30 columns of FrmGestionCompras (by
-- position). Daily demand (SD) is the average of the last 90 days of invoiced units; the objective
-- is SD x (LT + review + extra days) plus the safety stock (Z x deviation x sqrt(LT)).
CREATE OR REPLACE FUNCTION alm.CalculoGestionComprasInventarios(ierror integer DEFAULT 0, msg text DEFAULT '')
RETURNS TABLE ("SKU" citext, "DESCRIPCION" citext, "FAMILIA" citext, "PRESENTACION" citext, "MULTIPLOS COMPRA" numeric, "UNIDADES X TARIMA" numeric,
               "DIFERENCIA EN LITROS" numeric, "PEDIDO SUGERIDO" numeric, "TARIMA" numeric, "TARIMA REDONDEADA" numeric, "LITROS REDONDEADOS" numeric,
               "UNIDADES TOTALES A TARIMA" numeric, "INVENTARIO OBJETIVO" numeric, "ESTRATEGIA" citext, "ESTADO RE-ORDEN" citext,
               "DIAS DE INVENTARIO" numeric, "EXISTENCIAS" numeric, "INVENTARIO" numeric, "TRASPASOS" numeric, "TRANSITO" numeric,
               "Tipo ABCXYZ" citext, "Z VALUE" numeric, "SS" numeric, "SD" numeric, "STD DEV UNITS" numeric, "LT" integer, "TIEMPO REV" integer,
               "REV EXTRA" integer, "LITROS TOTALES" numeric, "LITROS PROMEDIO X DIA" numeric)
LANGUAGE sql AS $$
    WITH B AS (
        SELECT P.SKU, A.Nombre, COALESCE(F.Nombre, A.Familia) AS Familia, A.UnidadVta, P.MultiplosCompra, P.UnidadesTarima,
               COALESCE(NULLIF(A.Capacidad_Operacion, 0), 1) AS Litros, P.Suministro, P.TipoABC, P.ZValue, P.DiasTransito, P.TiempoRev, P.RevExtra,
               COALESCE((SELECT SUM(E.Existencia) FROM Existencias E WHERE E.Articulo = P.SKU), 0) AS Existencias,
               COALESCE((SELECT SUM(D.Salida) FROM MovtosInvent M INNER JOIN MovtosInventDet D ON D.Movimiento = M.Movimiento
                         WHERE M.Tipo = 'TRAENV' AND M.Estatus = 'Actualizad' AND COALESCE(M.Movimiento1, '') = '' AND D.Articulo = P.SKU), 0) AS Traspasos,
               COALESCE((SELECT SUM(D.CantPendiente) FROM Pedidos O INNER JOIN PedidosDet D ON D.Pedido = O.Pedido
                         WHERE D.Articulo IN (SELECT P.SKU UNION SELECT G.Articulo FROM alm.ArticulosAgrupados G WHERE G.SKU = P.SKU)
                           AND D.Estatus <> 'ELIMINADO' AND O.FechaRecepcion IS NULL), 0) AS Transito,
               COALESCE((SELECT SUM(X.Cantidad) FROM Facturas V INNER JOIN FacturasDet X ON X.Movimiento = V.Movimiento
                         WHERE V.TipoDocto = 'FACTURA' AND X.Articulo = P.SKU AND V.Fecha >= now() - interval '90 days'), 0) / 90.0 AS SD,
               COALESCE((SELECT stddev_pop(Dia.U) FROM (SELECT date_trunc('day', V.Fecha), SUM(X.Cantidad) AS U FROM Facturas V
                          INNER JOIN FacturasDet X ON X.Movimiento = V.Movimiento WHERE V.TipoDocto = 'FACTURA' AND X.Articulo = P.SKU
                            AND V.Fecha >= now() - interval '90 days' GROUP BY 1) Dia), 0) AS Desv
        FROM alm.ParametrosSKU P INNER JOIN alm.Articulos A ON A.Articulo = P.SKU LEFT JOIN alm.Familias F ON F.Familia = A.Familia
        WHERE P.Id_Sucursal = '' AND P.EstatusAsignacion = 'ACTIVO'),
    C AS (SELECT B.*, round((B.ZValue * B.Desv * sqrt(GREATEST(B.DiasTransito, 0)))::numeric, 2) AS SS FROM B),
    O AS (SELECT C.*, round(C.SD * (C.DiasTransito + C.TiempoRev + C.RevExtra) + C.SS, 2) AS Objetivo FROM C),
    S AS (SELECT O.*, CASE WHEN O.Suministro = 'MTO' THEN 0
                          ELSE GREATEST(0, ceil((O.Objetivo - O.Existencias - O.Transito - O.Traspasos) / NULLIF(O.MultiplosCompra, 0)) * O.MultiplosCompra) END AS Sugerido
          FROM O)
    SELECT S.SKU, S.Nombre, S.Familia, S.UnidadVta, S.MultiplosCompra, S.UnidadesTarima,
           round((S.Objetivo - S.Existencias - S.Transito - S.Traspasos) * S.Litros, 2), S.Sugerido,
           round(S.Sugerido / NULLIF(S.UnidadesTarima, 0), 2), ceil(S.Sugerido / NULLIF(S.UnidadesTarima, 0)),
           ceil(S.Sugerido / NULLIF(S.UnidadesTarima, 0)) * S.UnidadesTarima * S.Litros, ceil(S.Sugerido / NULLIF(S.UnidadesTarima, 0)) * S.UnidadesTarima,
           S.Objetivo, S.Suministro,
           (CASE WHEN S.Suministro = 'MTO' THEN 'MTO' WHEN S.Existencias <= 0 THEN 'STOCKOUT' WHEN S.Sugerido > 0 THEN 'PEDIR' ELSE 'ABASTECIDO' END)::citext,
           round(S.Existencias / NULLIF(S.SD, 0), 1), S.Existencias, S.Existencias + S.Transito + S.Traspasos, S.Traspasos, S.Transito,
           S.TipoABC, S.ZValue, S.SS, round(S.SD, 4), round(S.Desv, 4), S.DiasTransito, S.TiempoRev, S.RevExtra,
           round(S.Existencias * S.Litros, 2), round(S.SD * S.Litros, 4)
    FROM S ORDER BY S.SKU
$$;

-- The articles bought under a SKU and what is in transit of each.
CREATE OR REPLACE FUNCTION alm.ArticulosDetalleTransito(bsku citext, ierror integer DEFAULT 0, msg text DEFAULT '')
RETURNS TABLE ("SKU" citext, "Articulo" citext, "Nombre" citext, "Existencias" numeric, "Transito" numeric)
LANGUAGE sql AS $$
    SELECT $1, A.Articulo, A.Nombre,
           COALESCE((SELECT SUM(E.Existencia) FROM Existencias E WHERE E.Articulo = A.Articulo), 0),
           COALESCE((SELECT SUM(D.CantPendiente) FROM Pedidos O INNER JOIN PedidosDet D ON D.Pedido = O.Pedido
                     WHERE D.Articulo = A.Articulo AND D.Estatus <> 'ELIMINADO' AND O.FechaRecepcion IS NULL), 0)
    FROM alm.Articulos A
    WHERE A.Articulo = $1 OR A.Articulo IN (SELECT G.Articulo FROM alm.ArticulosAgrupados G WHERE G.SKU = $1)
    ORDER BY A.Articulo
$$;

-- Sets the transit days (LT) of a SKU ('TODOS' = every SKU); @opc 2 sets the review time, 3 the extra review days.
CREATE OR REPLACE FUNCTION alm.AsignacionTiemposSKU(opc integer DEFAULT 1, sku citext DEFAULT 'TODOS', dias integer DEFAULT 0,
                                                    ierror integer DEFAULT 0, msg text DEFAULT '')
RETURNS TABLE (Resultado text) LANGUAGE plpgsql AS $$
#variable_conflict use_variable
BEGIN
    IF opc = 3 THEN
        UPDATE alm.ParametrosSKU P SET RevExtra = dias, Fum = now() WHERE sku = 'TODOS' OR P.SKU = sku;
    ELSIF opc = 2 THEN
        UPDATE alm.ParametrosSKU P SET TiempoRev = dias, Fum = now() WHERE sku = 'TODOS' OR P.SKU = sku;
    ELSE
        UPDATE alm.ParametrosSKU P SET DiasTransito = dias, Fum = now() WHERE sku = 'TODOS' OR P.SKU = sku;
    END IF;
    RETURN QUERY SELECT 'CORRECTO'::text;
END $$;

-- Sets the supply strategy (MTO, MTS, MTS (L)) of a SKU and whether it is fixed.
CREATE OR REPLACE FUNCTION alm.AsignarSuministroxSKU(sku citext, suministros citext, fijo integer DEFAULT 0, ierror integer DEFAULT 0, msg text DEFAULT '')
RETURNS TABLE (Resultado text) LANGUAGE plpgsql AS $$
#variable_conflict use_variable
BEGIN
    UPDATE alm.ParametrosSKU P SET Suministro = suministros, Fijo = fijo, Fum = now() WHERE P.SKU = sku;
    RETURN QUERY SELECT 'CORRECTO'::text;
END $$;

-- Stock against the critical (InvMinimo) and suggested (InvSugerido) inventory at the end of the
-- chosen week, for the ABC classes asked: @Sucursal 'NA' one row a branch, a branch one row a
-- SKU of it, 'T' every branch and SKU.
CREATE OR REPLACE FUNCTION spr_reporteInventariosMinimo(semanaseleccionada timestamp, tipoa citext DEFAULT 'A', tipob citext DEFAULT 'B',
                                                            tipoc citext DEFAULT 'C', sucursal citext DEFAULT 'NA')
RETURNS SETOF refcursor LANGUAGE plpgsql AS $$
#variable_conflict use_variable
DECLARE c refcursor := 'niveles';
BEGIN
    CREATE TEMP TABLE IF NOT EXISTS reportes_niveles (Sucursal citext, SKU citext, Nombre citext, Existencias numeric, Critico numeric, Sugerido numeric) ON COMMIT DROP;
    DELETE FROM reportes_niveles;
    INSERT INTO reportes_niveles
    SELECT S.Id_Sucursal, P.SKU, A.Nombre,
           COALESCE((SELECT SUM(D.Entrada - D.Salida) FROM MovtosInvent M INNER JOIN MovtosInventDet D ON D.Movimiento = M.Movimiento AND D.Id_Empresa = M.Id_Empresa
                     WHERE M.Estatus = 'Actualizad' AND D.Id_Sucursal = S.Id_Sucursal AND D.Articulo = P.SKU
                       AND M.Fecha < semanaseleccionada::date + 1), 0),
           P.InvMinimo, P.InvSugerido
    FROM alm.ParametrosSKU P INNER JOIN Gob_Rel_DirEmpSuc S ON S.Id_Sucursal = P.Id_Sucursal AND S.Id_Empresa = 'EAGLE'
    INNER JOIN alm.Articulos A ON A.Articulo = P.SKU
    WHERE P.EstatusInvMin = 'ACTIVO' AND left(P.TipoABC, 1) IN (tipoa, tipob, tipoc);
    IF sucursal = 'NA' THEN
        OPEN c FOR SELECT N.Sucursal AS "Sucursal", SUM(N.Existencias) AS "Existencias", SUM(N.Critico) AS "Inventario Critico",
                          SUM(N.Sugerido) AS "Inventario Sugerido", round(100.0 * SUM(N.Existencias) / NULLIF(SUM(N.Sugerido), 0), 2) AS "% Sugerido",
                          round(100.0 * SUM(N.Existencias) / NULLIF(SUM(N.Critico), 0), 2) AS "% Critico"
                   FROM reportes_niveles N GROUP BY N.Sucursal ORDER BY N.Sucursal;
    ELSIF sucursal = 'T' THEN
        OPEN c FOR SELECT N.Sucursal AS "Sucursal", N.SKU AS "SKU", N.Nombre AS "Nombre", N.Existencias AS "Existencias", N.Critico AS "Inventario Critico",
                          N.Sugerido AS "Inventario Sugerido", round(100.0 * N.Existencias / NULLIF(N.Sugerido, 0), 2) AS "% Sugerido",
                          round(100.0 * N.Existencias / NULLIF(N.Critico, 0), 2) AS "% Critico"
                   FROM reportes_niveles N ORDER BY N.Sucursal, N.SKU;
    ELSE
        OPEN c FOR SELECT N.SKU AS "SKU", N.Existencias AS "Existencias", N.Critico AS "Inventario Critico", N.Sugerido AS "Inventario Sugerido",
                          round(100.0 * N.Existencias / NULLIF(N.Sugerido, 0), 2) AS "% Sugerido",
                          round(100.0 * N.Existencias / NULLIF(N.Critico, 0), 2) AS "% Critico"
                   FROM reportes_niveles N WHERE N.Sucursal = sucursal ORDER BY N.SKU;
    END IF;
    RETURN NEXT c;
END $$;

-- Kardex of goods in transit: @opc 1 the lines of the purchase orders of the period (filters by
-- article, branch, tracking id and order; '0' or 'TODAS' = all), @opc 2 the supplier invoices
-- received against one order.
CREATE OR REPLACE FUNCTION prov.KardexTransito(articulo citext DEFAULT '0', sucursal citext DEFAULT '0', empresa citext DEFAULT '',
                                               fechainicio timestamp DEFAULT now(), fechafin timestamp DEFAULT now(), rastreo citext DEFAULT '0',
                                               pedido citext DEFAULT '0', opc integer DEFAULT 1, ierror integer DEFAULT 0, msg text DEFAULT '')
RETURNS SETOF refcursor LANGUAGE plpgsql AS $$
#variable_conflict use_variable
DECLARE c refcursor := 'transito';
BEGIN
    IF opc = 2 THEN
        OPEN c FOR SELECT M.Pedido1 AS "Pedido", O.Rastreo AS "Id Rastreo", M.NumeroFactura AS "Factura", M.Movimiento AS "Movimiento",
                          M.Fecha AS "Fecha", D.Articulo AS "Articulo", A.Nombre AS "Nombre articulo", D.Entrada AS "Cantidad", D.CostoNeto AS "Costo"
                   FROM MovtosInvent M INNER JOIN MovtosInventDet D ON D.Movimiento = M.Movimiento AND D.Id_Empresa = M.Id_Empresa
                   INNER JOIN Pedidos O ON O.Pedido = M.Pedido1 LEFT JOIN alm.Articulos A ON A.Articulo = D.Articulo
                   WHERE M.Tipo = 'RECPED' AND (COALESCE(pedido, '') IN ('', '0') OR M.Pedido1 = pedido)
                     AND (COALESCE(rastreo, '') IN ('', '0') OR O.Rastreo = rastreo)
                   ORDER BY M.Fecha, M.Movimiento;
    ELSE
        OPEN c FOR SELECT O.Pedido AS "Pedido", O.Rastreo AS "Id Rastreo", O.Id_Sucursal AS "Sucursal", O.Fecha AS "Fecha Pedido",
                          O.FechaEstimada AS "Fecha Llegada Estimada", O.FechaRecepcion AS "Fecha Recepcion", D.Articulo AS "Articulo",
                          A.Nombre AS "Nombre articulo", D.Pedida AS "Pedida", D.Recibida AS "Recibida", D.CantPendiente AS "En Transito",
                          D.Estatus AS "Estatus"
                   FROM Pedidos O INNER JOIN PedidosDet D ON D.Pedido = O.Pedido LEFT JOIN alm.Articulos A ON A.Articulo = D.Articulo
                   WHERE (COALESCE(empresa, '') IN ('', '0') OR O.Id_Empresa = empresa)
                     AND (COALESCE(sucursal, '') IN ('', '0', 'TODAS', 'TODOS') OR O.Id_Sucursal = sucursal)
                     AND (COALESCE(articulo, '') IN ('', '0') OR D.Articulo = articulo)
                     AND (COALESCE(rastreo, '') IN ('', '0') OR O.Rastreo = rastreo)
                     AND (COALESCE(pedido, '') IN ('', '0') OR O.Pedido = pedido)
                     AND O.Fecha >= fechainicio AND O.Fecha <= fechafin
                   ORDER BY O.Fecha, O.Pedido, D.Renglon;
    END IF;
    RETURN NEXT c;
END $$;

-- Purchase-order tracking: @OpcConsulta 1 one row an order (dates as yyyy-MM-dd text, '-' when
-- missing), 2 the lines of one tracking id.
CREATE OR REPLACE FUNCTION prov.RastreoPedidos(opcconsulta integer DEFAULT 1, sucursal citext DEFAULT '', tipoprod citext DEFAULT '',
                                               rastreo citext DEFAULT '0', articulo citext DEFAULT '0', estatus citext DEFAULT '',
                                               fechainicio timestamp DEFAULT now(), fechafin timestamp DEFAULT now(), proveedor integer DEFAULT 0,
                                               empresa citext DEFAULT '', ierror integer DEFAULT 0, msg text DEFAULT '')
RETURNS SETOF refcursor LANGUAGE plpgsql AS $$
#variable_conflict use_variable
DECLARE c refcursor := 'rastreo';
BEGIN
    IF opcconsulta = 2 THEN
        OPEN c FOR SELECT D.Articulo AS "Articulo", D.Estatus AS "Estatus", A.Nombre AS "Nombre", D.Pedida AS "Pedida", D.Recibida AS "Recibida",
                          D.CantPendiente AS "Pendiente", O.Pedido AS "Pedido"
                   FROM Pedidos O INNER JOIN PedidosDet D ON D.Pedido = O.Pedido LEFT JOIN alm.Articulos A ON A.Articulo = D.Articulo
                   WHERE O.Rastreo = rastreo ORDER BY O.Pedido, D.Renglon;
    ELSE
        OPEN c FOR SELECT O.Rastreo AS "Rastreo", O.Estatus AS "Estatus", to_char(O.Fecha, 'YYYY-MM-DD') AS "Fecha Pedido", O.Id_Sucursal AS "Sucursal",
                          COALESCE(P.Nombre, O.Proveedor) AS "Proveedor", COALESCE(to_char(O.FechaRecepcion, 'YYYY-MM-DD'), '-') AS "Fecha Recepción",
                          COALESCE(to_char(O.FechaEstimada, 'YYYY-MM-DD'), '-') AS "Fecha Llegada Estimada", O.TipoProd AS "Tipo Producto", O.Pedido AS "Pedido"
                   FROM Pedidos O LEFT JOIN Proveedores P ON P.Proveedor = O.Proveedor AND P.Id_Empresa = O.Id_Empresa
                   WHERE (COALESCE(empresa, '') = '' OR O.Id_Empresa = empresa)
                     AND (COALESCE(sucursal, '') IN ('', 'TODAS', 'TODOS') OR O.Id_Sucursal = sucursal)
                     AND (COALESCE(tipoprod, '') IN ('', 'TODOS') OR O.TipoProd = tipoprod)
                     AND (COALESCE(estatus, '') IN ('', 'TODOS') OR O.Estatus = estatus)
                     AND (COALESCE(rastreo, '') IN ('', '0') OR O.Rastreo = rastreo)
                     AND (COALESCE(articulo, '') IN ('', '0') OR EXISTS (SELECT 1 FROM PedidosDet D WHERE D.Pedido = O.Pedido AND D.Articulo = articulo))
                     AND (COALESCE(proveedor, 0) = 0 OR O.Proveedor = proveedor::text)
                     AND O.Fecha >= fechainicio AND O.Fecha <= fechafin AND O.Rastreo <> ''
                   ORDER BY O.Fecha, O.Rastreo;
    END IF;
    RETURN NEXT c;
END $$;

-- Filters of the tracking form: 1 branches, 2 product types, 3 statuses (TODOS first).
CREATE OR REPLACE FUNCTION prov.FiltrosConsultas(opcconsulta integer DEFAULT 1, ierror integer DEFAULT 0, msg text DEFAULT '')
RETURNS SETOF refcursor LANGUAGE plpgsql AS $$
#variable_conflict use_variable
DECLARE c refcursor := 'filtros';
BEGIN
    IF opcconsulta = 2 THEN
        OPEN c FOR SELECT 'TODOS'::citext AS "TipoProd" UNION ALL (SELECT DISTINCT O.TipoProd FROM Pedidos O WHERE O.TipoProd <> '' ORDER BY 1);
    ELSIF opcconsulta = 3 THEN
        OPEN c FOR SELECT 'TODOS'::citext AS "Estatus" UNION ALL (SELECT DISTINCT O.Estatus FROM Pedidos O WHERE O.Rastreo <> '' ORDER BY 1);
    ELSE
        OPEN c FOR SELECT 'TODAS'::citext AS "Id_Sucursal" UNION ALL (SELECT DISTINCT S.Id_Sucursal FROM Gob_Rel_DirEmpSuc S ORDER BY 1);
    END IF;
    RETURN NEXT c;
END $$;

-- Validation of an imported sheet (@Table: SUCURSAL, SKU, NUEVA ASIGNACION, ESTATUS ASIGNACION,
-- INV MINIMO, ESTATUS INV MIN) for one column (@opc 1 SKU, 2 SUCURSAL, 3..6 the rest): the rejected rows, with their reason
-- first; with none, one row holding 0.
CREATE OR REPLACE FUNCTION alm.ValidarParametrosSKU("table" jsonb, opc integer DEFAULT 1, ierror integer DEFAULT 0, msg text DEFAULT '')
RETURNS SETOF refcursor LANGUAGE plpgsql AS $$
#variable_conflict use_variable
DECLARE c refcursor := 'validacion'; n integer;
BEGIN
    CREATE TEMP TABLE IF NOT EXISTS reportes_validacion (Motivo text, Sucursal citext, SKU citext, NuevaAsignacion citext, EstatusAsignacion citext,
                                                         InvMinimo text, EstatusInvMin citext) ON COMMIT DROP;
    DELETE FROM reportes_validacion;
    INSERT INTO reportes_validacion
    SELECT CASE opc WHEN 1 THEN 'SKU NO EXISTE' WHEN 2 THEN 'SUCURSAL NO EXISTE' WHEN 3 THEN 'ASIGNACION DEBE SER A, B O C'
                    WHEN 4 THEN 'ESTATUS DEBE SER ACTIVO O INACTIVO' WHEN 5 THEN 'INVENTARIO MINIMO NEGATIVO' ELSE 'ESTATUS DEBE SER ACTIVO O INACTIVO' END,
           r->>0, r->>1, r->>2, r->>3, r->>4, r->>5
    FROM jsonb_array_elements("table") r
    WHERE CASE opc
            WHEN 1 THEN NOT EXISTS (SELECT 1 FROM alm.Articulos A WHERE A.Articulo = (r->>1)::citext)
            WHEN 2 THEN NOT EXISTS (SELECT 1 FROM Gob_Rel_DirEmpSuc S WHERE S.Id_Sucursal = (r->>0)::citext)
            WHEN 3 THEN COALESCE(upper(r->>2), '') NOT IN ('A', 'B', 'C')
            WHEN 4 THEN COALESCE(upper(r->>3), '') NOT IN ('ACTIVO', 'INACTIVO')
            WHEN 5 THEN COALESCE((r->>4)::numeric, 0) < 0
            ELSE COALESCE(upper(r->>5), '') NOT IN ('ACTIVO', 'INACTIVO') END;
    SELECT COUNT(*) INTO n FROM reportes_validacion;
    IF n = 0 THEN
        OPEN c FOR SELECT 0 AS "Resultado";
    ELSE
        OPEN c FOR SELECT V.Motivo AS "Motivo", V.Sucursal AS "SUCURSAL", V.SKU AS "SKU", V.NuevaAsignacion AS "NUEVA ASIGNACION",
                          V.EstatusAsignacion AS "ESTATUS ASIGNACION", V.InvMinimo AS "INV MINIMO", V.EstatusInvMin AS "ESTATUS INV MIN"
                   FROM reportes_validacion V;
    END IF;
    RETURN NEXT c;
END $$;

-- Loads a validated sheet into alm.ParametrosSKU (one row a branch and SKU); returns CORRECTO.
CREATE OR REPLACE FUNCTION alm.CargaParametrosSKU("table" jsonb, opc integer DEFAULT 1, ierror integer DEFAULT 0, msg text DEFAULT '')
RETURNS TABLE (Resultado text) LANGUAGE plpgsql AS $$
#variable_conflict use_variable
BEGIN
    INSERT INTO alm.ParametrosSKU AS P (Id_Sucursal, SKU, TipoABC, EstatusAsignacion, InvMinimo, InvSugerido, EstatusInvMin, Fum)
    SELECT (r->>0)::citext, (r->>1)::citext, upper(r->>2), upper(r->>3), COALESCE((r->>4)::numeric, 0), COALESCE((r->>4)::numeric, 0) * 2, upper(r->>5), now()
    FROM jsonb_array_elements("table") r
    ON CONFLICT (Id_Sucursal, SKU) DO UPDATE SET TipoABC = EXCLUDED.TipoABC, EstatusAsignacion = EXCLUDED.EstatusAsignacion,
        InvMinimo = EXCLUDED.InvMinimo, InvSugerido = EXCLUDED.InvSugerido, EstatusInvMin = EXCLUDED.EstatusInvMin, Fum = now();
    RETURN QUERY SELECT 'CORRECTO'::text;
END $$;

-- ---------------------------------------------------------------------------------------------
-- Seed of the dashboards, purchasing and transit. Invoices of March 2024 (all branches):
--   RPF0000001 MATRIZ   promise 1 day,  on time, 5 of 5  -> on time, complete
--   RPF0000003 MATRIZ   promise 7 days, late,    4 of 4  -> late, complete
--   RPF0000004 SALTILLO promise 1 day,  on time, 8 of 10 -> on time, incomplete
--   RPF0000005 SALTILLO promise 30 days, on time, 2 of 2 -> on time, complete
-- so NeSe (on time) 75 %, Fill Rate (complete) 75 %, OTIF 50 %; MATRIZ 50/100/50, SALTILLO 100/50/50.
-- ---------------------------------------------------------------------------------------------
UPDATE Gob_Rel_DirEmpSuc SET Region = 'NORESTE', Zona = 'MONTERREY' WHERE Id_Sucursal = 'MATRIZ';
UPDATE Gob_Rel_DirEmpSuc SET Region = 'NORESTE', Zona = 'COAHUILA' WHERE Id_Sucursal = 'SALTILLO';

UPDATE Facturas SET FechaPromesa = '2024-03-02 12:00', FechaEntrega = '2024-03-02 10:00', DiasPromesa = 1 WHERE Movimiento = 'RPF0000001';
INSERT INTO Facturas (Movimiento, Id_Empresa, Id_Sucursal, TipoDocto, Estatus, Id_Cliente, Fecha, Folio, FechaPromesa, FechaEntrega, DiasPromesa) VALUES
 ('RPF0000003', 'EAGLE', 'MATRIZ', 'FACTURA', 'ACTUALIZAD', '1001', '2024-03-05 12:00', 3, '2024-03-12 12:00', '2024-03-14 09:00', 7),
 ('RPF0000004', 'EAGLE', 'SALTILLO', 'FACTURA', 'ACTUALIZAD', '1001', '2024-03-08 12:00', 4, '2024-03-09 12:00', '2024-03-09 11:00', 1),
 ('RPF0000005', 'EAGLE', 'SALTILLO', 'FACTURA', 'ACTUALIZAD', '1001', '2024-03-20 12:00', 5, '2024-04-19 12:00', '2024-03-25 11:00', 30)
ON CONFLICT DO NOTHING;
INSERT INTO FacturasDet (Movimiento, Renglon, Articulo, Pedida, Cantidad) VALUES
 ('RPF0000003', 1, '900003', 4, 4), ('RPF0000004', 1, '900001', 10, 8), ('RPF0000005', 1, '900001', 2, 2);

-- Purchasing parameters: per SKU (branch '') and per branch (critical / suggested stock).
INSERT INTO alm.ParametrosSKU (Id_Sucursal, SKU, Suministro, Fijo, DiasTransito, TiempoRev, RevExtra, TipoABC, InvMinimo, InvSugerido, MultiplosCompra, UnidadesTarima) VALUES
 ('', '900001', 'MTS', 0, 10, 7, 0, 'AX', 0, 0, 4, 40),
 ('', '900002', 'MTO', 0, 15, 7, 0, 'CZ', 0, 0, 1, 100),
 ('', '900003', 'MTS', 0, 5, 7, 0, 'BY', 0, 0, 1, 50),
 ('MATRIZ', '900001', 'MTS', 0, 10, 7, 0, 'A', 10, 20, 1, 1),
 ('MATRIZ', '900003', 'MTS', 0, 5, 7, 0, 'B', 5, 10, 1, 1),
 ('SALTILLO', '900001', 'MTS', 0, 10, 7, 0, 'A', 4, 8, 1, 1)
ON CONFLICT DO NOTHING;
INSERT INTO alm.ArticulosAgrupados (SKU, Articulo) VALUES ('900001', '900002') ON CONFLICT DO NOTHING;

-- Tracked purchase orders: TRK-001 received on 2024-01-10 (RPK0000001 is its receipt), TRK-002
-- still in transit and past its estimated arrival, one of its lines cancelled.
UPDATE Pedidos SET Rastreo = 'TRK-001', TipoProd = 'LUBRICANTES', FechaEstimada = '2024-01-08', FechaRecepcion = '2024-01-10', Proveedor = '100', Estatus = 'RECIBIDO'
WHERE Pedido = 'RPO0000001';
UPDATE MovtosInvent SET Pedido1 = 'RPO0000001' WHERE Movimiento = 'RPK0000001';
INSERT INTO Pedidos (Pedido, Id_Empresa, Id_Sucursal, Fecha, Estatus, Observ1, Rastreo, TipoProd, FechaEstimada, Proveedor) VALUES
 ('RPO0000002', 'EAGLE', 'MATRIZ', '2024-03-18', 'TRANSITO', 'REPOSICION', 'TRK-002', 'LUBRICANTES', '2024-04-01', '100') ON CONFLICT DO NOTHING;
INSERT INTO PedidosDet (Pedido, Renglon, Id_Empresa, Id_Sucursal, Articulo, Pedida, Recibida, CantPendiente, Costo, Estatus) VALUES
 ('RPO0000002', 1, 'EAGLE', 'MATRIZ', '900001', 20, 0, 20, 120, 'ACTIVO'),
 ('RPO0000002', 2, 'EAGLE', 'MATRIZ', '900002', 5, 0, 0, 50, 'ELIMINADO');
