-- 135 Contrato: the purchase contracts screen (MntoContrato) over ContratoCabecera and ContratoLinea
-- (068 Compra; tables in 50_068_Compra.sql): a line's contracted quantity, its text and the last
-- purchase order that called on it.
ALTER TABLE "tbContratoLinea" ADD COLUMN IF NOT EXISTS "QContratada" double precision DEFAULT 0;
ALTER TABLE "tbContratoLinea" ADD COLUMN IF NOT EXISTS "Texto" text;
ALTER TABLE "tbContratoLinea" ADD COLUMN IF NOT EXISTS "IDUltimoPedido" integer;

-- The contract shown (header).
CREATE VIEW "frmMntoContrato" AS
    SELECT c."IDContrato", c."IDContador", c."DescContrato", c."FechaContrato", c."IDCentroGestion", c."IDProveedor",
           c."IDMoneda", c."CambioA", c."CambioB", c."FechaCreacionAudi", c."FechaModificacionAudi", c."UsuarioAudi"
      FROM "tbContratoCabecera" c;

-- The contract's lines.
CREATE VIEW "vFrmMntoContratoLinea" AS
    SELECT l."IDLineaContrato", l."IDContrato", l."IDArticulo", l."DescArticulo", l."IDUDCompra", l."UDValoracion",
           l."QContratada", l."Precio", l."Dto1", l."Dto2", l."Dto3", l."FechaInicioContrato", l."FechaFinContrato",
           l."Texto", l."IDUltimoPedido", l."FechaCreacionAudi", l."FechaModificacionAudi", l."UsuarioAudi"
      FROM "tbContratoLinea" l;

-- The counters an entity may number its records with (095 CounterTextBox, the list of a counter
-- field such as the contract's number): each counter of the entity, its next value, the default.
CREATE OR REPLACE VIEW "NetEntityCounters" AS
    SELECT e."Entidad", e."IDContador", c."DescContador", c."Texto", c."Contador", e."Predeterminado"
      FROM "tbEntidadContador" e
      JOIN "tbMaestroContador" c ON c."IDContador" = e."IDContador";

-- The bar codes of an article, by which a typed code finds its article (077 AlbaranCompraLinea.
-- BuscarArticulo; also declared by 004 Articulos, which keeps them).
CREATE TABLE IF NOT EXISTS "tbArticuloCodigoBarras" (
    "IDArticulo" varchar(25) NOT NULL,
    "CodigoBarras" varchar(50) NOT NULL,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDArticulo", "CodigoBarras")
);
