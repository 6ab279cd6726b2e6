-- 156 Expediciones: the shipments (MntoExpediciones, Intercambios, Consumos) make sales delivery notes
-- from the order lines ticked. Its own tables: the compatible articles the winery ships in place of an
-- ordered one (frmArtCodifComp: the compatible article and the factor that turns its quantity into
-- the ordered article's stock units) and the winery's planned operations the lots may point at.
CREATE TABLE IF NOT EXISTS "tbArticuloCompatible" (
    "IDArticulo" varchar(25) NOT NULL,
    "IDArticuloCompatible" varchar(25) NOT NULL,
    "Factor" double precision DEFAULT 1,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDArticulo", "IDArticuloCompatible")
);

CREATE TABLE IF NOT EXISTS "tbBdgOperacionPlan" (
    "NOperacionPlan" varchar(25) NOT NULL PRIMARY KEY,
    "IDTipoOperacion" varchar(10),
    "Fecha" timestamp,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The exchange screen (Intercambios) lists the lines of exchanges and home deliveries.
ALTER TABLE "tbPedidoVentaCabecera" ADD COLUMN IF NOT EXISTS "Intercambio" boolean DEFAULT false;
ALTER TABLE "tbPedidoVentaCabecera" ADD COLUMN IF NOT EXISTS "EntregaDomicilio" boolean DEFAULT false;
