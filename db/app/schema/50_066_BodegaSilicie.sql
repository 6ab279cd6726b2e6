-- 066 BodegaSilicie: the SILICIE excise ledger (entries sent to the agency, the sending headers and
-- their lines, the loads of movements, the code lists whose lines also hold the service addresses).

-- Code lists (entity BdgSilicieListaCodigos): ExpertisEnum is the program's SilicieListaCodigos value.
CREATE TABLE IF NOT EXISTS "tbBdgSilicieListaCodigos" (
    "IDLista" varchar(25) NOT NULL PRIMARY KEY,
    "DescLista" varchar(100),
    "ExpertisEnum" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Their codes (entity BdgSilicieListaCodigosLinea); in the lists LC, LC1..LC4 the code is a service and
-- DescCodigo its address (BdgSilicieGeneral.GetServiceUrlValue).
CREATE TABLE IF NOT EXISTS "tbBdgSilicieListaCodigosLinea" (
    "IDLista" varchar(25) NOT NULL,
    "IDCodigo" varchar(50) NOT NULL,
    "DescCodigo" varchar(1000),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDLista", "IDCodigo")
);

-- Declaration models (065 BdgModelo), where no winery part declares them yet (their movement types
-- are 065's, 50_065_BodegaModelos.sql).
CREATE TABLE IF NOT EXISTS "tbBdgModelo" (
    "IDModelo" varchar(25) NOT NULL PRIMARY KEY,
    "DescModelo" varchar(100),
    "IDClasificacionModelo" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Loads of movements (entity BdgSilicieHistoricoCarga).
CREATE TABLE IF NOT EXISTS "tbBdgSilicieHistoricoCarga" (
    "IDHistoricoCarga" integer NOT NULL PRIMARY KEY,
    "IDModelo" varchar(25),
    "FechaDesde" timestamp,
    "FechaHasta" timestamp,
    "Apertura" boolean DEFAULT false,
    "FechaCarga" timestamp,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Entries (entity BdgSilicieAsiento): the establishment (NIFEs, SYNOLOREs), its internal reference, the
-- agency's number once accepted (NumAsiento, TipoAsiento, FechaPresentacion), the entry it cancels
-- (IDAsientoPrevio), the aggregated entry that groups it (IDAsientoAgregado) and the document it comes from.
CREATE TABLE IF NOT EXISTS "tbBdgSilicieAsiento" (
    "IDAsiento" uuid NOT NULL PRIMARY KEY,
    "IDHistoricoCarga" integer,
    "IDModelo" varchar(25),
    "IDModeloTipoMovimiento" varchar(25),
    "NIFEs" varchar(25),
    "SYNOLOREs" varchar(25),
    "NumRefInterno" varchar(25),
    "NumAsiento" varchar(50),
    "TipoAsiento" varchar(10),
    "NumAsientoPrevio" varchar(50),
    "IDAsientoPrevio" uuid,
    "IDAsientoAgregado" uuid,
    "EsAgregado" boolean DEFAULT false,
    "Apertura" boolean DEFAULT false,
    "FechaPresentacion" timestamp,
    "FechaMovimiento" timestamp,
    "FechaRegistroContable" timestamp,
    "TipoMovimiento" varchar(10),
    "DifMenos" varchar(10),
    "Regimen" varchar(10),
    "TipTransformacion" varchar(10),
    "NumOpTransformacion" varchar(50),
    "UniFabProcCod" varchar(25),
    "UniFabProcDesc" varchar(100),
    "TipoJustificante" varchar(10),
    "NumJustificante" varchar(50),
    "OD_TipDocumentoIdent" varchar(10),
    "OD_NUMDocumentoIdent" varchar(25),
    "OD_RazonSocial" varchar(125),
    "OD_SYNOLOR_SEED" varchar(25),
    "REP_TipDocumentoIdent" varchar(10),
    "REP_NUMDocumentoIdent" varchar(25),
    "REP_RazonSocial" varchar(125),
    "Epigrafe" varchar(10),
    "CodigoEpigrafe" varchar(10),
    "ClaveProducto" varchar(10),
    "CodigoNC" varchar(25),
    "Densidad" double precision,
    "DescripcionProducto" varchar(255),
    "RefProducto" varchar(50),
    "UnidadMedida" varchar(10),
    "Cantidad" double precision,
    "TipoEnvase" varchar(10),
    "CapacidadEnvase" double precision,
    "NumeroEnvases" double precision,
    "GradoAlcoholico" double precision,
    "CantidadAbsoluta" double precision,
    "ExtractoPorcentaje" double precision,
    "ExtractoKg" double precision,
    "GradoPlatoMedio" double precision,
    "GradoAcetico" double precision,
    "PoderCalorifico" double precision,
    "PesoBruto" double precision,
    "ValorGlobalTabaco" double precision,
    "PrecioVentaPublico" double precision,
    "ContenidoUnidadVenta" double precision,
    "DescripcionUnidadVenta" varchar(10),
    "Observaciones" varchar(255),
    "IDArticulo" varchar(25),
    "IDCliente" varchar(25),
    "TipoDocumento" integer,
    "IDDocumentoInt" integer,
    "IDDocumentoGuid" uuid,
    "NDocumento" varchar(50),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Sending headers (entity BdgSilicieControlEnvio): one per message sent (TipoOperacion: 1 entries sent,
-- 2 cancellation, 3 query), with the files written and the agency's reply.
CREATE TABLE IF NOT EXISTS "tbBdgSilicieControlEnvio" (
    "IDControlEnvio" uuid NOT NULL PRIMARY KEY,
    "FechaEnvio" timestamp,
    "TipoOperacion" integer,
    "FicheroEnviado" varchar(500),
    "FicheroRecibido" varchar(500),
    "NIFEs" varchar(25),
    "SYNOLOREs" varchar(25),
    "EstadoCorrecto" boolean DEFAULT false,
    "FechaPresentacion" timestamp,
    "CSV" varchar(50),
    "NIFPr" varchar(25),
    "RazonSocialPr" varchar(125),
    "Test" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Their lines (entity BdgSilicieControlEnvioLinea): per entry, the agency's number or the error.
CREATE TABLE IF NOT EXISTS "tbBdgSilicieControlEnvioLinea" (
    "IDControlEnvioLinea" uuid NOT NULL PRIMARY KEY,
    "IDControlEnvio" uuid,
    "IDAsiento" uuid,
    "NumAsiento" varchar(50),
    "TipoAsiento" varchar(10),
    "NumAsientoPrevio" varchar(50),
    "NumReferenciaInterno" varchar(25),
    "MotivoAnulacion" varchar(10),
    "CodigoError" varchar(25),
    "DescripcionError" varchar(1000),
    "PosicionError" varchar(255),
    "ValorOriginal" varchar(255),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Sending state of an entry (SilicieEstadoEnvioMvto), from the lines of its latest sending header:
-- 0 not sent; 1 sent and accepted; 2 sent with errors; 3 accepted and its cancellation accepted;
-- 4 its cancellation refused; 5 the entry is itself an accepted cancellation. Called by name in the
-- loads' check (BdgSilicieHistoricoCarga) and by the ledger's views; plpgsql, so its body is read
-- once the names are folded to lower case.
CREATE OR REPLACE FUNCTION fsilicieestadoenvioasiento(p_idasiento uuid)
RETURNS integer
LANGUAGE plpgsql STABLE AS $$
DECLARE
    v_op integer;
    v_error boolean;
BEGIN
    SELECT c.tipooperacion, (l.numasiento IS NULL AND (l.codigoerror IS NOT NULL OR l.descripcionerror IS NOT NULL))
      INTO v_op, v_error
      FROM tbbdgsiliciecontrolenviolinea l
      JOIN tbbdgsiliciecontrolenvio c ON c.idcontrolenvio = l.idcontrolenvio
     WHERE l.idasiento = p_idasiento AND c.tipooperacion IN (1, 2)
     ORDER BY c.fechaenvio DESC, (l.numasiento IS NOT NULL) DESC
     LIMIT 1;
    IF v_op IS NULL THEN
        RETURN 0;
    ELSIF v_op = 2 THEN
        RETURN CASE WHEN v_error THEN 4 ELSE 5 END;
    ELSIF v_error THEN
        RETURN 2;
    ELSIF EXISTS (SELECT 1 FROM tbbdgsilicieasiento h
                    JOIN tbbdgsiliciecontrolenviolinea hl ON hl.idasiento = h.idasiento AND hl.numasiento IS NOT NULL
                    JOIN tbbdgsiliciecontrolenvio hc ON hc.idcontrolenvio = hl.idcontrolenvio AND hc.tipooperacion = 2
                   WHERE h.idasientoprevio = p_idasiento) THEN
        RETURN 3;
    END IF;
    RETURN 1;
END
$$;
