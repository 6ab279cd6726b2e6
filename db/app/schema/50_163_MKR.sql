-- 163 MKR: the tree of categories the articles are published under (entity MKRCategoria, 077
-- Negocio; screen MntoCategorias) and the articles of each category (MKRArticuloCategoria).
CREATE TABLE "tbMKRMaestroCategoria" (
    "IDCategoria" varchar(25) NOT NULL PRIMARY KEY,
    "DescCategoria" varchar(100),
    "DescCategoriaLarga" text,
    "IDPadre" varchar(25),
    "Nivel" integer DEFAULT 0,
    "Secuencia" integer DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbMKRArticuloCategoria" (
    "IDCategoria" varchar(25) NOT NULL,
    "IDArticulo" varchar(25) NOT NULL,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDCategoria", "IDArticulo")
);

-- The articles of a category with their descriptions.
CREATE VIEW "vMKRfrmArticulosCategorias" AS
    SELECT ac."IDCategoria", ac."IDArticulo", a."DescArticulo", ac."FechaCreacionAudi", ac."FechaModificacionAudi",
           ac."UsuarioAudi"
      FROM "tbMKRArticuloCategoria" ac LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = ac."IDArticulo";
