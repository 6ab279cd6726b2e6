-- 008 BodegaCuadernoCampo (field notebook) and its business classes in 064 (namespace
-- Cyrinex.Expertis.Business.BodegaCuadernoCampo): the notebook's masters, the state field notebook
-- (header and its lines), the specific zones and their vineyards, the agronomic data of operators,
-- centres, customers and items, and the views of the notebook generation.

-- The vineyards (005's BdgFinca) and the winery's declaration states (065's BdgDeclaracionEstado), as
-- far as the notebook reads them, for when their own parts have not declared them.
CREATE TABLE IF NOT EXISTS "tbBdgFinca" (
    "IDFinca" uuid NOT NULL PRIMARY KEY,
    "CFinca" varchar(25),
    "DescFinca" varchar(300),
    "IDFincaPadre" uuid,
    "IDVariedad" varchar(10),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgDeclaracionEstado" (
    "IDDeclaracionEstado" varchar(10) NOT NULL PRIMARY KEY,
    "DescDeclaracionEstado" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The notebook's masters (each a code and its description).
CREATE TABLE IF NOT EXISTS "tbBdgMaestroGestionPlagas" (
    "ClaveDeclaracion" varchar(25) NOT NULL PRIMARY KEY,
    "DescGestionPlagas" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgMaestroAireLibre" (
    "ClaveDeclaracion" varchar(25) NOT NULL PRIMARY KEY,
    "DescAireLibre" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The vineyards' irrigation types (005's BdgRiego grid, a vineyard's IDRiego); the notebook's crop
-- parcels take their declaration code.
CREATE TABLE IF NOT EXISTS "tbBdgRiego" (
    "IDRiego" varchar(10) NOT NULL PRIMARY KEY,
    "DescRiego" varchar(300),
    "ClaveDeclaracion" varchar(25),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgMaestroUsoSigPac" (
    "IDUsoSigPac" varchar(25) NOT NULL PRIMARY KEY,
    "DescUsoSigPac" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgMaestroProblematicaFitosanitaria" (
    "IDProblematicaFitosanitaria" varchar(25) NOT NULL PRIMARY KEY,
    "DescProblematicaFitosanitaria" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgMaestroEficacia" (
    "IDEficacia" varchar(25) NOT NULL PRIMARY KEY,
    "DescEficacia" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgMaestroMedidaIntervencion" (
    "IDMedidaIntervencion" varchar(25) NOT NULL PRIMARY KEY,
    "DescMedidaIntervencion" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgMaestroJustificacionFitosanitaria" (
    "IDJustificacionFitosanitaria" varchar(25) NOT NULL PRIMARY KEY,
    "DescJustificacionFitosanitaria" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgMaestroMaterialAnalizado" (
    "IDMaterialAnalizado" varchar(25) NOT NULL PRIMARY KEY,
    "DescMaterialAnalizado" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgMaestroTipoAbono" (
    "IDTipoAbono" varchar(25) NOT NULL PRIMARY KEY,
    "DescTipoAbono" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgMaestroTipoFertilizacion" (
    "IDTipoFertilizacion" varchar(25) NOT NULL PRIMARY KEY,
    "DescTipoFertilizacion" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgMaestroTipoZonaEspecifica" (
    "IDTipoZonaEspecifica" varchar(25) NOT NULL PRIMARY KEY,
    "DescTipoZonaEspecifica" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgMaestroProvinciaSigPac" (
    "IDProvinciaSigPac" varchar(25) NOT NULL PRIMARY KEY,
    "DescProvinciaSigPac" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgMaestroRegistroFitosanitario" (
    "IDRegistroFitosanitario" varchar(25) NOT NULL PRIMARY KEY,
    "DescRegistroFitosanitario" varchar(300),
    "Observaciones" text,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgMaestroMunicipioSigPac" (
    "IDMunicipioSigPac" varchar(25) NOT NULL PRIMARY KEY,
    "DescMunicipioSigPac" varchar(300),
    "IDProvinciaSigPac" varchar(25),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE OR REPLACE VIEW "frmBdgMntoMunicipioSigPac" AS
SELECT m."IDMunicipioSigPac", m."DescMunicipioSigPac", m."IDProvinciaSigPac", p."DescProvinciaSigPac"
FROM "tbBdgMaestroMunicipioSigPac" m LEFT JOIN "tbBdgMaestroProvinciaSigPac" p ON p."IDProvinciaSigPac" = m."IDProvinciaSigPac";

-- Specific (environmental) zones and the vineyards inside each.
CREATE TABLE IF NOT EXISTS "tbBdgMaestroZonaEspecifica" (
    "IDZonaEspecifica" uuid NOT NULL PRIMARY KEY,
    "NZonaEspecifica" varchar(25),
    "DescZonaEspecifica" varchar(300),
    "IDTipoZonaEspecifica" varchar(25),
    "CoordenadasUTM" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgFincaZonaEspecifica" (
    "IDZonaEspecifica" uuid NOT NULL,
    "IDFinca" uuid NOT NULL,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDZonaEspecifica", "IDFinca")
);

CREATE OR REPLACE VIEW "vFrmBdgFincaZonaEspecifica" AS
SELECT fz."IDZonaEspecifica", fz."IDFinca", f."CFinca", f."DescFinca"
FROM "tbBdgFincaZonaEspecifica" fz LEFT JOIN "tbBdgFinca" f ON f."IDFinca" = fz."IDFinca";

-- The SIGPAC parcels of a vineyard.
CREATE TABLE IF NOT EXISTS "tbBdgFincaSigpac" (
    "IDFincaSigPac" uuid NOT NULL PRIMARY KEY,
    "IDFinca" uuid NOT NULL,
    "IDProvinciaSigPac" varchar(25),
    "IDMunicipioSigPac" varchar(25),
    "Poligono" varchar(10),
    "Parcela" varchar(10),
    "Recinto" varchar(10),
    "IDUsoSigPac" varchar(25),
    "Superficie" numeric(23,8) DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The state field notebook.
CREATE TABLE IF NOT EXISTS "tbBdgCuadernoCampoEstatalCabecera" (
    "IDCuaderno" uuid NOT NULL PRIMARY KEY,
    "NCuaderno" varchar(25),
    "IDContador" varchar(10),
    "DescCuaderno" varchar(300),
    "FechaDesde" timestamp,
    "FechaHasta" timestamp,
    "IDCuadernoEstado" varchar(10),
    "SoloLectura" boolean DEFAULT false,
    "RazonSocialExplotacion" varchar(300),
    "CifExplotacion" varchar(25),
    "NumeroRegistroAutonomico" varchar(50),
    "NumeroRegistroNacional" varchar(50),
    "DireccionExplotacion" varchar(300),
    "PoblacionExplotacion" varchar(100),
    "CodPostalExplotacion" varchar(10),
    "ProvinciaExplotacion" varchar(100),
    "TelefonoFijoExplotacion" varchar(25),
    "TelefonoMovilExplotacion" varchar(25),
    "EmailExplotacion" varchar(100),
    "NombreRepresentante" varchar(300),
    "CifRepresentante" varchar(25),
    "DireccionRepresentante" varchar(300),
    "PoblacionRepresentante" varchar(100),
    "CodPostalRepresentante" varchar(10),
    "ProvinciaRepresentante" varchar(100),
    "TipoRepresentante" varchar(100),
    "TelefonoRepresentante" varchar(25),
    "EmailRepresentante" varchar(100),
    "AplicaTratamientoSemilla" boolean DEFAULT false,
    "AplicaTratamientoPostcosecha" boolean DEFAULT false,
    "AplicaTratamientoLocales" boolean DEFAULT false,
    "AplicaTratamientoTransporte" boolean DEFAULT false,
    "Texto" text,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE OR REPLACE VIEW "vFrmBdgCuadernoCampoEstatal" AS
SELECT c.* FROM "tbBdgCuadernoCampoEstatalCabecera" c;

CREATE TABLE IF NOT EXISTS "tbBdgCuadernoCampoEstatalMOD" (
    "IDLinea" uuid NOT NULL PRIMARY KEY,
    "IDCuaderno" uuid NOT NULL,
    "IDOperario" varchar(25),
    "DescOperario" varchar(300),
    "NumeroIncripcionROPO" varchar(25),
    "TipoCarne" varchar(50),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgCuadernoCampoEstatalCentro" (
    "IDLinea" uuid NOT NULL PRIMARY KEY,
    "IDCuaderno" uuid NOT NULL,
    "IDCentro" varchar(25),
    "DescCentro" varchar(300),
    "NumeroIncripcionROMA" varchar(25),
    "FechaAdquisicion" timestamp,
    "FechaUltimaInspeccion" timestamp,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgCuadernoCampoEstatalAsesor" (
    "IDLinea" uuid NOT NULL PRIMARY KEY,
    "IDCuaderno" uuid NOT NULL,
    "IDAsesor" varchar(25),
    "DescAsesor" varchar(300),
    "NumeroIncripcionROPO" varchar(25),
    "ClaveGestionPlagas" varchar(25),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgCuadernoCampoEstatalParcelasAgro" (
    "IDLinea" uuid NOT NULL PRIMARY KEY,
    "IDCuaderno" uuid NOT NULL,
    "IDFinca" uuid,
    "IDProvinciaSigPac" varchar(25),
    "IDMunicipioSigPac" varchar(25),
    "DescMunicipioSigPac" varchar(300),
    "Poligono" varchar(10),
    "Parcela" varchar(10),
    "Recinto" varchar(10),
    "IDUsoSigPac" varchar(25),
    "Superficie" numeric(23,8) DEFAULT 0,
    "IDEspecie" varchar(10),
    "IDVariedad" varchar(10),
    "ClaveAireLibre" varchar(25),
    "ClaveRiego" varchar(25),
    "ClaveGestionPlagas" varchar(25),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgCuadernoCampoEstatalParcelasMedioAmb" (
    "IDLinea" uuid NOT NULL PRIMARY KEY,
    "IDCuaderno" uuid NOT NULL,
    "IDFinca" uuid,
    "IDZonaEspecifica" uuid,
    "IDEspecie" varchar(10),
    "IDVariedad" varchar(10),
    "Superficie" numeric(23,8) DEFAULT 0,
    "Texto" text,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgCuadernoCampoEstatalFitosanitario" (
    "IDLinea" uuid NOT NULL PRIMARY KEY,
    "IDCuaderno" uuid NOT NULL,
    "IDTipoRegistro" integer DEFAULT 0,
    "Fecha" timestamp,
    "IDFinca" uuid,
    "IDObra" integer,
    "IDParteAgrupado" uuid,
    "IDEspecie" varchar(10),
    "IDVariedad" varchar(10),
    "Superficie" numeric(23,8) DEFAULT 0,
    "IDOperario" varchar(25),
    "DescOperario" varchar(300),
    "IDCentro" varchar(25),
    "DescCentro" varchar(300),
    "IDArticulo" varchar(25),
    "DescArticulo" varchar(300),
    "IDRegistroFitosanitario" varchar(25),
    "Dosis" numeric(23,8) DEFAULT 0,
    "Cantidad" numeric(23,8) DEFAULT 0,
    "IDProblematicaFitosanitaria" varchar(25),
    "IDEficacia" varchar(25),
    "IDMedidaIntervencion" varchar(25),
    "IDJustificacionFitosanitaria" varchar(25),
    "Texto" text,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgCuadernoCampoEstatalAnalisisFitosanitario" (
    "IDLinea" uuid NOT NULL PRIMARY KEY,
    "IDCuaderno" uuid NOT NULL,
    "Fecha" timestamp,
    "IDFinca" uuid,
    "IDAnalisisCabecera" uuid,
    "NAnalisisCabecera" varchar(25),
    "IDParteAgrupado" uuid,
    "IDMaterialAnalizado" varchar(25),
    "DescLaboratorio" text,
    "DescSustanciasDetectadas" text,
    "NumeroBoletin" varchar(25),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgCuadernoCampoEstatalVenta" (
    "IDLinea" uuid NOT NULL PRIMARY KEY,
    "IDCuaderno" uuid NOT NULL,
    "Fecha" timestamp,
    "IDFinca" uuid,
    "IDArticulo" varchar(25),
    "DescArticulo" varchar(300),
    "IDUdInterna" varchar(10),
    "Cantidad" numeric(23,8) DEFAULT 0,
    "IDAlbaran" integer,
    "NAlbaran" varchar(25),
    "IDLineaAlbaran" integer,
    "IDFactura" integer,
    "NFactura" varchar(25),
    "IDLineaFactura" integer,
    "IDCliente" varchar(25),
    "RazonSocial" varchar(300),
    "CifCliente" varchar(25),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgCuadernoCampoEstatalFertilizacion" (
    "IDLinea" uuid NOT NULL PRIMARY KEY,
    "IDCuaderno" uuid NOT NULL,
    "Fecha" timestamp,
    "IDFinca" uuid,
    "IDObra" integer,
    "IDParteAgrupado" uuid,
    "IDEspecie" varchar(10),
    "IDVariedad" varchar(10),
    "Superficie" numeric(23,8) DEFAULT 0,
    "IDArticulo" varchar(25),
    "DescArticulo" varchar(300),
    "IDUDInterna" varchar(10),
    "IDAlbaran" integer,
    "NAlbaran" varchar(25),
    "IDTipoAbono" varchar(25),
    "IDTipoFertilizacion" varchar(25),
    "Cantidad" numeric(23,8) DEFAULT 0,
    "Texto" text,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The notebook's grids: each line with its vineyard's code and name (the crop parcels' SIGPAC vineyard is
-- the line's own, which "Abrir Finca Sigpac" opens by IDFincaSigPac).
CREATE OR REPLACE VIEW "vBdgCuadernoCampoEstatalParcelasAgro" AS
SELECT l.*, f."CFinca", f."DescFinca", f."CFinca" AS "CFincaSigpac", f."IDFinca" AS "IDFincaSigPac" FROM "tbBdgCuadernoCampoEstatalParcelasAgro" l LEFT JOIN "tbBdgFinca" f ON f."IDFinca" = l."IDFinca";

CREATE OR REPLACE VIEW "vBdgCuadernoCampoEstatalParcelasMedioAmb" AS
SELECT l.*, f."CFinca", f."DescFinca", z."NZonaEspecifica", z."DescZonaEspecifica"
FROM "tbBdgCuadernoCampoEstatalParcelasMedioAmb" l LEFT JOIN "tbBdgFinca" f ON f."IDFinca" = l."IDFinca" LEFT JOIN "tbBdgMaestroZonaEspecifica" z ON z."IDZonaEspecifica" = l."IDZonaEspecifica";

CREATE OR REPLACE VIEW "vBdgCuadernoCampoEstatalFitosanitarioParcela" AS
SELECT l.*, f."CFinca", f."DescFinca" FROM "tbBdgCuadernoCampoEstatalFitosanitario" l LEFT JOIN "tbBdgFinca" f ON f."IDFinca" = l."IDFinca"
WHERE l."IDTipoRegistro" = 0;

CREATE OR REPLACE VIEW "vBdgCuadernoCampoEstatalFitosanitarioParcelaAsesorada" AS
SELECT l.*, f."CFinca", f."DescFinca" FROM "tbBdgCuadernoCampoEstatalFitosanitario" l LEFT JOIN "tbBdgFinca" f ON f."IDFinca" = l."IDFinca"
WHERE l."IDTipoRegistro" = 1;

CREATE OR REPLACE VIEW "vBdgCuadernoCampoEstatalFitosanitarioSemilla" AS
SELECT l.*, f."CFinca", f."DescFinca" FROM "tbBdgCuadernoCampoEstatalFitosanitario" l LEFT JOIN "tbBdgFinca" f ON f."IDFinca" = l."IDFinca"
WHERE l."IDTipoRegistro" = 2;

CREATE OR REPLACE VIEW "vBdgCuadernoCampoEstatalFitosanitarioPostcosecha" AS
SELECT l.*, f."CFinca", f."DescFinca" FROM "tbBdgCuadernoCampoEstatalFitosanitario" l LEFT JOIN "tbBdgFinca" f ON f."IDFinca" = l."IDFinca"
WHERE l."IDTipoRegistro" = 3;

CREATE OR REPLACE VIEW "vBdgCuadernoCampoEstatalFitosanitarioLocales" AS
SELECT l.*, f."CFinca", f."DescFinca" FROM "tbBdgCuadernoCampoEstatalFitosanitario" l LEFT JOIN "tbBdgFinca" f ON f."IDFinca" = l."IDFinca"
WHERE l."IDTipoRegistro" = 4;

CREATE OR REPLACE VIEW "vBdgCuadernoCampoEstatalFitosanitarioTransporte" AS
SELECT l.*, f."CFinca", f."DescFinca" FROM "tbBdgCuadernoCampoEstatalFitosanitario" l LEFT JOIN "tbBdgFinca" f ON f."IDFinca" = l."IDFinca"
WHERE l."IDTipoRegistro" = 5;

CREATE OR REPLACE VIEW "vBdgCuadernoCampoEstatalAnalisisFitosanitario" AS
SELECT l.*, f."CFinca", f."DescFinca" FROM "tbBdgCuadernoCampoEstatalAnalisisFitosanitario" l LEFT JOIN "tbBdgFinca" f ON f."IDFinca" = l."IDFinca";

CREATE OR REPLACE VIEW "vBdgCuadernoCampoEstatalVenta" AS
SELECT l.*, f."CFinca", f."DescFinca" FROM "tbBdgCuadernoCampoEstatalVenta" l LEFT JOIN "tbBdgFinca" f ON f."IDFinca" = l."IDFinca";

CREATE OR REPLACE VIEW "vBdgCuadernoCampoEstatalFertilizacion" AS
SELECT l.*, f."CFinca", f."DescFinca" FROM "tbBdgCuadernoCampoEstatalFertilizacion" l LEFT JOIN "tbBdgFinca" f ON f."IDFinca" = l."IDFinca";

-- The analyses of a vineyard (007's BdgAnalisisCabecera), as far as the notebook reads them, for when
-- their own part has not declared them.
CREATE TABLE IF NOT EXISTS "tbBdgAnalisisCabecera" (
    "IDAnalisisCabecera" uuid NOT NULL PRIMARY KEY,
    "NAnalisisCabecera" varchar(25),
    "IDAnalisis" varchar(10),
    "Fecha" timestamp,
    "IDFinca" uuid,
    "TipoAnalisis" integer DEFAULT 0,
    "Estado" integer DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
