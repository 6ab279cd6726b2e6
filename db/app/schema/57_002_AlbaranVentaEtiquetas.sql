-- 002 AlbaranVenta: the label types (tbMaestroTipoEtiqueta) the note's printing offers (FuncionesEtiqueta
-- TiposDeEtiqueta, frmImprimir, frmImprimirSoloEti): the type a customer without its own takes for its
-- containers and for its boxes, the report each prints with and the rows and columns of its sheet.
ALTER TABLE "tbMaestroTipoEtiqueta" ADD COLUMN IF NOT EXISTS "PredeterminadaContenedor" boolean DEFAULT false;
ALTER TABLE "tbMaestroTipoEtiqueta" ADD COLUMN IF NOT EXISTS "PredeterminadaCaja" boolean DEFAULT false;
ALTER TABLE "tbMaestroTipoEtiqueta" ADD COLUMN IF NOT EXISTS "Informe" varchar(50);
ALTER TABLE "tbMaestroTipoEtiqueta" ADD COLUMN IF NOT EXISTS "Filas" integer DEFAULT 0;
ALTER TABLE "tbMaestroTipoEtiqueta" ADD COLUMN IF NOT EXISTS "Columnas" integer DEFAULT 0;

-- The units a container of the article holds, and those a box and a container hold for a customer
-- (FuncionesEtiqueta DatosPacking: the customer's first, else the article's); the container each
-- package of a note's packing list goes in (frmPackingList, GenerarPacking).
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "QContenedor" double precision DEFAULT 0;
ALTER TABLE "tbArticuloCliente" ADD COLUMN IF NOT EXISTS "QEmbalaje" double precision DEFAULT 0;
ALTER TABLE "tbArticuloCliente" ADD COLUMN IF NOT EXISTS "QContenedor" double precision DEFAULT 0;
ALTER TABLE "tbAlbaranVentaBulto" ADD COLUMN IF NOT EXISTS "NContenedor" integer;
