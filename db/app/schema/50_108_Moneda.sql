-- 108 Moneda: currencies (entity Moneda, 174 General; tbMaestroMoneda in 20_business_general.sql)
-- and their dated rates (entity HistoricoMoneda, 174 General; tbHistoricoMoneda, read by
-- sp_DivisaCambio), with the year and month of each date; screens MntoMoneda and frmHistoricoMoneda.
ALTER TABLE "tbHistoricoMoneda" ADD COLUMN IF NOT EXISTS "Año" integer;
ALTER TABLE "tbHistoricoMoneda" ADD COLUMN IF NOT EXISTS "Mes" integer;
ALTER TABLE "tbHistoricoMoneda" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbHistoricoMoneda" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbHistoricoMoneda" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(50);

-- The currencies' grid.
CREATE VIEW "frmMntoMonedas" AS
    SELECT "IDMoneda", "DescMoneda", "Abreviatura", "CodigoISO", "CambioA", "CambioB", "FechaCambio",
           "NDecimalesImp", "NDecimalesPrec", "FechaCreacionAudi", "FechaModificacionAudi", "UsuarioAudi"
    FROM "tbMaestroMoneda";

-- The rates of the currency whose history is shown.
CREATE VIEW "frmMntoHistoricoMoneda" AS
    SELECT "IDMoneda", "Fecha", "Año", "Mes", "CambioA", "CambioB", "FechaCreacionAudi", "FechaModificacionAudi", "UsuarioAudi"
    FROM "tbHistoricoMoneda";
