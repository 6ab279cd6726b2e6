-- 166 Vacaciones (CIConsultaVacaciones): the holidays of customers (CIVACCLIE, 016's
-- tbClienteVacaciones) and of suppliers (CIVACPROV), with the party's country, postal code, town
-- and province the filter panel narrows them by. Both views give the party under the same column
-- names (IDClienteProveedor, DescClienteProveedor, CifClienteProveedor), as the screen filters and
-- captions them.

-- The suppliers' holiday periods, as the customers' (FechaAlternativa: the date offered instead).
CREATE TABLE IF NOT EXISTS "tbProveedorVacaciones" (
    "IDProveedorVacaciones" integer NOT NULL PRIMARY KEY,
    "IDProveedor" varchar(25) NOT NULL,
    "FechaDesde" timestamp,
    "FechaHasta" timestamp,
    "FechaAlternativa" timestamp,
    "Descripcion" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE OR REPLACE VIEW "vCIClientesVacaciones" AS
    SELECT v."IDClienteVacaciones", c."IDCliente", c."IDCliente" AS "IDClienteProveedor",
           c."DescCliente" AS "DescClienteProveedor", c."CifCliente" AS "CifClienteProveedor",
           c."IDPais", c."CodPostal", c."Poblacion", c."Provincia",
           v."FechaDesde", v."FechaHasta", v."FechaAlternativa", v."Descripcion"
      FROM "tbClienteVacaciones" v
      JOIN "tbMaestroCliente" c ON c."IDCliente" = v."IDCliente";

CREATE OR REPLACE VIEW "vCIProveedoresVacaciones" AS
    SELECT v."IDProveedorVacaciones", p."IDProveedor", p."IDProveedor" AS "IDClienteProveedor",
           p."DescProveedor" AS "DescClienteProveedor", p."CifProveedor" AS "CifClienteProveedor",
           p."IDPais", p."CodPostal", p."Poblacion", p."Provincia",
           v."FechaDesde", v."FechaHasta", v."FechaAlternativa", v."Descripcion"
      FROM "tbProveedorVacaciones" v
      JOIN "tbMaestroProveedor" p ON p."IDProveedor" = v."IDProveedor";
