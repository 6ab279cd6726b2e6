-- 065 BodegaModelos (Expertis.Business.BodegaModelos): the movement types of the declaration
-- models (BdgModeloTipoMovimiento), and the item characteristics' values (077 ArticuloCaracteristica)
-- under which the models' items keep their alcoholic strength (parameter GRADOART).
CREATE TABLE IF NOT EXISTS "tbBdgModeloTipoMovimiento" (
    "IDModelo" varchar(10) NOT NULL,
    "IDModeloTipoMovimiento" varchar(10) NOT NULL,
    "DescModeloTipoMovimiento" varchar(100),
    "ClaseMovimiento" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDModelo", "IDModeloTipoMovimiento")
);

CREATE TABLE IF NOT EXISTS "tbArticuloCaracteristica" (
    "IDArticulo" varchar(25) NOT NULL,
    "IDCaracteristica" varchar(10) NOT NULL,
    "Valor" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDArticulo", "IDCaracteristica")
);
