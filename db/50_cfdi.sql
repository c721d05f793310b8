-- calvaTix, CFDI 4.0: the company's fiscal data, the invoice/note/payment tables the
-- CFDI builders read, the CFDI de traslado of a transfer, the store of stamped XMLs and acuses,
-- and the procedures CfdiTimbrar and Conexiones.Cfdi call. PostgreSQL dialect.

-- Company and branch fiscal data (Gob_Empresas, Gob_Rel_DirEmpSuc are the base's).
ALTER TABLE Gob_Empresas ADD COLUMN IF NOT EXISTS Empresa citext NOT NULL DEFAULT '';
ALTER TABLE Gob_Empresas ADD COLUMN IF NOT EXISTS c_RegimenFiscal citext;
ALTER TABLE Gob_Rel_DirEmpSuc ADD COLUMN IF NOT EXISTS CPostal citext NOT NULL DEFAULT '';
UPDATE Gob_Empresas SET Empresa = Nombre, c_RegimenFiscal = '601' WHERE Empresa = '';
UPDATE Gob_Rel_DirEmpSuc SET CPostal = CASE Id_Sucursal WHEN 'SALTILLO' THEN '25000' ELSE '64000' END WHERE CPostal = '';

-- Invoices: facturas and facturasdet are the delivery-orders part's (30_reparto_ordenes.sql).
CREATE TABLE IF NOT EXISTS Cli_TipoDoctos (
    Tipo citext NOT NULL,
    Id_Empresa citext NOT NULL,
    c_TipoComprobante citext NOT NULL DEFAULT 'I',
    PRIMARY KEY (Tipo, Id_Empresa)
);

CREATE TABLE IF NOT EXISTS Cli_CFDI_Relacionados (
    Cve_Documento citext NOT NULL,
    UUID_Rel citext NOT NULL,
    c_TipoRelacion citext NOT NULL DEFAULT '04'
);

CREATE TABLE IF NOT EXISTS MovtosArticulosPedimento (
    Movimiento citext NOT NULL,
    Articulo citext NOT NULL,
    Pedimento citext NOT NULL
);

-- Customer account statement (the delivery-orders part's Cli_edocta): credit/debit notes and the
-- CFDI data of each document.
ALTER TABLE CLI_EdoCta ADD COLUMN IF NOT EXISTS Id_Sucursal citext NOT NULL DEFAULT '';
ALTER TABLE CLI_EdoCta ADD COLUMN IF NOT EXISTS TipoDoc citext NOT NULL DEFAULT '';
ALTER TABLE CLI_EdoCta ADD COLUMN IF NOT EXISTS CveTipoDocto citext NOT NULL DEFAULT '';
ALTER TABLE CLI_EdoCta ADD COLUMN IF NOT EXISTS Numero integer NOT NULL DEFAULT 0;
ALTER TABLE CLI_EdoCta ADD COLUMN IF NOT EXISTS Fecha timestamp NOT NULL DEFAULT now();
ALTER TABLE CLI_EdoCta ADD COLUMN IF NOT EXISTS c_FormaPago citext;
ALTER TABLE CLI_EdoCta ADD COLUMN IF NOT EXISTS c_MetodoPago citext;
ALTER TABLE CLI_EdoCta ADD COLUMN IF NOT EXISTS Importe numeric(18,4) NOT NULL DEFAULT 0;
ALTER TABLE CLI_EdoCta ADD COLUMN IF NOT EXISTS Iva numeric(18,4) NOT NULL DEFAULT 0;
ALTER TABLE CLI_EdoCta ADD COLUMN IF NOT EXISTS Retencion numeric(18,4) NOT NULL DEFAULT 0;
ALTER TABLE CLI_EdoCta ADD COLUMN IF NOT EXISTS Total numeric(18,4) NOT NULL DEFAULT 0;
ALTER TABLE CLI_EdoCta ADD COLUMN IF NOT EXISTS NoCtaPago citext;
ALTER TABLE CLI_EdoCta ADD COLUMN IF NOT EXISTS SerieFiscal citext NOT NULL DEFAULT '';
ALTER TABLE CLI_EdoCta ADD COLUMN IF NOT EXISTS TCambio numeric(18,4) NOT NULL DEFAULT 1;
ALTER TABLE CLI_EdoCta ADD COLUMN IF NOT EXISTS c_Moneda citext;
ALTER TABLE CLI_EdoCta ADD COLUMN IF NOT EXISTS Rfc citext NOT NULL DEFAULT '';
ALTER TABLE CLI_EdoCta ADD COLUMN IF NOT EXISTS Nombre citext NOT NULL DEFAULT '';
ALTER TABLE CLI_EdoCta ADD COLUMN IF NOT EXISTS c_RegimenFiscal citext;
ALTER TABLE CLI_EdoCta ADD COLUMN IF NOT EXISTS c_UsoCFDI citext;
ALTER TABLE CLI_EdoCta ADD COLUMN IF NOT EXISTS CPostal_Fiscal citext;
ALTER TABLE CLI_EdoCta ADD COLUMN IF NOT EXISTS Concepto citext NOT NULL DEFAULT '';
ALTER TABLE CLI_EdoCta ADD COLUMN IF NOT EXISTS c_ClaveUnidad citext;
ALTER TABLE CLI_EdoCta ADD COLUMN IF NOT EXISTS c_ClaveProdServ citext;
ALTER TABLE CLI_EdoCta ADD COLUMN IF NOT EXISTS c_TipoFactor citext;
ALTER TABLE CLI_EdoCta ADD COLUMN IF NOT EXISTS c_Tasa numeric(18,6);
ALTER TABLE CLI_EdoCta ADD COLUMN IF NOT EXISTS c_Impuesto citext;
ALTER TABLE CLI_EdoCta ADD COLUMN IF NOT EXISTS c_TipoFactorR citext;
ALTER TABLE CLI_EdoCta ADD COLUMN IF NOT EXISTS c_TasaR numeric(18,6);
ALTER TABLE CLI_EdoCta ADD COLUMN IF NOT EXISTS c_ImpuestoR citext;
ALTER TABLE CLI_EdoCta ADD COLUMN IF NOT EXISTS CFDI_XML text;
ALTER TABLE CLI_EdoCta ADD COLUMN IF NOT EXISTS sat_CodigoEstatus citext;
ALTER TABLE CLI_EdoCta ADD COLUMN IF NOT EXISTS sat_EsCancelable citext;
ALTER TABLE CLI_EdoCta ADD COLUMN IF NOT EXISTS sat_Estado citext;
ALTER TABLE CLI_EdoCta ADD COLUMN IF NOT EXISTS sat_EstatusCancelacion citext;

-- The store of stamped CFDIs and cancellation acuses (CLI_SP_SetInfo_FiscalBD / SP_GetXML).
CREATE TABLE IF NOT EXISTS CFDI_Info (
    Cve_Documento citext PRIMARY KEY,
    XML text NOT NULL DEFAULT '',
    UUID citext NOT NULL DEFAULT '',
    FechaTimbrado timestamp,
    Estado citext NOT NULL DEFAULT '',
    AcuseCANC citext NOT NULL DEFAULT '',
    FechaCancelacion timestamp,
    sat_CodigoEstatus citext NOT NULL DEFAULT '',
    sat_EsCancelable citext NOT NULL DEFAULT '',
    sat_Estado citext NOT NULL DEFAULT '',
    sat_EstatusCancelacion citext NOT NULL DEFAULT ''
);

-- iOpc 1: a stamped CFDI; iOpc 2: the cancellation acuse of a stored one.
CREATE OR REPLACE FUNCTION CLI_SP_SetInfo_FiscalBD(iopc integer, scve_documento text, sxml text DEFAULT NULL,
    dfechatimbrado timestamp DEFAULT NULL, suuid text DEFAULT '', sacusecanc text DEFAULT '',
    sat_codigoestatus text DEFAULT '', sat_escancelable text DEFAULT '', sat_estado text DEFAULT '',
    sat_estatuscancelacion text DEFAULT '', OUT ierror integer, OUT msg text) AS $$
#variable_conflict use_column
BEGIN
    ierror := 0; msg := '';
    IF iopc = 1 THEN
        INSERT INTO CFDI_Info (Cve_Documento, XML, UUID, FechaTimbrado, Estado, sat_CodigoEstatus, sat_EsCancelable, sat_Estado, sat_EstatusCancelacion)
        VALUES (scve_documento, coalesce(sxml, ''), coalesce(suuid, ''), dfechatimbrado, 'Vigente', coalesce($7, ''),
                coalesce($8, ''), coalesce($9, ''), coalesce($10, ''))
        ON CONFLICT (Cve_Documento) DO UPDATE SET XML = EXCLUDED.XML, UUID = EXCLUDED.UUID, FechaTimbrado = EXCLUDED.FechaTimbrado,
            Estado = 'Vigente', sat_CodigoEstatus = EXCLUDED.sat_CodigoEstatus, sat_Estado = EXCLUDED.sat_Estado;
        UPDATE CLI_EdoCta SET CFDI_UUID = suuid, CFDI_XML = sxml, sat_Estado = 'Vigente' WHERE Cve_Documento = scve_documento;
    ELSIF iopc = 2 THEN
        UPDATE CFDI_Info SET AcuseCANC = coalesce(sacusecanc, ''), FechaCancelacion = dfechatimbrado, Estado = 'Cancelado',
            sat_CodigoEstatus = coalesce($7, ''), sat_EsCancelable = coalesce($8, ''),
            sat_Estado = coalesce($9, ''), sat_EstatusCancelacion = coalesce($10, '')
        WHERE Cve_Documento = scve_documento;
        IF NOT FOUND THEN ierror := 1; msg := 'No existe el CFDI ' || scve_documento; END IF;
        UPDATE ccp.trasladoCartaPorteTab SET Estatus = 'CANCELADA' WHERE LlaveGeneradaCartaPorte = scve_documento;
    ELSE
        ierror := 1; msg := 'Opcion no valida';
    END IF;
END $$ LANGUAGE plpgsql;

CREATE OR REPLACE FUNCTION SP_GetXML(scve_documento text, OUT sxml text, OUT ierror integer, OUT msg text) AS $$
BEGIN
    SELECT XML INTO sxml FROM CFDI_Info WHERE Cve_Documento = scve_documento;
    IF sxml IS NULL THEN ierror := 1; msg := 'No existe el XML de ' || scve_documento; sxml := '';
    ELSE ierror := 0; msg := ''; END IF;
END $$ LANGUAGE plpgsql;

CREATE OR REPLACE FUNCTION CLI_SP_UUID_Temp() RETURNS TABLE (UUID text) AS $$
    SELECT upper(md5(random()::text || clock_timestamp()::text)::uuid::text);
$$ LANGUAGE sql;

-- Payments (the payment complement's procedures read these).
CREATE TABLE IF NOT EXISTS CFDI_Pagos (
    Movimiento citext PRIMARY KEY, Id_Empresa citext NOT NULL DEFAULT '', Id_Sucursal citext NOT NULL DEFAULT '',
    Cve_Documento citext NOT NULL DEFAULT '', Folio integer NOT NULL DEFAULT 0, Fecha timestamp NOT NULL DEFAULT now(),
    c_FormaPago citext NOT NULL DEFAULT '03', Total numeric(18,2) NOT NULL DEFAULT 0, SerieFiscal citext NOT NULL DEFAULT 'P',
    TCambio numeric(18,4) NOT NULL DEFAULT 1, c_Moneda citext NOT NULL DEFAULT 'MXN',
    CtaOrdenante citext NOT NULL DEFAULT '', RFCBancoOrdenante citext NOT NULL DEFAULT '', CtaDestino citext NOT NULL DEFAULT '', RfcBancoDestino citext NOT NULL DEFAULT '',
    RFC_R citext NOT NULL DEFAULT '', Nombre_R citext NOT NULL DEFAULT '', c_RegimenFiscal_R citext NOT NULL DEFAULT '', c_CPostal_R citext NOT NULL DEFAULT '',
    TotalRetencionesIVAPago numeric(18,2) NOT NULL DEFAULT 0, TotalRetencionesISRPago numeric(18,2) NOT NULL DEFAULT 0, TotalRetencionesIEPSPago numeric(18,2) NOT NULL DEFAULT 0,
    TotalTrasladosBaseIVA16Pago numeric(18,2) NOT NULL DEFAULT 0, TotalTrasladosImpuestoIVA16Pago numeric(18,2) NOT NULL DEFAULT 0,
    TotalTrasladosBaseIVA8Pago numeric(18,2) NOT NULL DEFAULT 0, TotalTrasladosImpuestoIVA8Pago numeric(18,2) NOT NULL DEFAULT 0,
    TotalTrasladosBaseIVA0Pago numeric(18,2) NOT NULL DEFAULT 0, TotalTrasladosImpuestoIVA0Pago numeric(18,2) NOT NULL DEFAULT 0,
    TotalTrasladosBaseIVAExentoPago numeric(18,2) NOT NULL DEFAULT 0
);
CREATE TABLE IF NOT EXISTS CFDI_PagosDR (
    Movimiento citext NOT NULL, Cve_Documento citext NOT NULL, tCambioP numeric(18,4) NOT NULL DEFAULT 1,
    metodoDePago_Fact citext NOT NULL DEFAULT 'PPD', c_MonedaFac citext NOT NULL DEFAULT 'MXN', CFDI_UUID citext NOT NULL DEFAULT '',
    SerieFac citext NOT NULL DEFAULT '', FolioFac citext NOT NULL DEFAULT '', parcialidad integer NOT NULL DEFAULT 1,
    saldoant_Fact numeric(18,2) NOT NULL DEFAULT 0, abono_Fact numeric(18,2) NOT NULL DEFAULT 0, saldoact_Fact numeric(18,2) NOT NULL DEFAULT 0,
    ObjImpDR citext NOT NULL DEFAULT '02', PRIMARY KEY (Movimiento, Cve_Documento)
);
CREATE TABLE IF NOT EXISTS CFDI_PagosImp (
    Movimiento citext NOT NULL, Cve_Documento citext NOT NULL, Tipo citext NOT NULL DEFAULT 'T', c_Impuesto citext NOT NULL DEFAULT '002',
    BaseDR numeric(18,6) NOT NULL DEFAULT 0, ImporteDr numeric(18,6) NOT NULL DEFAULT 0, c_Tasa numeric(18,6) NOT NULL DEFAULT 0.16, c_TipoFactor citext NOT NULL DEFAULT 'Tasa'
);

CREATE OR REPLACE FUNCTION CFDI_SP_ReporteCFDI_PAGOS(cve_documento text) RETURNS TABLE (
    anio integer, mes integer, dia integer, Cve_Documento text, folio integer, Fecha timestamp, c_FormaPago text, Total numeric,
    c_TipoDeComprobante text, c_LugarDeExpedicion text, SerieFiscal text, tcambio numeric, c_Moneda text, c_ObjImpuesto text,
    CtaOrdenante text, RFCBancoOrdenante text, CtaDestino text, RfcBancoDestino text,
    RFC_E text, Nombre_E text, c_RegimenFiscal text, RFC_R text, Nombre_R text, c_RegimenFiscal_R text, c_CPostal_R text, c_UsoCFDI text,
    TotalRetencionesIVAPago numeric, TotalRetencionesISRPago numeric, TotalRetencionesIEPSPago numeric,
    TotalTrasladosBaseIVA16Pago numeric, TotalTrasladosImpuestoIVA16Pago numeric, TotalTrasladosBaseIVA8Pago numeric, TotalTrasladosImpuestoIVA8Pago numeric,
    TotalTrasladosBaseIVA0Pago numeric, TotalTrasladosImpuestoIVA0Pago numeric, TotalTrasladosBaseIVAExentoPago numeric, t_Total numeric,
    Cantidad numeric, c_ClaveUnidad text, unidadvta text, concepto text, c_ClaveProdServ text, ImporteArticulo numeric, Articulo text,
    b_t_Impuesto text, impuesto numeric, b_r_Impuesto text, impRetencion numeric, c_TipoFactor text, c_Tasa numeric, c_Impuesto text,
    c_TipoFactorR text, c_TasaR numeric, c_ImpuestoR text) AS $$
    SELECT extract(year FROM P.Fecha)::int, extract(month FROM P.Fecha)::int, extract(day FROM P.Fecha)::int, P.Movimiento::text, P.Folio, P.Fecha,
        P.c_FormaPago::text, P.Total, 'P', S.CPostal::text, P.SerieFiscal::text, P.TCambio, P.c_Moneda::text, '01',
        P.CtaOrdenante::text, P.RFCBancoOrdenante::text, P.CtaDestino::text, P.RfcBancoDestino::text,
        E.Rfc::text, E.Empresa::text, coalesce(E.c_RegimenFiscal, 'X')::text, P.RFC_R::text, P.Nombre_R::text, P.c_RegimenFiscal_R::text, P.c_CPostal_R::text, 'CP01',
        P.TotalRetencionesIVAPago, P.TotalRetencionesISRPago, P.TotalRetencionesIEPSPago, P.TotalTrasladosBaseIVA16Pago, P.TotalTrasladosImpuestoIVA16Pago,
        P.TotalTrasladosBaseIVA8Pago, P.TotalTrasladosImpuestoIVA8Pago, P.TotalTrasladosBaseIVA0Pago, P.TotalTrasladosImpuestoIVA0Pago, P.TotalTrasladosBaseIVAExentoPago, P.Total,
        1::numeric, 'ACT', 'ACTIVIDAD', 'Pago', '84111506', 0::numeric, '000000', 'FALSE', 0::numeric, 'FALSE', 0::numeric, 'X', 0::numeric, 'X', 'X', 0::numeric, 'X'
    FROM CFDI_Pagos P JOIN Gob_Empresas E ON E.Id_Empresa = P.Id_Empresa
    JOIN Gob_Rel_DirEmpSuc S ON S.Id_Empresa = P.Id_Empresa AND S.Id_Sucursal = P.Id_Sucursal
    WHERE P.Movimiento = $1;
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION CFDI_SP_ReporteCFDI_PAGOS_DR(cve_documento text) RETURNS TABLE (
    tCambioP numeric, Cve_Documento text, metodoDePago_Fact text, c_MonedaFac text, CFDI_UUID text, SerieFac text, FolioFac text,
    parcialidad integer, saldoant_Fact numeric, abono_Fact numeric, saldoact_Fact numeric, ObjImpDR text) AS $$
    SELECT D.tCambioP, D.Cve_Documento::text, D.metodoDePago_Fact::text, D.c_MonedaFac::text, D.CFDI_UUID::text, D.SerieFac::text, D.FolioFac::text,
        D.parcialidad, D.saldoant_Fact, D.abono_Fact, D.saldoact_Fact, D.ObjImpDR::text
    FROM CFDI_PagosDR D WHERE D.Movimiento = $1 ORDER BY D.Cve_Documento;
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION CFDI_SP_ReporteCFDI_PAGOS_IMP_DRxDoc(cve_documento text, cve_documentodr text) RETURNS TABLE (
    Tipo text, c_Impuesto text, BaseDR numeric, ImporteDr numeric, c_Tasa numeric, c_TipoFactor text) AS $$
    SELECT I.Tipo::text, I.c_Impuesto::text, I.BaseDR, I.ImporteDr, I.c_Tasa, I.c_TipoFactor::text
    FROM CFDI_PagosImp I WHERE I.Movimiento = cve_documento AND I.Cve_Documento = cve_documentodr;
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION CFDI_SP_ReporteCFDI_PAGOS_Imp_P(cve_documento text) RETURNS TABLE (
    Tipo text, c_Impuesto text, BaseDR numeric, ImporteDr numeric, c_Tasa numeric, c_TipoFactor text) AS $$
    SELECT I.Tipo::text, I.c_Impuesto::text, sum(I.BaseDR), sum(I.ImporteDr), I.c_Tasa, I.c_TipoFactor::text
    FROM CFDI_PagosImp I WHERE I.Movimiento = cve_documento GROUP BY I.Tipo, I.c_Impuesto, I.c_Tasa, I.c_TipoFactor;
$$ LANGUAGE sql;

-- CFDI de traslado of a transfer (FrmTraspasos): one record a movement, with the Carta Porte
-- data FrmTrasladoCartaPorte captures. movtosinvent is the warehouse part's.
CREATE SEQUENCE IF NOT EXISTS CFDI_Traslados_Folio;
CREATE TABLE IF NOT EXISTS CFDI_Traslados (
    Movimiento_CFDI citext PRIMARY KEY,
    Id_Empresa citext NOT NULL,
    Movimiento citext NOT NULL,
    Id_Cliente citext NOT NULL DEFAULT '',
    Tipo citext NOT NULL DEFAULT 'TRASPASO',
    Folio integer NOT NULL,
    Fecha timestamp NOT NULL DEFAULT date_trunc('second', now()),
    ConCartaPorte boolean NOT NULL DEFAULT false,
    PlacaVM citext NOT NULL DEFAULT '', ConfigVehicular citext NOT NULL DEFAULT '', AnioModeloVM integer NOT NULL DEFAULT 0,
    PermSCT citext NOT NULL DEFAULT '', NumPermisoSCT citext NOT NULL DEFAULT '',
    AseguraRespCivil citext NOT NULL DEFAULT '', PolizaRespCivil citext NOT NULL DEFAULT '',
    RFCOperador citext NOT NULL DEFAULT '', NombreOperador citext NOT NULL DEFAULT '', NumLicencia citext NOT NULL DEFAULT '',
    DistanciaRecorrida numeric(18,2) NOT NULL DEFAULT 0,
    UUID citext NOT NULL DEFAULT '',
    XML text NOT NULL DEFAULT '',
    Estatus citext NOT NULL DEFAULT 'CAPTURA',
    Id_Usuario citext NOT NULL DEFAULT ''
);

CREATE OR REPLACE FUNCTION CFDI_SP_Insertar_Traslado(id_empresa text, movimiento text, id_cliente text DEFAULT 'XXX', iopc integer DEFAULT 0,
    tipo text DEFAULT 'TRASPASO', id_usuario text DEFAULT '') RETURNS TABLE (Movimiento_CFDI text) AS $$
DECLARE f integer; k text;
BEGIN
    IF NOT EXISTS (SELECT 1 FROM movtosinvent m WHERE m.Movimiento = CFDI_SP_Insertar_Traslado.movimiento AND m.Estatus = 'ACTUALIZAD') THEN
        RAISE EXCEPTION 'El movimiento % no existe o no esta actualizado', CFDI_SP_Insertar_Traslado.movimiento;
    END IF;
    SELECT t.Movimiento_CFDI INTO k FROM CFDI_Traslados t WHERE t.Movimiento = CFDI_SP_Insertar_Traslado.movimiento AND t.Estatus <> 'CANCELADO';
    IF k IS NULL THEN
        f := nextval('CFDI_Traslados_Folio');
        k := 'TCP' || lpad(f::text, 7, '0');
        INSERT INTO CFDI_Traslados (Movimiento_CFDI, Id_Empresa, Movimiento, Id_Cliente, Tipo, Folio, ConCartaPorte, Id_Usuario)
        VALUES (k, id_empresa, CFDI_SP_Insertar_Traslado.movimiento, id_cliente, tipo, f, iopc = 1, id_usuario);
    ELSE
        UPDATE CFDI_Traslados SET ConCartaPorte = (iopc = 1) WHERE CFDI_Traslados.Movimiento_CFDI = k;
    END IF;
    UPDATE movtosinvent SET CFDI_Traslado = k WHERE movtosinvent.Movimiento = CFDI_SP_Insertar_Traslado.movimiento;
    RETURN QUERY SELECT k;
END $$ LANGUAGE plpgsql;

-- One row a line of the movement, with the header, issuer and Carta Porte data repeated.
CREATE OR REPLACE FUNCTION CFDI_SP_Traslado_Datos(movimiento_cfdi text) RETURNS TABLE (
    Movimiento_CFDI text, Movimiento text, Serie text, Folio text, Fecha timestamp, Rfc text, Nombre text, c_RegimenFiscal text,
    CPostal text, CPostalDestino text, Id_Sucursal text, Id_Sucursal1 text, ConCartaPorte boolean,
    PlacaVM text, ConfigVehicular text, AnioModeloVM integer, PermSCT text, NumPermisoSCT text, AseguraRespCivil text, PolizaRespCivil text,
    RFCOperador text, NombreOperador text, NumLicencia text, DistanciaRecorrida numeric,
    Articulo text, Descripcion text, Cantidad numeric, UnidadVta text, c_ClaveProdServ text, c_ClaveUnidad text, PesoEnKg numeric) AS $$
    SELECT T.Movimiento_CFDI::text, T.Movimiento::text, 'TCP', T.Folio::text, T.Fecha, E.Rfc::text, E.Empresa::text, coalesce(E.c_RegimenFiscal, '601')::text,
        coalesce(S.CPostal, '')::text, coalesce(S1.CPostal, '')::text, M.Id_Sucursal::text, M.Id_Sucursal1::text, T.ConCartaPorte,
        T.PlacaVM::text, T.ConfigVehicular::text, T.AnioModeloVM, T.PermSCT::text, T.NumPermisoSCT::text, T.AseguraRespCivil::text, T.PolizaRespCivil::text,
        T.RFCOperador::text, T.NombreOperador::text, T.NumLicencia::text, T.DistanciaRecorrida,
        D.Articulo::text, coalesce(A.Nombre, D.Articulo)::text, D.Cantidad, coalesce(A.UnidadVta, 'PZA')::text,
        coalesce(nullif(A.c_ClaveProdServ, ''), '01010101')::text, coalesce(nullif(A.c_ClaveUnidad, ''), 'H87')::text, D.Cantidad
    FROM CFDI_Traslados T
    JOIN movtosinvent M ON M.Movimiento = T.Movimiento
    JOIN movtosinventdet D ON D.Movimiento = T.Movimiento
    JOIN Gob_Empresas E ON E.Id_Empresa = T.Id_Empresa
    LEFT JOIN Gob_Rel_DirEmpSuc S ON S.Id_Empresa = M.Id_Empresa AND S.Id_Sucursal = M.Id_Sucursal
    LEFT JOIN Gob_Rel_DirEmpSuc S1 ON S1.Id_Empresa = M.Id_Empresa AND S1.Id_Sucursal = M.Id_Sucursal1
    LEFT JOIN alm.Articulos A ON A.Id_Empresa = M.Id_Empresa AND A.Articulo = D.Articulo
    WHERE T.Movimiento_CFDI = $1
    ORDER BY D.Renglon;
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION CFDI_SP_Guarda_XML_Traslado(movimiento_cfdi text, xml text) RETURNS void AS $$
    UPDATE CFDI_Traslados SET XML = CFDI_SP_Guarda_XML_Traslado.xml, Estatus = 'TIMBRADO',
        UUID = coalesce(substring(CFDI_SP_Guarda_XML_Traslado.xml FROM 'UUID="([^"]+)"'), '')
    WHERE Movimiento_CFDI = CFDI_SP_Guarda_XML_Traslado.movimiento_cfdi;
    UPDATE movtosinvent SET XML_Traslado = CFDI_SP_Guarda_XML_Traslado.xml
    WHERE Movimiento = (SELECT Movimiento FROM CFDI_Traslados WHERE Movimiento_CFDI = CFDI_SP_Guarda_XML_Traslado.movimiento_cfdi);
$$ LANGUAGE sql;

-- Seed: the company's tax regime, document types, a note and a payment to stamp.
INSERT INTO Cli_TipoDoctos (Tipo, Id_Empresa, c_TipoComprobante) VALUES ('FAC', 'EAGLE', 'I'), ('NCR', 'EAGLE', 'E'), ('NCA', 'EAGLE', 'I')
ON CONFLICT DO NOTHING;

CREATE OR REPLACE FUNCTION CFDI_SP_Guarda_CartaPorte_Traslado(movimiento text, placavm text, configvehicular text, aniomodelovm integer,
    permsct text, numpermisosct text, aseguraresp text, polizaresp text, rfcoperador text, nombreoperador text, numlicencia text,
    distancia numeric) RETURNS void AS $$
    UPDATE CFDI_Traslados SET PlacaVM = $2, ConfigVehicular = $3, AnioModeloVM = $4, PermSCT = $5,
        NumPermisoSCT = $6, AseguraRespCivil = aseguraresp, PolizaRespCivil = polizaresp, RFCOperador = $9,
        NombreOperador = $10, NumLicencia = $11, DistanciaRecorrida = distancia, ConCartaPorte = true
    WHERE CFDI_Traslados.Movimiento = CFDI_SP_Guarda_CartaPorte_Traslado.movimiento AND Estatus <> 'CANCELADO';
$$ LANGUAGE sql;
