-- 114 Pais: countries (entity Pais, 174 General: tbMaestroPais, declared in 20_business_general.sql)
-- with their provinces (entity Provincia, 174 General) and the towns of each province (entity
-- Poblacion, 174 General); screen MntoPoblacionProvincia.
CREATE TABLE "tbMaestroProvincia" (
    "IDPais" varchar(10) NOT NULL,
    "IDProvincia" varchar(10) NOT NULL,
    "DescProvincia" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDPais", "IDProvincia")
);

-- Towns by postal code (also declared by 070 CRM); here each town belongs to a province.
CREATE TABLE IF NOT EXISTS "tbMaestroPoblacion" (
    "CodPostal" varchar(25) NOT NULL,
    "DescPoblacion" varchar(100) NOT NULL,
    "Provincia" varchar(100),
    "IDPais" varchar(10),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("CodPostal", "DescPoblacion")
);
ALTER TABLE "tbMaestroPoblacion" ADD COLUMN IF NOT EXISTS "IDProvincia" varchar(10);

-- The screen's grids: the provinces of the country shown, the towns of the selected province.
CREATE VIEW "vMntoProvincia" AS
    SELECT "IDPais", "IDProvincia", "DescProvincia", "FechaCreacionAudi", "FechaModificacionAudi", "UsuarioAudi"
    FROM "tbMaestroProvincia";

CREATE VIEW "vMntoPoblacion" AS
    SELECT "CodPostal", "DescPoblacion", "IDPais", "IDProvincia", "Provincia", "FechaCreacionAudi",
           "FechaModificacionAudi", "UsuarioAudi"
    FROM "tbMaestroPoblacion";

-- The towns' search (entity Poblacion's advanced search): each town with its province's name,
-- or the town's own Provincia where no province row matches.
CREATE VIEW "vPoblacion" AS
    SELECT p.*, COALESCE(v."DescProvincia", p."Provincia") AS "DescProvincia"
    FROM "tbMaestroPoblacion" p
    LEFT JOIN "tbMaestroProvincia" v ON v."IDPais" = p."IDPais" AND v."IDProvincia" = p."IDProvincia";
