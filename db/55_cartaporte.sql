-- calvaTix, Carta Porte: waybills of the ccp schema (header, locations, goods,
-- transport, driver), their SAT catalogues and validation parameters, and the ccp procedures
-- the CreacionCartaPorte classes call. PostgreSQL dialect. Saving procedures answer through the
-- OUT pair parbitexito / parcadmensaje (ConexionesCartaPorte.AnadeParametrosSalida).

-- Header: one row a waybill, with its two keys (traslado and carta porte).
CREATE SEQUENCE IF NOT EXISTS ccp.Folio;
CREATE TABLE IF NOT EXISTS ccp.trasladoCartaPorteTab (
    LlaveGeneradaCartaPorte citext PRIMARY KEY,
    LlaveGeneradaTraslado citext NOT NULL UNIQUE,
    IdEmpresa citext NOT NULL DEFAULT '',
    IdSucursal citext NOT NULL DEFAULT '',
    Estatus citext NOT NULL DEFAULT 'CAPTURA',
    FacturaRelacionada citext NOT NULL DEFAULT '',
    Usuario citext NOT NULL DEFAULT '',
    FechaAlta timestamp NOT NULL DEFAULT now(),
    XmlCompleto text NOT NULL DEFAULT '',
    TimbreFiscal text NOT NULL DEFAULT ''
);

CREATE TABLE IF NOT EXISTS ccp.Ubicaciones (
    IDUbicacion citext NOT NULL,
    LlaveGeneradaCartaPorte citext NOT NULL,
    TipoUbicacion citext NOT NULL DEFAULT '',
    EsOrigen boolean NOT NULL DEFAULT false, EsDestinoIntermedio boolean NOT NULL DEFAULT false, EsDestinoFinal boolean NOT NULL DEFAULT false,
    EsPersonaFisica boolean NOT NULL DEFAULT false, EsPersonaMoral boolean NOT NULL DEFAULT false, EsExtranjero boolean NOT NULL DEFAULT false,
    Rfc citext NOT NULL DEFAULT '', NumRegIdTrib citext NOT NULL DEFAULT '', NombreRazonSocial citext NOT NULL DEFAULT '',
    ApellidoPaterno citext NOT NULL DEFAULT '', ApellidoMaterno citext NOT NULL DEFAULT '',
    CodigoPostalResidenciaFiscal citext NOT NULL DEFAULT '', ResidenciaFiscal citext NOT NULL DEFAULT '', RegimenFiscal citext NOT NULL DEFAULT '',
    FechaSalidaLlegada timestamp NOT NULL DEFAULT now(), HoraSalidaLlegada citext NOT NULL DEFAULT '00:00', DistanciaRecorrida numeric(18,2) NOT NULL DEFAULT 0,
    EsTerritorioExtranjero boolean NOT NULL DEFAULT false, EsTerritorioNacional boolean NOT NULL DEFAULT true,
    EsCliente boolean NOT NULL DEFAULT false, EsSucursal boolean NOT NULL DEFAULT false, EsPersonalizado boolean NOT NULL DEFAULT true,
    IdEmpresa citext NOT NULL DEFAULT '', IdSucursal citext NOT NULL DEFAULT '', IdCliente integer NOT NULL DEFAULT -1,
    Calle citext NOT NULL DEFAULT '', NumeroExterior citext NOT NULL DEFAULT '', SinNumeroExterior boolean NOT NULL DEFAULT false,
    NumeroInterior citext NOT NULL DEFAULT '', SinNumeroInterior boolean NOT NULL DEFAULT false,
    Colonia citext NOT NULL DEFAULT '', Localidad citext NOT NULL DEFAULT '', Municipio citext NOT NULL DEFAULT '', Estado citext NOT NULL DEFAULT '',
    Pais citext NOT NULL DEFAULT '', Referencia citext NOT NULL DEFAULT '', CodigoPostal citext NOT NULL DEFAULT '',
    Guid citext NOT NULL DEFAULT '',
    PRIMARY KEY (LlaveGeneradaCartaPorte, IDUbicacion)
);

CREATE TABLE IF NOT EXISTS ccp.Mercancias (
    IdInterno bigserial PRIMARY KEY,
    LlaveGeneradaCartaPorte citext NOT NULL,
    EsArticuloInterno boolean NOT NULL DEFAULT false,
    CadProdServ citext NOT NULL DEFAULT '', DescripcionFamiliaSat citext NOT NULL DEFAULT '',
    IdEmpresa citext NOT NULL DEFAULT '', Articulo citext NOT NULL DEFAULT '', DescripcionInterna citext NOT NULL DEFAULT '',
    Cantidad numeric(18,4) NOT NULL DEFAULT 0, ClaveUnidad citext NOT NULL DEFAULT '', Unidad citext NOT NULL DEFAULT '',
    Dimensiones citext NOT NULL DEFAULT '', EsPulgadas boolean NOT NULL DEFAULT false, EsCentimetros boolean NOT NULL DEFAULT false,
    RequiereNodoMaterialPeligroso boolean NOT NULL DEFAULT false, MaterialPeligroso boolean NOT NULL DEFAULT false,
    CveMaterialPeligroso citext NOT NULL DEFAULT '', Embalaje citext NOT NULL DEFAULT '', DescripcionEmbalaje citext NOT NULL DEFAULT '',
    PesoEnKg numeric(18,4) NOT NULL DEFAULT 0, ValorMercancia numeric(18,2) NOT NULL DEFAULT 0,
    MercanciaImportada boolean NOT NULL DEFAULT false, Pedimento citext NOT NULL DEFAULT '', FraccionArancelaria citext NOT NULL DEFAULT '',
    MovimientoOrigen citext NOT NULL DEFAULT ''
);

CREATE TABLE IF NOT EXISTS ccp.Transporte (
    LlaveGeneradaCartaPorte citext PRIMARY KEY,
    PermSCT citext NOT NULL DEFAULT '', NumPermisoSCT citext NOT NULL DEFAULT '', ConfigVehicular citext NOT NULL DEFAULT '',
    PlacaVM citext NOT NULL DEFAULT '', AnioModelo citext NOT NULL DEFAULT '',
    AseguraRespCivil citext NOT NULL DEFAULT '', PolizaRespCivil citext NOT NULL DEFAULT '',
    AseguraMedioAmbiente citext NOT NULL DEFAULT '', PolizaMedAmbiente citext NOT NULL DEFAULT '',
    AseguraCarga citext NOT NULL DEFAULT '', PolizaCarga citext NOT NULL DEFAULT '', PrimaSeguro numeric(18,2) NOT NULL DEFAULT 0,
    Remolque1 boolean NOT NULL DEFAULT false, SubTipoRem1 citext NOT NULL DEFAULT '', Placa1 citext NOT NULL DEFAULT '', PropRem1 citext NOT NULL DEFAULT '',
    Remolque2 boolean NOT NULL DEFAULT false, SubTipoRem2 citext NOT NULL DEFAULT '', Placa2 citext NOT NULL DEFAULT '', PropRem2 citext NOT NULL DEFAULT '',
    PesoVehicular numeric(18,2) NOT NULL DEFAULT 0, LogisticaInversa boolean NOT NULL DEFAULT false
);

CREATE TABLE IF NOT EXISTS ccp.Operador (
    LlaveGeneradaCartaPorte citext PRIMARY KEY,
    TipoFigura citext NOT NULL DEFAULT '', Rfc citext NOT NULL DEFAULT '', NumLicencia citext NOT NULL DEFAULT '',
    EsExtranjero boolean NOT NULL DEFAULT false, EsNacional boolean NOT NULL DEFAULT true, NumRegIdTrib citext NOT NULL DEFAULT '',
    Nombre citext NOT NULL DEFAULT '', ApPaterno citext NOT NULL DEFAULT '', ApMaterno citext NOT NULL DEFAULT '', ResidenciaFiscal citext NOT NULL DEFAULT '',
    Pais citext NOT NULL DEFAULT '', Estado citext NOT NULL DEFAULT '', Municipio citext NOT NULL DEFAULT '', Localidad citext NOT NULL DEFAULT '',
    Colonia citext NOT NULL DEFAULT '', CodigoPostal citext NOT NULL DEFAULT '', Calle citext NOT NULL DEFAULT '',
    NumeroExterior citext NOT NULL DEFAULT '', SinNumeroExterior boolean NOT NULL DEFAULT false,
    NumeroInterior citext NOT NULL DEFAULT '', SinNumeroInterior boolean NOT NULL DEFAULT false,
    Referencia citext NOT NULL DEFAULT '', PartesTransporte citext NOT NULL DEFAULT ''
);

-- Catalogues: SAT places (one table, by level), SAT keys by catalogue number (CatalogosController),
-- transport figures, vehicles and drivers of the company.
CREATE TABLE IF NOT EXISTS ccp.CatLugares (
    Opcion integer NOT NULL, Id citext NOT NULL, Descripcion citext NOT NULL,
    Pais citext NOT NULL DEFAULT '', Estado citext NOT NULL DEFAULT '', Municipio citext NOT NULL DEFAULT '',
    Localidad citext NOT NULL DEFAULT '', CodigoPostal citext NOT NULL DEFAULT '',
    PRIMARY KEY (Opcion, Id, Pais, Estado, CodigoPostal)
);
CREATE TABLE IF NOT EXISTS ccp.CatalogoSat (
    Opcion integer NOT NULL, Clave citext NOT NULL, Descripcion citext NOT NULL, PRIMARY KEY (Opcion, Clave)
);
CREATE TABLE IF NOT EXISTS ccp.CatTiposFigura (Id citext PRIMARY KEY, Descripcion citext NOT NULL);
CREATE TABLE IF NOT EXISTS ccp.Vehiculos (
    IdEmpresa citext NOT NULL, Placa citext NOT NULL, Marca citext NOT NULL DEFAULT '', Descripcion citext NOT NULL DEFAULT '',
    AnioModelo citext NOT NULL DEFAULT '', ConfigVehicular citext NOT NULL DEFAULT '', Aseguradora citext NOT NULL DEFAULT '',
    Poliza citext NOT NULL DEFAULT '', PesoVehicular numeric(18,2) NOT NULL DEFAULT 0, PRIMARY KEY (IdEmpresa, Placa)
);
CREATE TABLE IF NOT EXISTS ccp.Operadores (
    IdEmpresa citext NOT NULL, IdSucursal citext NOT NULL DEFAULT '', Rfc citext NOT NULL, Nombre citext NOT NULL DEFAULT '',
    ApPaterno citext NOT NULL DEFAULT '', ApMaterno citext NOT NULL DEFAULT '', Licencia citext NOT NULL DEFAULT '',
    OperadorMexicano boolean NOT NULL DEFAULT true, NumRegIdTrib citext NOT NULL DEFAULT '',
    Calle citext NOT NULL DEFAULT '', Pais citext NOT NULL DEFAULT 'MEX', Estado citext NOT NULL DEFAULT '', Municipio citext NOT NULL DEFAULT '',
    Localidad citext NOT NULL DEFAULT '', CodigoPostal citext NOT NULL DEFAULT '', Colonia citext NOT NULL DEFAULT '',
    PRIMARY KEY (IdEmpresa, Rfc)
);
CREATE TABLE IF NOT EXISTS ccp.Parametros (Pestana citext NOT NULL, Clave citext NOT NULL, Valor citext NOT NULL, PRIMARY KEY (Pestana, Clave));

-- ---------------------------------------------------------------------------------------------
-- Helpers
-- ---------------------------------------------------------------------------------------------
CREATE OR REPLACE FUNCTION ccp.nulo(t text) RETURNS text AS $$ SELECT CASE WHEN t IS NULL OR t = '-01' THEN '' ELSE t END $$ LANGUAGE sql IMMUTABLE;
CREATE OR REPLACE FUNCTION ccp.esc(t text) RETURNS text AS $$
    SELECT replace(replace(replace(replace(coalesce(t, ''), '&', '&amp;'), '<', '&lt;'), '>', '&gt;'), '"', '&quot;') $$ LANGUAGE sql IMMUTABLE;

-- ---------------------------------------------------------------------------------------------
-- Catalogues
-- ---------------------------------------------------------------------------------------------
CREATE OR REPLACE FUNCTION ccp.CatalogoLugares(parcadpais text DEFAULT '', parcadestado text DEFAULT '', parcadmunicipio text DEFAULT '',
    parcadlocalidad text DEFAULT '', parcadcodigopostal text DEFAULT '', parintopcion integer DEFAULT 1) RETURNS TABLE (id text, descripcion text) AS $$
    SELECT '-01', '-SELECCIONE-'
    UNION ALL
    (SELECT L.Id::text, L.Descripcion::text FROM ccp.CatLugares L
     WHERE L.Opcion = parintopcion
       AND (parintopcion <= 1 OR L.Pais = ccp.nulo(parcadpais))
       AND (parintopcion <= 2 OR L.Estado = ccp.nulo(parcadestado))
       AND (parintopcion NOT IN (5, 6) OR ccp.nulo(parcadmunicipio) = '' OR L.Municipio = ccp.nulo(parcadmunicipio))
       AND (parintopcion <> 6 OR L.CodigoPostal = ccp.nulo(parcadcodigopostal))
     ORDER BY 2);
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION ccp.DescripcionItemCatalogo(parcadclave text DEFAULT '', parintopcion integer DEFAULT 1) RETURNS TABLE (descripcion text) AS $$
    SELECT C.Descripcion::text FROM ccp.CatalogoSat C WHERE C.Opcion = parintopcion AND C.Clave = parcadclave;
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION ccp.CatalogosSat(parintopcion integer DEFAULT 1, parcadsugerencia text DEFAULT '') RETURNS TABLE (id text, descripcion text) AS $$
    SELECT C.Clave::text, C.Descripcion::text FROM ccp.CatalogoSat C
    WHERE C.Opcion = parintopcion AND (coalesce(parcadsugerencia, '') = '' OR C.Clave ILIKE '%' || parcadsugerencia || '%' OR C.Descripcion ILIKE '%' || parcadsugerencia || '%')
    ORDER BY 1;
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION ccp.TiposFigura() RETURNS TABLE (id text, descripcion text) AS $$
    SELECT '-01', '-SELECCIONE-' UNION ALL (SELECT T.Id::text, T.Descripcion::text FROM ccp.CatTiposFigura T ORDER BY 1);
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION ccp.Parametros(parcadpestana text) RETURNS TABLE (clave text, valor text) AS $$
    SELECT P.Clave::text, P.Valor::text FROM ccp.Parametros P WHERE P.Pestana = parcadpestana;
$$ LANGUAGE sql;

-- ---------------------------------------------------------------------------------------------
-- Listing and operations (frmAbcCartaPorte, frmPrincipalCartaPorte)
-- ---------------------------------------------------------------------------------------------
CREATE OR REPLACE FUNCTION ccp.OperacionesCartaPorteFiltros(parcadusuario text DEFAULT '', parcadempresa text DEFAULT '') RETURNS SETOF refcursor AS $$
DECLARE c1 refcursor := 'sucursales'; c2 refcursor := 'estatus';
BEGIN
    OPEN c1 FOR SELECT '-01'::text AS id, '-TODAS-'::text AS descripcion
        UNION ALL (SELECT S.Id_Sucursal::text, S.Nombre::text FROM Gob_Rel_DirEmpSuc S WHERE S.Id_Empresa = parcadempresa ORDER BY 1);
    RETURN NEXT c1;
    OPEN c2 FOR SELECT * FROM (VALUES ('-01', '-TODOS-'), ('CAPTURA', 'CAPTURA'), ('TERMINADA', 'TERMINADA'), ('TIMBRADA', 'TIMBRADA'), ('CANCELADA', 'CANCELADA')) v(id, descripcion);
    RETURN NEXT c2;
END $$ LANGUAGE plpgsql;

CREATE OR REPLACE FUNCTION ccp.OperacionesCartaPorte(parcadempresa text DEFAULT '', parcadestatus text DEFAULT '-01', parcadsucursal text DEFAULT '-01',
    parcadfactura text DEFAULT '', pardatfechainicio timestamp DEFAULT '1900-01-01', pardatfechafin timestamp DEFAULT '2999-01-01',
    parcadcontiene text DEFAULT '', parcadusuario text DEFAULT '') RETURNS TABLE (
    LlaveGeneradaCartaPorte text, LlaveGeneradaTraslado text, Sucursal text, Estatus text, FacturaRelacionada text,
    EstadoOrigen text, FechaSalida text, HoraSalida text, EstadoDestino text, FechaLlegada text, HoraLlegada text, Timbre text, Usuario text) AS $$
    SELECT C.LlaveGeneradaCartaPorte::text, C.LlaveGeneradaTraslado::text, C.IdSucursal::text, C.Estatus::text, C.FacturaRelacionada::text,
        O.Estado::text, to_char(O.FechaSalidaLlegada, 'DD/MM/YYYY'), O.HoraSalidaLlegada::text,
        D.Estado::text, to_char(D.FechaSalidaLlegada, 'DD/MM/YYYY'), D.HoraSalidaLlegada::text, C.TimbreFiscal, C.Usuario::text
    FROM ccp.trasladoCartaPorteTab C
    LEFT JOIN ccp.Ubicaciones O ON O.LlaveGeneradaCartaPorte = C.LlaveGeneradaCartaPorte AND O.EsOrigen
    LEFT JOIN ccp.Ubicaciones D ON D.LlaveGeneradaCartaPorte = C.LlaveGeneradaCartaPorte AND D.EsDestinoFinal
    WHERE C.IdEmpresa = parcadempresa
      AND (ccp.nulo(parcadestatus) = '' OR C.Estatus = parcadestatus)
      AND (ccp.nulo(parcadsucursal) = '' OR C.IdSucursal = parcadsucursal)
      AND (ccp.nulo(parcadfactura) = '' OR C.FacturaRelacionada = parcadfactura)
      AND C.FechaAlta::date BETWEEN pardatfechainicio::date AND pardatfechafin::date
      AND (ccp.nulo(parcadcontiene) = '' OR EXISTS (SELECT 1 FROM ccp.Mercancias M WHERE M.LlaveGeneradaCartaPorte = C.LlaveGeneradaCartaPorte
            AND (M.Articulo = parcadcontiene OR M.DescripcionInterna ILIKE '%' || parcadcontiene || '%')))
    ORDER BY C.FechaAlta DESC;
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION ccp.ControlAccesosCarga(parcadllavegeneradacartaporte text) RETURNS TABLE (
    PuedeAccederPestanaOrigen boolean, PuedeAccederPestanaDestinos boolean, PuedeAccederPestanaDestinosIntermedios boolean,
    PuedeAccederPestanaMercancias boolean, PuedeAccederPestanaTransporte boolean, PuedeAccederPestanaOperador boolean) AS $$
    WITH u AS (SELECT bool_or(EsOrigen) o, bool_or(EsDestinoFinal) d FROM ccp.Ubicaciones WHERE LlaveGeneradaCartaPorte = parcadllavegeneradacartaporte)
    SELECT true, coalesce(u.o, false), coalesce(u.o AND u.d, false), coalesce(u.o AND u.d, false), coalesce(u.o AND u.d, false), coalesce(u.o AND u.d, false) FROM u;
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION ccp.CargaDatosGeneralesCartaPorte(parcadllavegeneradacartaporte text) RETURNS TABLE (puedeEditar text, Estatus text) AS $$
    SELECT CASE WHEN coalesce(max(C.Estatus::text), 'CAPTURA') = 'CAPTURA' THEN 'S' ELSE 'N' END, coalesce(max(C.Estatus::text), 'CAPTURA')
    FROM ccp.trasladoCartaPorteTab C WHERE C.LlaveGeneradaCartaPorte = parcadllavegeneradacartaporte;
$$ LANGUAGE sql;

-- Finishing checks that the waybill is complete: origin, final destination, goods, truck, driver.
CREATE OR REPLACE FUNCTION ccp.CartaPorteTermina(parcadllavegeneradacartaporte text, parcadempresaentorno text DEFAULT '', parcadsucursalentorno text DEFAULT '',
    OUT parbitexito boolean, OUT parcadmensaje text) AS $$
DECLARE k text := parcadllavegeneradacartaporte; falta text := '';
BEGIN
    IF NOT EXISTS (SELECT 1 FROM ccp.trasladoCartaPorteTab WHERE LlaveGeneradaCartaPorte = k) THEN
        parbitexito := false; parcadmensaje := 'No existe la carta porte ' || k; RETURN;
    END IF;
    IF (SELECT Estatus FROM ccp.trasladoCartaPorteTab WHERE LlaveGeneradaCartaPorte = k) <> 'CAPTURA' THEN
        parbitexito := false; parcadmensaje := 'La carta porte ya fue terminada'; RETURN;
    END IF;
    IF NOT EXISTS (SELECT 1 FROM ccp.Ubicaciones WHERE LlaveGeneradaCartaPorte = k AND EsOrigen) THEN falta := falta || ' origen,'; END IF;
    IF NOT EXISTS (SELECT 1 FROM ccp.Ubicaciones WHERE LlaveGeneradaCartaPorte = k AND EsDestinoFinal) THEN falta := falta || ' destino,'; END IF;
    IF NOT EXISTS (SELECT 1 FROM ccp.Mercancias WHERE LlaveGeneradaCartaPorte = k) THEN falta := falta || ' mercancías,'; END IF;
    IF NOT EXISTS (SELECT 1 FROM ccp.Transporte WHERE LlaveGeneradaCartaPorte = k) THEN falta := falta || ' transporte,'; END IF;
    IF NOT EXISTS (SELECT 1 FROM ccp.Operador WHERE LlaveGeneradaCartaPorte = k) THEN falta := falta || ' operador,'; END IF;
    IF falta <> '' THEN
        parbitexito := false; parcadmensaje := 'Falta capturar:' || rtrim(falta, ','); RETURN;
    END IF;
    UPDATE ccp.trasladoCartaPorteTab SET Estatus = 'TERMINADA' WHERE LlaveGeneradaCartaPorte = k;
    parbitexito := true; parcadmensaje := 'La carta porte ' || k || ' se terminó correctamente';
END $$ LANGUAGE plpgsql;

CREATE OR REPLACE FUNCTION ccp.ObtenMercanciasLimpieza(parcadllavegeneradacartaporte text) RETURNS TABLE (IdInterno text, DescripcionInterna text, valor text) AS $$
    SELECT M.IdInterno::text, M.DescripcionInterna::text, coalesce((SELECT P.Valor::text FROM ccp.Parametros P WHERE P.Pestana = 'MERCANCIA' AND P.Clave = 'REGEXP_CARACTERES_NOVALIDOS'), '[|]')
    FROM ccp.Mercancias M WHERE M.LlaveGeneradaCartaPorte = parcadllavegeneradacartaporte ORDER BY M.IdInterno;
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION ccp.RegeneraXmlCartaPorte(parcadllavegeneradacartaporte text, partabmercancia jsonb DEFAULT '[]',
    OUT parbitexito boolean, OUT parcadmensaje text) AS $$
BEGIN
    UPDATE ccp.Mercancias M SET DescripcionInterna = r->>1
    FROM jsonb_array_elements(partabmercancia) r WHERE M.IdInterno = (r->>0)::bigint AND M.LlaveGeneradaCartaPorte = parcadllavegeneradacartaporte;
    parbitexito := true; parcadmensaje := 'Se regeneró el XML de la carta porte ' || parcadllavegeneradacartaporte;
END $$ LANGUAGE plpgsql;

CREATE OR REPLACE FUNCTION ccp.CartaPorteExporta(parcadllavegeneradacartaporte text) RETURNS TABLE (
    operacionExitosa boolean, mensaje text, LlaveGeneradaTraslado text, LlaveGeneradaCartaPorte text) AS $$
    SELECT C.Estatus <> 'CAPTURA', CASE WHEN C.Estatus = 'CAPTURA' THEN 'Termine la carta porte antes de exportarla' ELSE '' END,
        C.LlaveGeneradaTraslado::text, C.LlaveGeneradaCartaPorte::text
    FROM ccp.trasladoCartaPorteTab C WHERE C.LlaveGeneradaCartaPorte = parcadllavegeneradacartaporte;
$$ LANGUAGE sql;

-- The CFDI de traslado text (a format string whose {0} takes the complement) and the Carta Porte
-- 2.0 complement, for stamping.
CREATE OR REPLACE FUNCTION ccp.XmlComplemento(k text) RETURNS text AS $$
DECLARE x text; u record; m record; t record; o record; n int; peso numeric;
BEGIN
    SELECT * INTO t FROM ccp.Transporte WHERE LlaveGeneradaCartaPorte = k;
    SELECT * INTO o FROM ccp.Operador WHERE LlaveGeneradaCartaPorte = k;
    SELECT count(*), coalesce(sum(PesoEnKg), 0) INTO n, peso FROM ccp.Mercancias WHERE LlaveGeneradaCartaPorte = k;
    x := '<cartaporte20:CartaPorte Version="2.0" TranspInternac="No" TotalDistRec="' ||
        (SELECT coalesce(sum(DistanciaRecorrida), 0) FROM ccp.Ubicaciones WHERE LlaveGeneradaCartaPorte = k) || '"><cartaporte20:Ubicaciones>';
    FOR u IN SELECT * FROM ccp.Ubicaciones WHERE LlaveGeneradaCartaPorte = k ORDER BY EsDestinoFinal, FechaSalidaLlegada, HoraSalidaLlegada LOOP
        x := x || '<cartaporte20:Ubicacion TipoUbicacion="' || CASE WHEN u.EsOrigen THEN 'Origen' ELSE 'Destino' END ||
            '" IDUbicacion="' || ccp.esc(u.IDUbicacion) || '" RFCRemitenteDestinatario="' || ccp.esc(CASE WHEN u.EsExtranjero THEN 'XEXX010101000' ELSE u.Rfc END) ||
            '" FechaHoraSalidaLlegada="' || to_char(u.FechaSalidaLlegada, 'YYYY-MM-DD') || 'T' || u.HoraSalidaLlegada || ':00"' ||
            CASE WHEN u.EsOrigen THEN '' ELSE ' DistanciaRecorrida="' || u.DistanciaRecorrida || '"' END ||
            '><cartaporte20:Domicilio Calle="' || ccp.esc(u.Calle) || '" Estado="' || ccp.esc(u.Estado) || '" Pais="' || ccp.esc(u.Pais) ||
            '" CodigoPostal="' || ccp.esc(u.CodigoPostal) || '"/></cartaporte20:Ubicacion>';
    END LOOP;
    x := x || '</cartaporte20:Ubicaciones><cartaporte20:Mercancias PesoBrutoTotal="' || peso || '" UnidadPeso="KGM" NumTotalMercancias="' || n || '">';
    FOR m IN SELECT * FROM ccp.Mercancias WHERE LlaveGeneradaCartaPorte = k ORDER BY IdInterno LOOP
        x := x || '<cartaporte20:Mercancia BienesTransp="' || ccp.esc(m.CadProdServ) || '" Descripcion="' || ccp.esc(m.DescripcionInterna) ||
            '" Cantidad="' || m.Cantidad || '" ClaveUnidad="' || ccp.esc(m.ClaveUnidad) || '" PesoEnKg="' || m.PesoEnKg || '"' ||
            CASE WHEN m.MaterialPeligroso THEN ' MaterialPeligroso="Sí" CveMaterialPeligroso="' || ccp.esc(m.CveMaterialPeligroso) || '"' ELSE '' END || '/>';
    END LOOP;
    IF t IS NOT NULL THEN
        x := x || '<cartaporte20:Autotransporte PermSCT="' || ccp.esc(t.PermSCT) || '" NumPermisoSCT="' || ccp.esc(t.NumPermisoSCT) ||
            '"><cartaporte20:IdentificacionVehicular ConfigVehicular="' || ccp.esc(t.ConfigVehicular) || '" PlacaVM="' || ccp.esc(t.PlacaVM) ||
            '" AnioModeloVM="' || ccp.esc(t.AnioModelo) || '"/><cartaporte20:Seguros AseguraRespCivil="' || ccp.esc(t.AseguraRespCivil) ||
            '" PolizaRespCivil="' || ccp.esc(t.PolizaRespCivil) || '"/>' ||
            CASE WHEN t.Remolque1 THEN '<cartaporte20:Remolques><cartaporte20:Remolque SubTipoRem="' || ccp.esc(t.SubTipoRem1) || '" Placa="' || ccp.esc(t.Placa1) || '"/>' ||
                CASE WHEN t.Remolque2 THEN '<cartaporte20:Remolque SubTipoRem="' || ccp.esc(t.SubTipoRem2) || '" Placa="' || ccp.esc(t.Placa2) || '"/>' ELSE '' END ||
                '</cartaporte20:Remolques>' ELSE '' END || '</cartaporte20:Autotransporte>';
    END IF;
    x := x || '</cartaporte20:Mercancias>';
    IF o IS NOT NULL THEN
        x := x || '<cartaporte20:FiguraTransporte><cartaporte20:TiposFigura TipoFigura="' || ccp.esc(o.TipoFigura) || '" RFCFigura="' || ccp.esc(o.Rfc) ||
            '" NumLicencia="' || ccp.esc(o.NumLicencia) || '" NombreFigura="' || ccp.esc(trim(o.Nombre || ' ' || o.ApPaterno || ' ' || o.ApMaterno)) ||
            '"/></cartaporte20:FiguraTransporte>';
    END IF;
    RETURN x || '</cartaporte20:CartaPorte>';
END $$ LANGUAGE plpgsql;

CREATE OR REPLACE FUNCTION ccp.CartaPorteObtenXmlParaTimbrado(parcadllavecartaporte text) RETURNS SETOF refcursor AS $$
DECLARE c1 refcursor := 'verificacion'; c2 refcursor := 'xmls'; k text := parcadllavecartaporte; cab record; conceptos text := '';
BEGIN
    SELECT C.*, E.Rfc AS RfcE, E.Empresa AS NombreE, coalesce(E.c_RegimenFiscal, '601') AS Regimen, coalesce(nullif(S.CPostal, ''), (SELECT U.CodigoPostal FROM ccp.Ubicaciones U WHERE U.LlaveGeneradaCartaPorte = k AND U.EsOrigen LIMIT 1), '') AS CP
    INTO cab FROM ccp.trasladoCartaPorteTab C JOIN Gob_Empresas E ON E.Id_Empresa = C.IdEmpresa
    LEFT JOIN Gob_Rel_DirEmpSuc S ON S.Id_Empresa = C.IdEmpresa AND S.Id_Sucursal = (SELECT U.IdSucursal FROM ccp.Ubicaciones U WHERE U.LlaveGeneradaCartaPorte = k AND U.EsOrigen LIMIT 1)
    WHERE C.LlaveGeneradaCartaPorte = k;
    OPEN c1 FOR SELECT coalesce(cab.Estatus::text, '') AS Estatus,
        CASE WHEN cab.Estatus = 'TERMINADA' THEN 'S' ELSE 'N' END AS puedeTimbrar,
        CASE WHEN cab.Estatus IS NULL THEN 'No existe la carta porte' WHEN cab.Estatus = 'CAPTURA' THEN 'Termine la carta porte antes de timbrarla'
             WHEN cab.Estatus = 'TIMBRADA' THEN 'La carta porte ya está timbrada' ELSE '' END AS errorMsg;
    RETURN NEXT c1;
    SELECT string_agg('<cfdi:Concepto ClaveProdServ="' || ccp.esc(M.CadProdServ) || '" NoIdentificacion="' || ccp.esc(M.Articulo) || '" Cantidad="' || M.Cantidad ||
        '" ClaveUnidad="' || ccp.esc(M.ClaveUnidad) || '" Descripcion="' || ccp.esc(M.DescripcionInterna) || '" ValorUnitario="0" Importe="0" ObjetoImp="01"/>', '' ORDER BY M.IdInterno)
    INTO conceptos FROM ccp.Mercancias M WHERE M.LlaveGeneradaCartaPorte = k;
    OPEN c2 FOR SELECT '<?xml version="1.0" encoding="utf-8"?><cfdi:Comprobante xmlns:cfdi="http://www.sat.gob.mx/cfd/4" xmlns:cartaporte20="http://www.sat.gob.mx/CartaPorte20" ' ||
        'xmlns:xsi="http://www.w3.org/2001/XMLSchema-instance" xsi:schemaLocation="http://www.sat.gob.mx/cfd/4 http://www.sat.gob.mx/sitio_internet/cfd/4/cfdv40.xsd ' ||
        'http://www.sat.gob.mx/CartaPorte20 http://www.sat.gob.mx/sitio_internet/cfd/CartaPorte/CartaPorte20.xsd" Version="4.0" Serie="CP" Folio="' || ccp.esc(k) ||
        '" Fecha="' || to_char(now(), 'YYYY-MM-DD"T"HH24:MI:SS') || '" Sello="" NoCertificado="" Certificado="" SubTotal="0" Moneda="XXX" Total="0" TipoDeComprobante="T" Exportacion="01" LugarExpedicion="' ||
        ccp.esc(cab.CP) || '"><cfdi:Emisor Rfc="' || ccp.esc(cab.RfcE) || '" Nombre="' || ccp.esc(upper(cab.NombreE)) || '" RegimenFiscal="' || ccp.esc(cab.Regimen) ||
        '"/><cfdi:Receptor Rfc="' || ccp.esc(cab.RfcE) || '" Nombre="' || ccp.esc(upper(cab.NombreE)) || '" DomicilioFiscalReceptor="' || ccp.esc(cab.CP) ||
        '" RegimenFiscalReceptor="' || ccp.esc(cab.Regimen) || '" UsoCFDI="S01"/><cfdi:Conceptos>' || coalesce(conceptos, '') ||
        '</cfdi:Conceptos><cfdi:Complemento>{0}</cfdi:Complemento></cfdi:Comprobante>' AS xmlTraslado,
        ccp.XmlComplemento(k) AS xmlComplementoCartaPorte;
    RETURN NEXT c2;
END $$ LANGUAGE plpgsql;

CREATE OR REPLACE FUNCTION ccp.GuardaTimbradoCartaPorte(parcadllavegeneradacartaporte text, parcadxmlcompleto text, parcadtimbrefiscal text,
    OUT parbitexito boolean, OUT parcadmensaje text) AS $$
BEGIN
    UPDATE ccp.trasladoCartaPorteTab SET XmlCompleto = parcadxmlcompleto, TimbreFiscal = parcadtimbrefiscal, Estatus = 'TIMBRADA'
    WHERE LlaveGeneradaCartaPorte = parcadllavegeneradacartaporte;
    parbitexito := FOUND;
    parcadmensaje := CASE WHEN FOUND THEN 'Se timbró la carta porte ' || parcadllavegeneradacartaporte ELSE 'No existe la carta porte' END;
    -- The stamped CFDI goes to the CFDI store too, where its cancellation (CancelacionFiscalV4) finds it.
    IF parbitexito THEN
        PERFORM CLI_SP_SetInfo_FiscalBD(1, parcadllavegeneradacartaporte, parcadxmlcompleto, now()::timestamp,
            coalesce(substring(parcadtimbrefiscal FROM 'UUID="([^"]+)"'), ''));
    END IF;
END $$ LANGUAGE plpgsql;

-- Data of the PDF (CFDI_CCartaPorte_20.rpt): the stamped XML with the patterns that extract its
-- seals and stamp, the text templates, the parties; and the goods.
CREATE OR REPLACE FUNCTION ccp.SP_CCP_CargaDatosParaCrearPdf(parcadllavecartaporte text) RETURNS SETOF refcursor AS $$
DECLARE c1 refcursor := 'datos'; c2 refcursor := 'mercancias'; k text := parcadllavecartaporte;
BEGIN
    OPEN c1 FOR SELECT C.XmlCompleto AS xmlSellado, '"[^"]*"'::text AS regExpExtraccion, '\sCertificado="[^"]*"'::text AS regExpCertificado,
        '\sSello="[^"]*"'::text AS regExpSelloCFDI, 'SelloSAT="[^"]*"'::text AS regExpSelloSAT, 'FechaTimbrado="[^"]*"'::text AS regExpFechaTimbrado,
        'NoCertificadoSAT="[^"]*"'::text AS regExpCertificadoSAT, 'UUID="[^"]*"'::text AS regExpUuid, '\sNoCertificado="[^"]*"'::text AS noCertificado,
        'cartaporte20:CartaPorte Version="[^"]*"'::text AS regExpVersionComplemento,
        'https://verificacfdi.facturaelectronica.sat.gob.mx/default.aspx?id={0}&re={1}&rr={2}&tt={3}&fe={4}'::text AS qr,
        E.Rfc::text AS rfcEmisor, ''::text AS numRegIdTribEmisor, coalesce(nullif(S.CPostal, ''), (SELECT U.CodigoPostal FROM ccp.Ubicaciones U WHERE U.LlaveGeneradaCartaPorte = k AND U.EsOrigen LIMIT 1), '')::text AS lugarExpedicion, E.Empresa::text AS nombreRazonSocialEmisor,
        E.Domicilio::text AS calleEmisorConNumero, ''::text AS detalleDomicilioEmisor, E.CiudadEdoPais::text AS generalDomicilioEmisor,
        to_char(now(), 'DD/MM/YYYY HH24:MI')::text AS fechaHoraImpresion, E.Empresa::text AS nombreRazonReceptor, E.Domicilio::text AS calleReceptorConNumero,
        ''::text AS detalleDomicilioReceptor, E.CiudadEdoPais::text AS generalDomicilioReceptor, E.Rfc::text AS rfcReceptor,
        'CERO PESOS 00/100 M.N.'::text AS totalEnLetras, '2.0'::text AS versionComplemento, '4.0'::text AS versionTraslado, '0.00'::text AS subtotal,
        'General de Ley Personas Morales'::text AS descripcionRegimenFiscalEmisor, substring(C.TimbreFiscal FROM 'FechaTimbrado="([^"]*)"') AS fechaTimbrado,
        '0.00'::text AS total, C.TimbreFiscal AS timbreFiscal, 'Certificado SAT: {0}|Sello CFDI: {1}|Sello SAT: {2}'::text AS cadenaComplementoSellos,
        'UUID {0} timbrado el {1} con el certificado {2}; Carta Porte {3}; {4}; expedido en {5}'::text AS informacionPie,
        'Este documento es una representación impresa de un CFDI'::text AS finalPagina, ''::text AS complementoEnHTML, NULL::bytea AS logo
    FROM ccp.trasladoCartaPorteTab C JOIN Gob_Empresas E ON E.Id_Empresa = C.IdEmpresa
    LEFT JOIN Gob_Rel_DirEmpSuc S ON S.Id_Empresa = C.IdEmpresa AND S.Id_Sucursal = (SELECT U.IdSucursal FROM ccp.Ubicaciones U WHERE U.LlaveGeneradaCartaPorte = k AND U.EsOrigen LIMIT 1)
    WHERE C.LlaveGeneradaCartaPorte = k;
    RETURN NEXT c1;
    OPEN c2 FOR SELECT M.Articulo::text AS claveArticuloInterna, M.DescripcionInterna::text AS descripcionInterna, M.ClaveUnidad::text AS claveUnidad,
        M.Unidad::text AS unidad, M.Cantidad::text AS unidades, '0.00'::text AS precio, '0.00'::text AS importe, M.CadProdServ::text AS claveFamiliaSAT
    FROM ccp.Mercancias M WHERE M.LlaveGeneradaCartaPorte = k ORDER BY M.IdInterno;
    RETURN NEXT c2;
END $$ LANGUAGE plpgsql;

-- ---------------------------------------------------------------------------------------------
-- Locations (frmUbicacion, frmDestinosIntermedios)
-- ---------------------------------------------------------------------------------------------
-- Six lists: 0 movement types, 1 companies, 2 branches, 3 destination branches / salesmen,
-- 4 address types, 5 vehicles.
CREATE OR REPLACE FUNCTION ccp.FiltrosBusquedaUsuario(parcadusuario text DEFAULT '', parcadtipomovimiento text DEFAULT '-01',
    parcadempresa text DEFAULT '-01', parcadsucursal text DEFAULT '-01') RETURNS SETOF refcursor AS $$
DECLARE c0 refcursor := 'tipos'; c1 refcursor := 'empresas'; c2 refcursor := 'sucursales'; c3 refcursor := 'destinos'; c4 refcursor := 'domicilios'; c5 refcursor := 'vehiculos';
BEGIN
    OPEN c0 FOR SELECT * FROM (VALUES ('-01', '-SELECCIONE-'), ('TRAENV', 'TRASPASO ENVIADO'), ('SALIDA', 'SALIDA DE ALMACEN')) v(id, descripcion);
    RETURN NEXT c0;
    OPEN c1 FOR SELECT '-01'::text AS id, '-SELECCIONE-'::text AS descripcion UNION ALL (SELECT E.Id_Empresa::text, E.Id_Empresa::text FROM Gob_Empresas E ORDER BY 1);
    RETURN NEXT c1;
    OPEN c2 FOR SELECT '-01'::text AS id, '-SELECCIONE-'::text AS descripcion
        UNION ALL (SELECT S.Id_Sucursal::text, S.Nombre::text FROM Gob_Rel_DirEmpSuc S WHERE ccp.nulo(parcadempresa) = '' OR S.Id_Empresa = parcadempresa ORDER BY 1);
    RETURN NEXT c2;
    OPEN c3 FOR SELECT '-01'::text AS id, '-SELECCIONE-'::text AS descripcion
        UNION ALL (SELECT S.Id_Sucursal::text, S.Nombre::text FROM Gob_Rel_DirEmpSuc S WHERE (ccp.nulo(parcadempresa) = '' OR S.Id_Empresa = parcadempresa) AND S.Id_Sucursal <> coalesce(parcadsucursal, '') ORDER BY 1);
    RETURN NEXT c3;
    OPEN c4 FOR SELECT * FROM (VALUES ('-01', '-SELECCIONE-'), ('SUCURSAL', 'SUCURSAL'), ('CLIENTE', 'CLIENTE')) v(id, descripcion);
    RETURN NEXT c4;
    OPEN c5 FOR SELECT '-01'::text AS id, '-SELECCIONE-'::text AS descripcion UNION ALL (SELECT V.Placa::text, V.Descripcion::text FROM ccp.Vehiculos V WHERE ccp.nulo(parcadempresa) = '' OR V.IdEmpresa = parcadempresa ORDER BY 1);
    RETURN NEXT c5;
END $$ LANGUAGE plpgsql;

-- The addresses a location can be imported from: the company's branches and its customers.
CREATE OR REPLACE FUNCTION ccp.CatalogoDomicilios(parcadusuario text DEFAULT '', parcadtipodomicilio text DEFAULT 'SUCURSAL', parcadempresa text DEFAULT '',
    parcadsucursal text DEFAULT '', parcadsugerencia text DEFAULT '') RETURNS TABLE (
    nombreRazonSocial text, rfc text, apPaterno text, apMaterno text, esPersonaFisica boolean, esPersonaMoral boolean, esExtranjero boolean,
    regimenFiscal text, codigoPostalResidenciaFiscal text, residenciaFiscal text, esCliente boolean, esSucursal boolean, idCliente integer,
    empresa text, sucursal text, esTerritorioNacional boolean, esTerritorioExtranjero boolean, calle text, numeroExterior text, sinNumeroExterior boolean,
    numeroInterior text, sinNumeroInterior boolean, colonia text, localidad text, municipio text, estado text, pais text, codigoPostal text, referencia text) AS $$
    SELECT E.Empresa::text, E.Rfc::text, '', '', false, true, false, coalesce(E.c_RegimenFiscal, '601')::text, S.CPostal::text, '', false, true, -1,
        S.Id_Empresa::text, S.Id_Sucursal::text, true, false, S.Domicilio::text, '1', false, '', true,
        coalesce(L.Colonia, '')::text, coalesce(L.Localidad, '')::text, coalesce(L.Municipio, '')::text, coalesce(L.Estado, '')::text, 'MEX', S.CPostal::text, S.Nombre::text
    FROM Gob_Rel_DirEmpSuc S JOIN Gob_Empresas E ON E.Id_Empresa = S.Id_Empresa
    LEFT JOIN LATERAL (SELECT C.Id AS Colonia, C.Municipio, C.Estado, (SELECT min(Id) FROM ccp.CatLugares X WHERE X.Opcion = 4 AND X.Estado = C.Estado) AS Localidad
                       FROM ccp.CatLugares C WHERE C.Opcion = 6 AND C.CodigoPostal = S.CPostal LIMIT 1) L ON true
    WHERE coalesce(parcadtipodomicilio, 'SUCURSAL') <> 'CLIENTE' AND (ccp.nulo(parcadempresa) = '' OR S.Id_Empresa = parcadempresa)
      AND (coalesce(parcadsugerencia, '') = '' OR S.Nombre ILIKE '%' || parcadsugerencia || '%' OR S.Id_Sucursal ILIKE '%' || parcadsugerencia || '%');
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION ccp.UbicacionGuarda(parcadusuario text DEFAULT '', parcadempresaentorno text DEFAULT '', parcadsucursalentorno text DEFAULT '',
    parcadllavegeneradatraslado text DEFAULT '', parcadllavegeneradacartaporte text DEFAULT '', parcadtipoubicacion text DEFAULT '', parcadidubicacion text DEFAULT '',
    parbitesorigen boolean DEFAULT false, parbitesdestino boolean DEFAULT false, parbitesdestinointermedio boolean DEFAULT false,
    parbitpersonafisica boolean DEFAULT false, parbitpersonamoral boolean DEFAULT false, parbitextranjero boolean DEFAULT false,
    parcadrfc text DEFAULT '', parcadnumregidtrib text DEFAULT '', parcadnombrerazonsocial text DEFAULT '', parcadappaterno text DEFAULT '', parcadapmaterno text DEFAULT '',
    parcadcodigopostalresidenciafiscal text DEFAULT '', parcadresidenciafiscal text DEFAULT '', parcadregimenfiscal text DEFAULT '',
    pardatfechasalidallegada timestamp DEFAULT now(), parcadhorasalidallegada text DEFAULT '00:00', parnumdistanciarecorrida numeric DEFAULT 0,
    parbitterritorioextranjero boolean DEFAULT false, parbitterritorionacional boolean DEFAULT true, parbitescliente boolean DEFAULT false,
    parbitessucursal boolean DEFAULT false, parbitespersonalizado boolean DEFAULT true, parcadempresa text DEFAULT '', parcadsucursal text DEFAULT '',
    parintidcliente integer DEFAULT -1, parcadcalle text DEFAULT '', parcadnumext text DEFAULT '', parbitsinnumext boolean DEFAULT false,
    parcadnumint text DEFAULT '', parbitsinnumint boolean DEFAULT false, parcadcolonia text DEFAULT '', parcadlocalidad text DEFAULT '',
    parcadmunicipio text DEFAULT '', parcadestado text DEFAULT '', parcadpais text DEFAULT '', parcadreferencia text DEFAULT '',
    parcadcodigopostal text DEFAULT '', parcadguid text DEFAULT '',
    OUT parcadidubicacionout text, OUT parcadllavecartaporte text, OUT parcadllavetraslado text, OUT parbitexito boolean, OUT parcadmensaje text) AS $$
DECLARE k text := coalesce(parcadllavegeneradacartaporte, ''); t text := coalesce(parcadllavegeneradatraslado, ''); id text := coalesce(parcadidubicacion, '');
    f integer; pref text; des boolean := coalesce(parbitesdestinointermedio, false) OR NOT (parbitesorigen OR parbitesdestino);
BEGIN
    IF k <> '' AND (SELECT Estatus FROM ccp.trasladoCartaPorteTab WHERE LlaveGeneradaCartaPorte = k) <> 'CAPTURA' THEN
        parbitexito := false; parcadmensaje := 'La carta porte ya no se puede modificar';
        parcadidubicacionout := id; parcadllavecartaporte := k; parcadllavetraslado := t; RETURN;
    END IF;
    IF k = '' THEN
        f := nextval('ccp.Folio');
        k := 'CP' || lpad(f::text, 8, '0'); t := 'TR' || lpad(f::text, 8, '0');
        INSERT INTO ccp.trasladoCartaPorteTab (LlaveGeneradaCartaPorte, LlaveGeneradaTraslado, IdEmpresa, IdSucursal, Usuario)
        VALUES (k, t, parcadempresaentorno, coalesce(nullif(ccp.nulo(parcadsucursalentorno), ''), ccp.nulo(parcadsucursal)), parcadusuario);
    ELSIF t = '' THEN
        SELECT LlaveGeneradaTraslado INTO t FROM ccp.trasladoCartaPorteTab WHERE LlaveGeneradaCartaPorte = k;
    END IF;
    IF id = '' THEN
        IF parbitesorigen THEN
            SELECT IDUbicacion INTO id FROM ccp.Ubicaciones WHERE LlaveGeneradaCartaPorte = k AND EsOrigen;
        ELSIF parbitesdestino THEN
            SELECT IDUbicacion INTO id FROM ccp.Ubicaciones WHERE LlaveGeneradaCartaPorte = k AND EsDestinoFinal;
        END IF;
    END IF;
    IF coalesce(id, '') = '' THEN
        pref := CASE WHEN parbitesorigen THEN 'OR' ELSE 'DE' END;
        SELECT pref || lpad((coalesce(max(substr(IDUbicacion, 3)::int), 0) + 1)::text, 6, '0') INTO id FROM ccp.Ubicaciones WHERE LlaveGeneradaCartaPorte = k AND IDUbicacion LIKE pref || '%';
        INSERT INTO ccp.Ubicaciones (IDUbicacion, LlaveGeneradaCartaPorte) VALUES (id, k);
    END IF;
    UPDATE ccp.Ubicaciones SET TipoUbicacion = coalesce(parcadtipoubicacion, ''), EsOrigen = parbitesorigen, EsDestinoFinal = parbitesdestino, EsDestinoIntermedio = des,
        EsPersonaFisica = parbitpersonafisica, EsPersonaMoral = parbitpersonamoral, EsExtranjero = parbitextranjero,
        Rfc = ccp.nulo(parcadrfc), NumRegIdTrib = ccp.nulo(parcadnumregidtrib), NombreRazonSocial = ccp.nulo(parcadnombrerazonsocial),
        ApellidoPaterno = ccp.nulo(parcadappaterno), ApellidoMaterno = ccp.nulo(parcadapmaterno), CodigoPostalResidenciaFiscal = ccp.nulo(parcadcodigopostalresidenciafiscal),
        ResidenciaFiscal = ccp.nulo(parcadresidenciafiscal), RegimenFiscal = ccp.nulo(parcadregimenfiscal), FechaSalidaLlegada = pardatfechasalidallegada::date,
        HoraSalidaLlegada = coalesce(parcadhorasalidallegada, '00:00'), DistanciaRecorrida = coalesce(parnumdistanciarecorrida, 0),
        EsTerritorioExtranjero = parbitterritorioextranjero, EsTerritorioNacional = parbitterritorionacional, EsCliente = parbitescliente,
        EsSucursal = parbitessucursal, EsPersonalizado = parbitespersonalizado, IdEmpresa = ccp.nulo(parcadempresa), IdSucursal = ccp.nulo(parcadsucursal),
        IdCliente = coalesce(parintidcliente, -1), Calle = ccp.nulo(parcadcalle), NumeroExterior = ccp.nulo(parcadnumext), SinNumeroExterior = parbitsinnumext,
        NumeroInterior = ccp.nulo(parcadnumint), SinNumeroInterior = parbitsinnumint, Colonia = ccp.nulo(parcadcolonia), Localidad = ccp.nulo(parcadlocalidad),
        Municipio = ccp.nulo(parcadmunicipio), Estado = ccp.nulo(parcadestado), Pais = ccp.nulo(parcadpais), Referencia = ccp.nulo(parcadreferencia),
        CodigoPostal = ccp.nulo(parcadcodigopostal), Guid = coalesce(parcadguid, '')
    WHERE LlaveGeneradaCartaPorte = k AND IDUbicacion = id;
    parcadidubicacionout := id; parcadllavecartaporte := k; parcadllavetraslado := t;
    parbitexito := true; parcadmensaje := 'Se guardó la ubicación ' || id || ' de la carta porte ' || k;
END $$ LANGUAGE plpgsql;

CREATE OR REPLACE FUNCTION ccp.CargaUbicacionesActivas(parcadllavecartaporte text) RETURNS TABLE (IDUbicacion text, EsOrigen boolean, EsDestinoFinal boolean) AS $$
    SELECT U.IDUbicacion::text, U.EsOrigen, U.EsDestinoFinal FROM ccp.Ubicaciones U WHERE U.LlaveGeneradaCartaPorte = parcadllavecartaporte ORDER BY U.IDUbicacion;
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION ccp.UbicacionCarga(parcadllavegeneradacartaporte text, parcadidubicacion text) RETURNS TABLE (
    TipoUbicacion text, LlaveGeneradaCartaPorte text, IDUbicacion text, EsPersonaFisica boolean, EsPersonaMoral boolean, EsExtranjero boolean,
    Rfc text, NombreRazonSocial text, ApellidoPaterno text, ApellidoMaterno text, NumRegIdTrib text, CodigoPostalResidenciaFiscal text,
    ResidenciaFiscal text, RegimenFiscal text, FechaSalidaLlegada timestamp, HoraSalidaLlegada text, DistanciaRecorrida numeric,
    EsOrigen boolean, EsDestinoIntermedio boolean, EsDestinoFinal boolean, EsTerritorioExtranjero boolean, EsTerritorioNacional boolean,
    EsCliente boolean, EsSucursal boolean, EsPersonalizado boolean, IdEmpresa text, IdSucursal text, IdCliente text, Calle text,
    SinNumeroExterior boolean, NumeroExterior text, SinNumeroInterior boolean, NumeroInterior text, Colonia text, Localidad text,
    Municipio text, Estado text, Pais text, Referencia text, CodigoPostal text) AS $$
    SELECT U.TipoUbicacion::text, U.LlaveGeneradaCartaPorte::text, U.IDUbicacion::text, U.EsPersonaFisica, U.EsPersonaMoral, U.EsExtranjero,
        U.Rfc::text, U.NombreRazonSocial::text, U.ApellidoPaterno::text, U.ApellidoMaterno::text, U.NumRegIdTrib::text, U.CodigoPostalResidenciaFiscal::text,
        U.ResidenciaFiscal::text, U.RegimenFiscal::text, U.FechaSalidaLlegada, U.HoraSalidaLlegada::text, U.DistanciaRecorrida,
        U.EsOrigen, U.EsDestinoIntermedio, U.EsDestinoFinal, U.EsTerritorioExtranjero, U.EsTerritorioNacional,
        U.EsCliente, U.EsSucursal, U.EsPersonalizado, U.IdEmpresa::text, U.IdSucursal::text, U.IdCliente::text, U.Calle::text,
        U.SinNumeroExterior, U.NumeroExterior::text, U.SinNumeroInterior, U.NumeroInterior::text, U.Colonia::text, U.Localidad::text,
        U.Municipio::text, U.Estado::text, U.Pais::text, U.Referencia::text, U.CodigoPostal::text
    FROM ccp.Ubicaciones U WHERE U.LlaveGeneradaCartaPorte = parcadllavegeneradacartaporte AND U.IDUbicacion = parcadidubicacion;
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION ccp.UbicacionElimina(parcadllavegeneradacartaporte text, parcadidubicacion text, OUT parbitexito boolean, OUT parcadmensaje text) AS $$
BEGIN
    IF (SELECT Estatus FROM ccp.trasladoCartaPorteTab WHERE LlaveGeneradaCartaPorte = parcadllavegeneradacartaporte) <> 'CAPTURA' THEN
        parbitexito := false; parcadmensaje := 'La carta porte ya no se puede modificar'; RETURN;
    END IF;
    DELETE FROM ccp.Ubicaciones WHERE LlaveGeneradaCartaPorte = parcadllavegeneradacartaporte AND IDUbicacion = parcadidubicacion AND EsDestinoIntermedio;
    parbitexito := FOUND;
    parcadmensaje := CASE WHEN FOUND THEN 'Se eliminó la parada ' || parcadidubicacion ELSE 'Solo se pueden eliminar destinos intermedios' END;
END $$ LANGUAGE plpgsql;

CREATE OR REPLACE FUNCTION ccp.UbicacionDestinosIntermediosViaje(parcadllavegeneradacartaporte text) RETURNS TABLE (
    IDUbicacion text, Nombre text, Estado text, CodigoPostal text, Fecha text, Hora text, Distancia numeric) AS $$
    SELECT U.IDUbicacion::text, U.NombreRazonSocial::text, U.Estado::text, U.CodigoPostal::text, to_char(U.FechaSalidaLlegada, 'DD/MM/YYYY'),
        U.HoraSalidaLlegada::text, U.DistanciaRecorrida
    FROM ccp.Ubicaciones U WHERE U.LlaveGeneradaCartaPorte = parcadllavegeneradacartaporte AND U.EsDestinoIntermedio
    ORDER BY U.FechaSalidaLlegada, U.HoraSalidaLlegada;
$$ LANGUAGE sql;

-- Three lists: the stop before (origin or the last intermediate one), the stop after (the final
-- destination, or a far date), and the distance left for an intermediate stop.
CREATE OR REPLACE FUNCTION ccp.UbicacionLimitesDestinoIntermedio(parcadllavegeneradacartaporte text, parcadidubicacionactual text DEFAULT '') RETURNS SETOF refcursor AS $$
DECLARE c1 refcursor := 'anterior'; c2 refcursor := 'siguiente'; c3 refcursor := 'distancia'; k text := parcadllavegeneradacartaporte; a text := coalesce(parcadidubicacionactual, '');
BEGIN
    OPEN c1 FOR SELECT coalesce(max(U.FechaSalidaLlegada), '1900-01-01'::timestamp)::date AS FechaSalidaLlegada,
        coalesce((SELECT X.HoraSalidaLlegada::text FROM ccp.Ubicaciones X WHERE X.LlaveGeneradaCartaPorte = k AND X.EsOrigen), '00:00') AS HoraSalidaLlegada
    FROM ccp.Ubicaciones U WHERE U.LlaveGeneradaCartaPorte = k AND U.EsOrigen;
    RETURN NEXT c1;
    OPEN c2 FOR SELECT coalesce(max(U.FechaSalidaLlegada), '2999-12-31'::timestamp)::date AS FechaSalidaLlegada,
        coalesce((SELECT X.HoraSalidaLlegada::text FROM ccp.Ubicaciones X WHERE X.LlaveGeneradaCartaPorte = k AND X.EsDestinoFinal), '23:59') AS HoraSalidaLlegada
    FROM ccp.Ubicaciones U WHERE U.LlaveGeneradaCartaPorte = k AND U.EsDestinoFinal;
    RETURN NEXT c2;
    OPEN c3 FOR SELECT coalesce((SELECT X.DistanciaRecorrida FROM ccp.Ubicaciones X WHERE X.LlaveGeneradaCartaPorte = k AND X.EsDestinoFinal), 99999)
        - coalesce((SELECT sum(Y.DistanciaRecorrida) FROM ccp.Ubicaciones Y WHERE Y.LlaveGeneradaCartaPorte = k AND Y.EsDestinoIntermedio AND Y.IDUbicacion <> a), 0) AS distanciaDisponible;
    RETURN NEXT c3;
END $$ LANGUAGE plpgsql;

-- ---------------------------------------------------------------------------------------------
-- Goods (frmMercancia, frmIncorporarMercanciasMovimientos)
-- ---------------------------------------------------------------------------------------------
CREATE OR REPLACE FUNCTION ccp.MovimientosParaImportar(parcadusuario text DEFAULT '', parcadtipomovimiento text DEFAULT '-01', parcadempresa text DEFAULT '-01',
    parcadsucursal text DEFAULT '-01', parcadfiltrovariable text DEFAULT '', parcadfolio text DEFAULT '', pardatfechainicio timestamp DEFAULT '1900-01-01',
    pardatfechafin timestamp DEFAULT '2999-01-01', partabmovtosseleccionados jsonb DEFAULT '[]') RETURNS TABLE (
    Movimiento text, TipoMovimiento text, Folio text, Fecha text, Sucursal text, Destino text, Renglones bigint) AS $$
    SELECT M.Movimiento::text, M.Tipo::text, M.Folio::text, to_char(M.Fecha, 'DD/MM/YYYY'), M.Id_Sucursal::text, M.Id_Sucursal1::text,
        (SELECT count(*) FROM movtosinventdet D WHERE D.Movimiento = M.Movimiento)
    FROM movtosinvent M
    WHERE M.Estatus = 'ACTUALIZAD'
      AND (ccp.nulo(parcadtipomovimiento) = '' OR M.Tipo = parcadtipomovimiento)
      AND (ccp.nulo(parcadempresa) = '' OR M.Id_Empresa = parcadempresa)
      AND (ccp.nulo(parcadsucursal) = '' OR M.Id_Sucursal = parcadsucursal)
      AND (coalesce(parcadfolio, '') = '' OR M.Folio::text = parcadfolio)
      AND M.Fecha::date BETWEEN pardatfechainicio::date AND pardatfechafin::date
      AND M.Movimiento NOT IN (SELECT r->>0 FROM jsonb_array_elements(partabmovtosseleccionados) r)
    ORDER BY M.Fecha DESC;
$$ LANGUAGE sql;

-- Each movement's lines become goods lines (catalogue articles).
CREATE OR REPLACE FUNCTION ccp.MovimientosImportar(parcadllavecartaporte text, partabmovtosseleccionados jsonb DEFAULT '[]',
    OUT parbitexito boolean, OUT parcadmensaje text) AS $$
DECLARE n integer;
BEGIN
    IF (SELECT Estatus FROM ccp.trasladoCartaPorteTab WHERE LlaveGeneradaCartaPorte = parcadllavecartaporte) IS DISTINCT FROM 'CAPTURA' THEN
        parbitexito := false; parcadmensaje := 'La carta porte no existe o ya no se puede modificar'; RETURN;
    END IF;
    INSERT INTO ccp.Mercancias (LlaveGeneradaCartaPorte, EsArticuloInterno, CadProdServ, DescripcionFamiliaSat, IdEmpresa, Articulo, DescripcionInterna,
        Cantidad, ClaveUnidad, Unidad, PesoEnKg, ValorMercancia, MovimientoOrigen)
    SELECT parcadllavecartaporte, true, coalesce(nullif(A.c_ClaveProdServ, ''), '01010101'), coalesce(F.Descripcion, ''), D.Id_Empresa, D.Articulo, coalesce(A.Nombre, D.Articulo),
        D.Cantidad, coalesce(nullif(A.c_ClaveUnidad, ''), 'H87'), coalesce(A.UnidadVta, 'PZA'), D.Cantidad, D.Cantidad * D.CostoNeto, D.Movimiento
    FROM jsonb_array_elements(partabmovtosseleccionados) r
    JOIN movtosinventdet D ON D.Movimiento = r->>0
    LEFT JOIN alm.Articulos A ON A.Id_Empresa = D.Id_Empresa AND A.Articulo = D.Articulo
    LEFT JOIN ccp.CatalogoSat F ON F.Opcion = 2 AND F.Clave = A.c_ClaveProdServ;
    GET DIAGNOSTICS n = ROW_COUNT;
    parbitexito := n > 0;
    parcadmensaje := CASE WHEN n > 0 THEN 'Se incorporaron ' || n || ' mercancías' ELSE 'Los movimientos no tienen artículos' END;
END $$ LANGUAGE plpgsql;

CREATE OR REPLACE FUNCTION ccp.MercanciasMovimiento(parcadllavegeneradacartaporte text) RETURNS TABLE (
    IdInterno bigint, EsArticuloInterno boolean, Articulo text, DescripcionInterna text, CadProdServ text, DescripcionFamiliaSat text,
    ClaveUnidad text, Unidad text, Cantidad numeric, Peso numeric) AS $$
    SELECT M.IdInterno, M.EsArticuloInterno, M.Articulo::text, M.DescripcionInterna::text, M.CadProdServ::text, M.DescripcionFamiliaSat::text,
        M.ClaveUnidad::text, M.Unidad::text, M.Cantidad, M.PesoEnKg
    FROM ccp.Mercancias M WHERE M.LlaveGeneradaCartaPorte = parcadllavegeneradacartaporte ORDER BY M.IdInterno;
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION ccp.MercanciasCargaMercancia(parnumidinterno bigint) RETURNS TABLE (
    LlaveGeneradaCartaPorte text, EsArticuloInterno boolean, CadProdServ text, DescripcionFamiliaSat text, IdEmpresa text, Articulo text,
    DescripcionInterna text, Cantidad text, ClaveUnidad text, Unidad text, Dimensiones text, EsPulgadas boolean, EsCentimetros boolean,
    RequiereNodoMaterialPeligroso boolean, MaterialPeligroso boolean, CveMaterialPeligroso text, Embalaje text, DescripcionEmbalaje text,
    PesoEnKg text, ValorMercancia text, MercanciaImportada boolean, FraccionArancelaria text, Pedimento text) AS $$
    SELECT M.LlaveGeneradaCartaPorte::text, M.EsArticuloInterno, M.CadProdServ::text, M.DescripcionFamiliaSat::text, M.IdEmpresa::text, M.Articulo::text,
        M.DescripcionInterna::text, M.Cantidad::text, M.ClaveUnidad::text, M.Unidad::text, M.Dimensiones::text, M.EsPulgadas, M.EsCentimetros,
        M.RequiereNodoMaterialPeligroso, M.MaterialPeligroso, M.CveMaterialPeligroso::text, M.Embalaje::text, M.DescripcionEmbalaje::text,
        M.PesoEnKg::text, M.ValorMercancia::text, M.MercanciaImportada, M.FraccionArancelaria::text, M.Pedimento::text
    FROM ccp.Mercancias M WHERE M.IdInterno = parnumidinterno;
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION ccp.MercanciaGuarda(parcadllavegeneradacartaporte text, parnumidinterno bigint DEFAULT -1, parbitesarticulointerno boolean DEFAULT false,
    parcadprodserv text DEFAULT '', parcadfamiliasat text DEFAULT '', parcadempresa text DEFAULT '', parcadarticulo text DEFAULT '',
    parcaddescripcioninterna text DEFAULT '', parnumcantidad numeric DEFAULT 0, parcadclaveunidad text DEFAULT '', parcadunidad text DEFAULT '',
    parcaddimensiones text DEFAULT '', parbitespulgadas boolean DEFAULT false, parbitescentimetros boolean DEFAULT false,
    parbitrequierenodomaterialpeligroso boolean DEFAULT false, parbitmaterialpeligroso boolean DEFAULT false,
    parcadclavematerialpeligroso text DEFAULT '', parcadembalaje text DEFAULT '', parcaddescripcionembalaje text DEFAULT '',
    parnumpeso numeric DEFAULT 0, parnumvalor numeric DEFAULT 0, parbitmercanciaimportada boolean DEFAULT false,
    parcadpedimento text DEFAULT '', parcadfraccionarancelaria text DEFAULT '', OUT parbitexito boolean, OUT parcadmensaje text) AS $$
DECLARE id bigint := coalesce(parnumidinterno, -1);
BEGIN
    IF (SELECT Estatus FROM ccp.trasladoCartaPorteTab WHERE LlaveGeneradaCartaPorte = parcadllavegeneradacartaporte) IS DISTINCT FROM 'CAPTURA' THEN
        parbitexito := false; parcadmensaje := 'La carta porte no existe o ya no se puede modificar'; RETURN;
    END IF;
    IF id <= 0 OR NOT EXISTS (SELECT 1 FROM ccp.Mercancias WHERE IdInterno = id) THEN
        INSERT INTO ccp.Mercancias (LlaveGeneradaCartaPorte) VALUES (parcadllavegeneradacartaporte) RETURNING IdInterno INTO id;
    END IF;
    UPDATE ccp.Mercancias SET EsArticuloInterno = parbitesarticulointerno, CadProdServ = coalesce(parcadprodserv, ''), DescripcionFamiliaSat = coalesce(parcadfamiliasat, ''),
        IdEmpresa = coalesce(parcadempresa, ''), Articulo = coalesce(parcadarticulo, ''), DescripcionInterna = coalesce(parcaddescripcioninterna, ''),
        Cantidad = parnumcantidad, ClaveUnidad = coalesce(parcadclaveunidad, ''), Unidad = coalesce(parcadunidad, ''), Dimensiones = coalesce(parcaddimensiones, ''),
        EsPulgadas = parbitespulgadas, EsCentimetros = parbitescentimetros, RequiereNodoMaterialPeligroso = parbitrequierenodomaterialpeligroso,
        MaterialPeligroso = parbitmaterialpeligroso, CveMaterialPeligroso = coalesce(parcadclavematerialpeligroso, ''), Embalaje = coalesce(parcadembalaje, ''),
        DescripcionEmbalaje = coalesce(parcaddescripcionembalaje, ''), PesoEnKg = parnumpeso, ValorMercancia = parnumvalor,
        MercanciaImportada = parbitmercanciaimportada, Pedimento = coalesce(parcadpedimento, ''), FraccionArancelaria = coalesce(parcadfraccionarancelaria, '')
    WHERE IdInterno = id;
    parbitexito := true; parcadmensaje := 'Se guardó la mercancía ' || id;
END $$ LANGUAGE plpgsql;

CREATE OR REPLACE FUNCTION ccp.MercanciaElimina(parnumid bigint, OUT parbitexito boolean, OUT parcadmensaje text) AS $$
BEGIN
    DELETE FROM ccp.Mercancias M USING ccp.trasladoCartaPorteTab C
    WHERE M.IdInterno = parnumid AND C.LlaveGeneradaCartaPorte = M.LlaveGeneradaCartaPorte AND C.Estatus = 'CAPTURA';
    parbitexito := FOUND;
    parcadmensaje := CASE WHEN FOUND THEN 'Se eliminó la mercancía' ELSE 'No se pudo eliminar la mercancía' END;
END $$ LANGUAGE plpgsql;

CREATE OR REPLACE FUNCTION ccp.ArticulosCatalogo(parcadempresa text DEFAULT '', parcadusuario text DEFAULT '', parcaddescripcionarticulo text DEFAULT '',
    parcadidarticulo text DEFAULT '') RETURNS TABLE (
    ClaveProdServ text, FamiliaSat text, Empresa text, Articulo text, Descripcion text, ClaveUnidad text, EsCentimetros boolean,
    PesoEnKg numeric, ReqMatPel boolean, RegistradoMatPel boolean, Valor numeric) AS $$
    SELECT A.c_ClaveProdServ::text, coalesce(F.Descripcion, '')::text, A.Id_Empresa::text, A.Articulo::text, A.Nombre::text, A.c_ClaveUnidad::text,
        true, 1::numeric, false, false, round(A.Costo, 2)
    FROM alm.Articulos A LEFT JOIN ccp.CatalogoSat F ON F.Opcion = 2 AND F.Clave = A.c_ClaveProdServ
    WHERE (ccp.nulo(parcadempresa) = '' OR A.Id_Empresa = parcadempresa)
      AND (coalesce(parcaddescripcionarticulo, '') = '' OR A.Nombre ILIKE '%' || parcaddescripcionarticulo || '%' OR A.Articulo ILIKE parcadidarticulo || '%')
    ORDER BY A.Articulo LIMIT 200;
$$ LANGUAGE sql;

-- ---------------------------------------------------------------------------------------------
-- Transport (frmTransporte)
-- ---------------------------------------------------------------------------------------------
CREATE OR REPLACE FUNCTION ccp.VehiculosCatalogo(parcadusuario text DEFAULT '', parcadempresa text DEFAULT '', parcadmarca text DEFAULT '', parcadsugerencia text DEFAULT '')
RETURNS TABLE (Placa text, Descripcion text, Marca text, AnioModelo text, ConfigVehicular text, Aseguradora text, Poliza text, PesoVehicular numeric) AS $$
    SELECT V.Placa::text, (V.Placa || ' - ' || V.Descripcion)::text, V.Marca::text, V.AnioModelo::text, V.ConfigVehicular::text, V.Aseguradora::text, V.Poliza::text, V.PesoVehicular
    FROM ccp.Vehiculos V
    WHERE (ccp.nulo(parcadempresa) = '' OR V.IdEmpresa = parcadempresa) AND (coalesce(parcadmarca, '') = '' OR V.Marca = parcadmarca)
      AND (coalesce(parcadsugerencia, '') = '' OR V.Placa ILIKE '%' || parcadsugerencia || '%' OR V.Descripcion ILIKE '%' || parcadsugerencia || '%')
    ORDER BY V.Placa;
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION ccp.TransporteMovimiento(parcadllavegeneradacartaporte text) RETURNS TABLE (
    PermSCT text, NumPermisoSCT text, ConfigVehicular text, PlacaVM text, AnioModelo text, AseguraRespCivil text, PolizaRespCivil text,
    AseguraMedioAmbiente text, PolizaMedAmbiente text, AseguraCarga text, PolizaCarga text, PrimaSeguro text, Remolque1 text, Remolque2 text,
    pesoVehicular text, LogisticaInversa text, SubTipoRem1 text, Placa1 text, SubTipoRem2 text, Placa2 text) AS $$
    SELECT T.PermSCT::text, T.NumPermisoSCT::text, T.ConfigVehicular::text, T.PlacaVM::text, T.AnioModelo::text, T.AseguraRespCivil::text, T.PolizaRespCivil::text,
        T.AseguraMedioAmbiente::text, T.PolizaMedAmbiente::text, T.AseguraCarga::text, T.PolizaCarga::text, T.PrimaSeguro::text,
        CASE WHEN T.Remolque1 THEN 'True' ELSE 'False' END, CASE WHEN T.Remolque2 THEN 'True' ELSE 'False' END,
        T.PesoVehicular::text, CASE WHEN T.LogisticaInversa THEN 'True' ELSE 'False' END, T.SubTipoRem1::text, T.Placa1::text, T.SubTipoRem2::text, T.Placa2::text
    FROM ccp.Transporte T WHERE T.LlaveGeneradaCartaPorte = parcadllavegeneradacartaporte;
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION ccp.MovimientoMercanciasPeligrosas(parcadllavegeneradacartaporte text) RETURNS TABLE (Total bigint) AS $$
    SELECT count(*) FROM ccp.Mercancias M WHERE M.LlaveGeneradaCartaPorte = parcadllavegeneradacartaporte AND M.MaterialPeligroso;
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION ccp.TipoPropietarioRemolque() RETURNS TABLE (id text, descripcion text) AS $$
    SELECT * FROM (VALUES ('-01', '-SELECCIONE-'), ('PROPIO', 'PROPIO'), ('ARRENDADO', 'ARRENDADO'), ('TERCERO', 'DE UN TERCERO')) v(id, descripcion);
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION ccp.TransporteGuarda(parcadllavegeneradacartaporte text, parcadtipopermsct text DEFAULT '', parcadnumpermsct text DEFAULT '',
    parcadconfigvehicular text DEFAULT '', parcadplacavm text DEFAULT '', parcadaniomodelo text DEFAULT '',
    parcadasegurarespcivil text DEFAULT '', parcadpolizarespcivil text DEFAULT '', parcadaseguramedioambiente text DEFAULT '',
    parcadpolizamedambiente text DEFAULT '', parcadaseguracarga text DEFAULT '', parcadpolizacarga text DEFAULT '', parnumprimaseguro numeric DEFAULT 0,
    parbittieneremolque1 boolean DEFAULT false, parnumpesovehicular numeric DEFAULT 0, parbitlogisticainversa boolean DEFAULT false,
    parcadsubtiporem1 text DEFAULT '', parcadproprem1 text DEFAULT '', parcadplaca1 text DEFAULT '', parbittieneremolque2 boolean DEFAULT false,
    parcadsubtiporem2 text DEFAULT '', parcadplaca2 text DEFAULT '', parcadproprem2 text DEFAULT '', OUT parbitexito boolean, OUT parcadmensaje text) AS $$
BEGIN
    IF (SELECT Estatus FROM ccp.trasladoCartaPorteTab WHERE LlaveGeneradaCartaPorte = parcadllavegeneradacartaporte) IS DISTINCT FROM 'CAPTURA' THEN
        parbitexito := false; parcadmensaje := 'La carta porte no existe o ya no se puede modificar'; RETURN;
    END IF;
    INSERT INTO ccp.Transporte (LlaveGeneradaCartaPorte) VALUES (parcadllavegeneradacartaporte) ON CONFLICT DO NOTHING;
    UPDATE ccp.Transporte SET PermSCT = ccp.nulo(parcadtipopermsct), NumPermisoSCT = coalesce(parcadnumpermsct, ''), ConfigVehicular = ccp.nulo(parcadconfigvehicular),
        PlacaVM = coalesce(parcadplacavm, ''), AnioModelo = coalesce(parcadaniomodelo, ''), AseguraRespCivil = coalesce(parcadasegurarespcivil, ''),
        PolizaRespCivil = coalesce(parcadpolizarespcivil, ''), AseguraMedioAmbiente = coalesce(parcadaseguramedioambiente, ''),
        PolizaMedAmbiente = coalesce(parcadpolizamedambiente, ''), AseguraCarga = coalesce(parcadaseguracarga, ''), PolizaCarga = coalesce(parcadpolizacarga, ''),
        PrimaSeguro = coalesce(parnumprimaseguro, 0), Remolque1 = parbittieneremolque1, SubTipoRem1 = coalesce(parcadsubtiporem1, ''),
        PropRem1 = coalesce(parcadproprem1, ''), Placa1 = coalesce(parcadplaca1, ''), Remolque2 = parbittieneremolque2,
        SubTipoRem2 = coalesce(parcadsubtiporem2, ''), Placa2 = coalesce(parcadplaca2, ''), PropRem2 = coalesce(parcadproprem2, ''),
        PesoVehicular = coalesce(parnumpesovehicular, 0), LogisticaInversa = parbitlogisticainversa
    WHERE LlaveGeneradaCartaPorte = parcadllavegeneradacartaporte;
    parbitexito := true; parcadmensaje := 'Se guardó el transporte de la carta porte ' || parcadllavegeneradacartaporte;
END $$ LANGUAGE plpgsql;

-- ---------------------------------------------------------------------------------------------
-- Driver (frmOperador)
-- ---------------------------------------------------------------------------------------------
CREATE OR REPLACE FUNCTION ccp.OperadorCargaDatos(parcadllavegeneradacartaporte text) RETURNS TABLE (
    TipoFigura text, RfcFiguraTransporte text, NumLicencia text, EsTransportistaExtranjero text, EsTransportistaNacional text,
    NumRegIdTribTransportista text, Nombre text, ApPaterno text, ApMaterno text, ResidenciaFiscalFigura text, Calle text,
    NumeroExterior text, NumeroInterior text, SinNumeroInterior text, SinNumeroExterior text, Pais text, Estado text, Municipio text,
    Localidad text, Colonia text, CodigoPostal text, Referencia text, PartesTransporte text) AS $$
    SELECT O.TipoFigura::text, O.Rfc::text, O.NumLicencia::text, CASE WHEN O.EsExtranjero THEN 'True' ELSE 'False' END,
        CASE WHEN O.EsNacional THEN 'True' ELSE 'False' END, O.NumRegIdTrib::text, O.Nombre::text, O.ApPaterno::text, O.ApMaterno::text,
        O.ResidenciaFiscal::text, O.Calle::text, O.NumeroExterior::text, O.NumeroInterior::text,
        CASE WHEN O.SinNumeroInterior THEN 'True' ELSE 'False' END, CASE WHEN O.SinNumeroExterior THEN 'True' ELSE 'False' END,
        O.Pais::text, O.Estado::text, O.Municipio::text, O.Localidad::text, O.Colonia::text, O.CodigoPostal::text, O.Referencia::text, O.PartesTransporte::text
    FROM ccp.Operador O WHERE O.LlaveGeneradaCartaPorte = parcadllavegeneradacartaporte;
$$ LANGUAGE sql;

CREATE OR REPLACE FUNCTION ccp.OperadorGuardaDatos(parcadllavegeneradacartaporte text, parcadtipofigura text DEFAULT '', parcadrfc text DEFAULT '',
    parcadnumlicencia text DEFAULT '', parbitesextranjero boolean DEFAULT false, parbitesnacional boolean DEFAULT true, parcadnumregidtrib text DEFAULT '',
    parcadnombre text DEFAULT '', parcadappaterno text DEFAULT '', parcadapmaterno text DEFAULT '', parcadresidenciafiscal text DEFAULT '',
    parcadpais text DEFAULT '', parcadestado text DEFAULT '', parcadmunicipio text DEFAULT '', parcadlocalidad text DEFAULT '', parcadcolonia text DEFAULT '',
    parcadcodigopostal text DEFAULT '', parcadcalle text DEFAULT '', parcadnumeroexterior text DEFAULT '', parbitsinnumeroexterior boolean DEFAULT false,
    parcadnumerointerior text DEFAULT '', parbitsinnumerointerior boolean DEFAULT false, parcadreferncia text DEFAULT '', parcadpartestransporte text DEFAULT '',
    OUT parbitexito boolean, OUT parcadmensaje text) AS $$
BEGIN
    IF (SELECT Estatus FROM ccp.trasladoCartaPorteTab WHERE LlaveGeneradaCartaPorte = parcadllavegeneradacartaporte) IS DISTINCT FROM 'CAPTURA' THEN
        parbitexito := false; parcadmensaje := 'La carta porte no existe o ya no se puede modificar'; RETURN;
    END IF;
    INSERT INTO ccp.Operador (LlaveGeneradaCartaPorte) VALUES (parcadllavegeneradacartaporte) ON CONFLICT DO NOTHING;
    UPDATE ccp.Operador SET TipoFigura = split_part(ccp.nulo(parcadtipofigura), ';', 1), Rfc = coalesce(parcadrfc, ''), NumLicencia = coalesce(parcadnumlicencia, ''),
        EsExtranjero = parbitesextranjero, EsNacional = parbitesnacional, NumRegIdTrib = coalesce(parcadnumregidtrib, ''), Nombre = coalesce(parcadnombre, ''),
        ApPaterno = coalesce(parcadappaterno, ''), ApMaterno = coalesce(parcadapmaterno, ''), ResidenciaFiscal = ccp.nulo(parcadresidenciafiscal),
        Pais = ccp.nulo(parcadpais), Estado = ccp.nulo(parcadestado), Municipio = ccp.nulo(parcadmunicipio), Localidad = ccp.nulo(parcadlocalidad),
        Colonia = ccp.nulo(parcadcolonia), CodigoPostal = ccp.nulo(parcadcodigopostal), Calle = coalesce(parcadcalle, ''),
        NumeroExterior = coalesce(parcadnumeroexterior, ''), SinNumeroExterior = parbitsinnumeroexterior, NumeroInterior = coalesce(parcadnumerointerior, ''),
        SinNumeroInterior = parbitsinnumerointerior, Referencia = coalesce(parcadreferncia, ''), PartesTransporte = coalesce(parcadpartestransporte, '')
    WHERE LlaveGeneradaCartaPorte = parcadllavegeneradacartaporte;
    parbitexito := true; parcadmensaje := 'Se guardó el operador de la carta porte ' || parcadllavegeneradacartaporte;
END $$ LANGUAGE plpgsql;

CREATE OR REPLACE FUNCTION ccp.OperadorImporta(parcadusuario text DEFAULT '', parcadempresa text DEFAULT '', parcadsucursal text DEFAULT '', parcadsugerencia text DEFAULT '')
RETURNS TABLE (RFC text, NombreCompleto text, Calle text, Empresa text, Sucursal text, OperadorMexicano boolean, NumRegIdTrib text, Nombre text,
    ApPaterno text, ApMaterno text, Licencia text, Pais text, Estado text, Municipio text, Localidad text, CodigoPostal text, Colonia text) AS $$
    SELECT O.Rfc::text, trim(O.Nombre || ' ' || O.ApPaterno || ' ' || O.ApMaterno)::text, O.Calle::text, O.IdEmpresa::text, O.IdSucursal::text,
        O.OperadorMexicano, O.NumRegIdTrib::text, O.Nombre::text, O.ApPaterno::text, O.ApMaterno::text, O.Licencia::text,
        O.Pais::text, O.Estado::text, O.Municipio::text, O.Localidad::text, O.CodigoPostal::text, O.Colonia::text
    FROM ccp.Operadores O
    WHERE (ccp.nulo(parcadempresa) = '' OR O.IdEmpresa = parcadempresa)
      AND (coalesce(parcadsugerencia, '') = '' OR O.Rfc ILIKE '%' || parcadsugerencia || '%' OR O.Nombre ILIKE '%' || parcadsugerencia || '%')
    ORDER BY O.Nombre;
$$ LANGUAGE sql;

-- ---------------------------------------------------------------------------------------------
-- Seed: SAT places for Mexico / Nuevo León / Monterrey and Coahuila / Saltillo, SAT keys, figure
-- types, a truck, a driver, and the validation messages and limits of each tab.
-- ---------------------------------------------------------------------------------------------
INSERT INTO ccp.CatLugares (Opcion, Id, Descripcion, Pais, Estado, Municipio, Localidad, CodigoPostal) VALUES
 (1, 'MEX', 'México', '', '', '', '', ''),
 (1, 'USA', 'Estados Unidos', '', '', '', '', ''),
 (2, 'NLE', 'Nuevo León', 'MEX', '', '', '', ''),
 (2, 'COA', 'Coahuila', 'MEX', '', '', '', ''),
 (3, '039', 'Monterrey', 'MEX', 'NLE', '', '', ''),
 (3, '030', 'Saltillo', 'MEX', 'COA', '', '', ''),
 (4, '07', 'Monterrey', 'MEX', 'NLE', '', '', ''),
 (4, '12', 'Saltillo', 'MEX', 'COA', '', '', ''),
 (5, '64000', '64000', 'MEX', 'NLE', '039', '07', ''),
 (5, '25000', '25000', 'MEX', 'COA', '030', '12', ''),
 (6, '0001', 'Monterrey Centro', 'MEX', 'NLE', '039', '07', '64000'),
 (6, '0002', 'Zona Centro', 'MEX', 'COA', '030', '12', '25000')
ON CONFLICT DO NOTHING;

INSERT INTO ccp.CatalogoSat (Opcion, Clave, Descripcion) VALUES
 (1, '601', 'General de Ley Personas Morales'), (1, '612', 'Personas Físicas con Actividades Empresariales y Profesionales'),
 (2, '24101500', 'Maquinaria y equipo para manejo de materiales'), (2, '01010101', 'No existe en el catálogo'),
 (3, '24101500', 'Equipo de manejo de materiales'),
 (4, '1005', 'Amoniaco anhidro'), (5, '4G', 'Cajas de cartón'),
 (6, 'H87', 'Pieza'), (6, 'KGM', 'Kilogramo'), (6, 'XBX', 'Caja'),
 (7, 'TPAF01', 'Autotransporte Federal de carga general'), (7, 'TPXX00', 'Permiso no contemplado en el catálogo'),
 (8, 'C2', 'Camión Unitario (2 llantas en el eje delantero y 4 llantas en el eje trasero)'), (8, 'T3S2', 'Tractocamión Articulado (3 ejes, semirremolque de 2 ejes)')
ON CONFLICT DO NOTHING;

INSERT INTO ccp.CatTiposFigura (Id, Descripcion) VALUES ('01;0', 'Operador'), ('02;1', 'Propietario'), ('03;1', 'Arrendador'), ('04;1', 'Notificado')
ON CONFLICT DO NOTHING;

INSERT INTO ccp.Vehiculos (IdEmpresa, Placa, Marca, Descripcion, AnioModelo, ConfigVehicular, Aseguradora, Poliza, PesoVehicular) VALUES
 ('EAGLE', 'NLA1234', 'KENWORTH', 'Camión de reparto 1', '2020', 'C2', 'Seguros Monterrey', 'POL-778899', 12)
ON CONFLICT DO NOTHING;

INSERT INTO ccp.Operadores (IdEmpresa, IdSucursal, Rfc, Nombre, ApPaterno, ApMaterno, Licencia, Calle, Pais, Estado, Municipio, Localidad, CodigoPostal, Colonia) VALUES
 ('EAGLE', 'MATRIZ', 'PEGJ800101AB1', 'JUAN', 'PEREZ', 'GARCIA', 'LFD0012345', 'Av. Industria 100', 'MEX', 'NLE', '039', '07', '64000', '0001')
ON CONFLICT DO NOTHING;

INSERT INTO ccp.Parametros (Pestana, Clave, Valor) VALUES
 ('UBICACION', 'REGEXP_RFC', '^[A-Z&Ñ]{3,4}[0-9]{6}[A-Z0-9]{3}$'),
 ('UBICACION', 'MAXLON_NOMBRE', '254'),
 ('UBICACION', 'INGRESE_RFC', 'Ingrese un RFC válido'),
 ('UBICACION', 'INGRESE_NUMREGIDTRIB', 'Ingrese el número de registro fiscal del extranjero'),
 ('UBICACION', 'INGRESE_RESFIS', 'Seleccione la residencia fiscal'),
 ('UBICACION', 'INGRESE_REGIMEN', 'Ingrese el régimen fiscal'),
 ('UBICACION', 'INGRESE_CPFISCAL', 'Ingrese el código postal del domicilio fiscal'),
 ('UBICACION', 'INCORRECTO_NOMBRE', 'Ingrese el nombre o razón social (máximo {0} caracteres)'),
 ('UBICACION', 'INGRESE_APELLIDOS', 'Ingrese el apellido paterno'),
 ('UBICACION', 'INCORRECTO_HORA', 'La hora debe tener el formato HH:mm'),
 ('UBICACION', 'INGRESE_KM', 'Ingrese la distancia recorrida'),
 ('UBICACION', 'EXCEDE_KM', 'La distancia excede la disponible ({0} km)'),
 ('UBICACION', 'FECHA_ANTERIOR', 'La fecha y hora deben ser posteriores a las de la parada anterior'),
 ('UBICACION', 'FECHA_POSTERIOR', 'La fecha y hora deben ser anteriores a las del destino'),
 ('UBICACION', 'INGRESE_PAIS', 'Seleccione el país'),
 ('UBICACION', 'INGRESE_ESTADO', 'Seleccione el estado'),
 ('UBICACION', 'INGRESE_CP', 'Seleccione el código postal'),
 ('UBICACION', 'INGRESE_CALLE', 'Ingrese la calle'),
 ('UBICACION', 'INGRESE_NOEXT', 'Ingrese el número exterior o marque sin número'),
 ('MERCANCIA', 'REGEXP_CARACTERES_NOVALIDOS', '[|]'),
 ('MERCANCIA', 'LONGMAX_DESCART', '1000'),
 ('MERCANCIA', 'IMPORTE_ART', 'Seleccione un artículo del catálogo'),
 ('MERCANCIA', 'INGRESE_DESC_ART', 'Ingrese la descripción del artículo (máximo {0} caracteres)'),
 ('MERCANCIA', 'INGRESE_CVEUNIDAD', 'Ingrese la clave de unidad'),
 ('MERCANCIA', 'INGRESE_CADPRODSERV', 'Ingrese la clave de producto o servicio'),
 ('MERCANCIA', 'INGRESE_VALOR', 'Ingrese el valor de la mercancía'),
 ('MERCANCIA', 'INGRESE_CANTIDAD', 'Ingrese la cantidad'),
 ('MERCANCIA', 'INGRESE_PESO', 'Ingrese el peso en kilogramos'),
 ('MERCANCIA', 'INGRESE_CVEMATPEL', 'Ingrese la clave del material peligroso'),
 ('MERCANCIA', 'INGRESE_CVEEMB', 'Ingrese la clave del embalaje'),
 ('MERCANCIA', 'INGRESE_PED', 'Ingrese el pedimento'),
 ('MERCANCIA', 'INGRESE_FRA', 'Ingrese la fracción arancelaria'),
 ('TRANSPORTE', 'INGRESE_NUMPERM', 'Ingrese el número de permiso SCT'),
 ('TRANSPORTE', 'INGRESE_TIPOPERM', 'Seleccione el tipo de permiso SCT'),
 ('TRANSPORTE', 'INGRESE_CONVEH', 'Seleccione la configuración vehicular'),
 ('TRANSPORTE', 'INGRESE_ANIO', 'Ingrese el año del modelo'),
 ('TRANSPORTE', 'INGRESE_PLACA', 'Ingrese la placa sin guiones'),
 ('TRANSPORTE', 'INGRESE_ASEGURADORA', 'Ingrese la aseguradora de responsabilidad civil'),
 ('TRANSPORTE', 'INGRESE_POLIZA', 'Ingrese la póliza de responsabilidad civil'),
 ('TRANSPORTE', 'INGRESE_PRIMA', 'Ingrese la prima del seguro'),
 ('TRANSPORTE', 'INGRESE_DATOSMEDAMB', 'Ingrese la aseguradora y póliza de medio ambiente'),
 ('TRANSPORTE', 'INGRESE_PROPREM', 'Ingrese el propietario del remolque {0}'),
 ('TRANSPORTE', 'INGRESE_TIPOREM', 'Ingrese el subtipo del remolque {0}'),
 ('TRANSPORTE', 'INGRESE_PLACASREM', 'Ingrese la placa del remolque {0} sin guiones'),
 ('TRANSPORTE', 'PESO_VEHICULAR', 'Ingrese el peso vehicular (mínimo 1)'),
 ('OPERADOR', 'REGEXP_RFC', '^[A-Z&Ñ]{3,4}[0-9]{6}[A-Z0-9]{3}$'),
 ('OPERADOR', 'INGRESE_RFC', 'Ingrese un RFC válido'),
 ('OPERADOR', 'INGRESE_NUMREGIDTRIB', 'Ingrese el número de registro fiscal del extranjero'),
 ('OPERADOR', 'MAXLON_NOMBRE', '100'),
 ('OPERADOR', 'MAXLON_APPS', '100'),
 ('OPERADOR', 'MAXLON_CALLE', '100'),
 ('OPERADOR', 'MAXLON_REFERENCIA', '250'),
 ('OPERADOR', 'INGRESE_APELLIDOS', 'Ingrese los apellidos'),
 ('OPERADOR', 'INCORRECTO_APELLIDO', 'Apellido incorrecto'),
 ('OPERADOR', 'INCORRECTO_NOMBRE', 'Ingrese el nombre del operador'),
 ('OPERADOR', 'INCORRECTO_REFERENCIA', 'Referencia demasiado larga'),
 ('OPERADOR', 'INGRESE_TIPOFIGURA', 'Seleccione el tipo de figura'),
 ('OPERADOR', 'INGRESE_NUMLICENCIA', 'Ingrese el número de licencia'),
 ('OPERADOR', 'INGRESE_PAIS', 'Seleccione el país'),
 ('OPERADOR', 'INGRESE_ESTADO', 'Seleccione el estado'),
 ('OPERADOR', 'INGRESE_MUNLOC', 'Seleccione el municipio o la localidad'),
 ('OPERADOR', 'INGRESE_CP', 'Seleccione el código postal'),
 ('OPERADOR', 'INGRESE_COLONIA', 'Seleccione la colonia'),
 ('OPERADOR', 'INGRESE_CALLE', 'Ingrese la calle'),
 ('OPERADOR', 'INGRESE_NOEXTINT', 'Ingrese el número exterior o marque sin número')
ON CONFLICT DO NOTHING;

-- Permissions of the Carta Porte forms for profile 1.
INSERT INTO Gob_PerfilesAcciones (Id_Perfil, Forma, Accion)
SELECT 1, f, a FROM unnest(ARRAY['frmAbcCartaPorte', 'frmPrincipalCartaPorte']) f, unnest(ARRAY['NUEVO', 'MODIFICAR', 'CONSULTAR', 'ELIMINAR']) a
ON CONFLICT DO NOTHING;
