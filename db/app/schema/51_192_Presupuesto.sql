-- 192 Presupuesto: budgets and simulations of the cost of an article (077 PresupuestoCosteEstandar,
-- tables of 50_196): the budget's client or company contact and shipping address, its materials,
-- the columns its operations and sundry costs grids keep, and the views of its screen.

ALTER TABLE "tbPresupuestoCosteEstandar" ADD COLUMN IF NOT EXISTS "IdEmpresa" varchar(25);
ALTER TABLE "tbPresupuestoCosteEstandar" ADD COLUMN IF NOT EXISTS "IDPersona" integer;
ALTER TABLE "tbPresupuestoCosteEstandar" ADD COLUMN IF NOT EXISTS "IdOperario" varchar(10);
ALTER TABLE "tbPresupuestoCosteEstandar" ADD COLUMN IF NOT EXISTS "Direccion" varchar(300);
ALTER TABLE "tbPresupuestoCosteEstandar" ADD COLUMN IF NOT EXISTS "CodPostal" varchar(10);
ALTER TABLE "tbPresupuestoCosteEstandar" ADD COLUMN IF NOT EXISTS "Poblacion" varchar(100);
ALTER TABLE "tbPresupuestoCosteEstandar" ADD COLUMN IF NOT EXISTS "Provincia" varchar(100);
ALTER TABLE "tbPresupuestoCosteEstandar" ADD COLUMN IF NOT EXISTS "IDPais" varchar(10);
ALTER TABLE "tbPresupuestoCosteEstandar" ADD COLUMN IF NOT EXISTS "Telefono" varchar(50);
ALTER TABLE "tbPresupuestoCosteEstandar" ADD COLUMN IF NOT EXISTS "Fax" varchar(50);
ALTER TABLE "tbPresupuestoCosteEstandar" ADD COLUMN IF NOT EXISTS "Email" varchar(100);

ALTER TABLE "tbPresupuestoCosteOperacion" ADD COLUMN IF NOT EXISTS "IDArticulo" varchar(25);
ALTER TABLE "tbPresupuestoCosteOperacion" ADD COLUMN IF NOT EXISTS "TasaPreparacionA" double precision DEFAULT 0;
ALTER TABLE "tbPresupuestoCosteOperacion" ADD COLUMN IF NOT EXISTS "TasaMODA" double precision DEFAULT 0;
ALTER TABLE "tbPresupuestoCosteOperacion" ADD COLUMN IF NOT EXISTS "LoteMinimo" double precision DEFAULT 1;

ALTER TABLE "tbPresupuestoCosteVarios" ADD COLUMN IF NOT EXISTS "IDArticulo" varchar(25);
ALTER TABLE "tbPresupuestoCosteVarios" ADD COLUMN IF NOT EXISTS "Nivel" integer DEFAULT 0;
ALTER TABLE "tbPresupuestoCosteVarios" ADD COLUMN IF NOT EXISTS "Orden" integer DEFAULT 0;
-- enumCosteVarios: 0 an amount, 1..5 a percentage of a total of the budget.
ALTER TABLE "tbPresupuestoCosteVarios" ADD COLUMN IF NOT EXISTS "Tipo" integer DEFAULT 0;

-- The materials of a budget (077 PresupuestoCosteMaterial): CosteStdA is Cantidad x PrecioStdA.
CREATE TABLE IF NOT EXISTS "tbPresupuestoCosteMaterial" (
    "IDLineaMaterial" integer NOT NULL PRIMARY KEY,
    "IDPresupuesto" integer NOT NULL,
    "IDArticulo" varchar(25),
    "IDComponente" varchar(25),
    "DescComponente" varchar(300),
    "Cantidad" double precision DEFAULT 0,
    "Merma" double precision DEFAULT 0,
    "PrecioStdA" double precision DEFAULT 0,
    "PorcentajeMat" double precision DEFAULT 0,
    "CosteStdA" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE OR REPLACE VIEW "VfrmPresupuestoCosteEstandar" AS
SELECT p.* FROM "tbPresupuestoCosteEstandar" p;

CREATE OR REPLACE VIEW "vFrmPresupuestoMat" AS
SELECT m.* FROM "tbPresupuestoCosteMaterial" m;

-- Internal operations (TipoOperacion 0) and subcontracted ones (1), enumtrTipoOperacion.
CREATE OR REPLACE VIEW "vFrmPresupuestoOpe" AS
SELECT o.* FROM "tbPresupuestoCosteOperacion" o WHERE coalesce(o."TipoOperacion", 0) = 0;

CREATE OR REPLACE VIEW "vFrmPresupuestoExt" AS
SELECT o.* FROM "tbPresupuestoCosteOperacion" o WHERE coalesce(o."TipoOperacion", 0) <> 0;

CREATE OR REPLACE VIEW "vFrmPresupuestoVar" AS
SELECT v.* FROM "tbPresupuestoCosteVarios" v;

-- The contacts a budget may name: the client's or the company's.
CREATE OR REPLACE VIEW "VFrmContactoCliente" AS
SELECT c."IDCliente", c."IDPersonaContacto" AS "IDPersona", c."Nombre" AS "NombreCompleto", c."Telefono1", c."Fax", c."Email"
  FROM "tbClientePersonaContacto" c;

CREATE OR REPLACE VIEW "VFrmContactoEmpresa" AS
SELECT p."IDEmpresa", p."IDPersona", trim(concat_ws(' ', p."Nombre", p."Apellido1", p."Apellido2")) AS "NombreCompleto",
       p."TelefonoDirecto" AS "Telefono1", p."Fax", p."Email"
  FROM "tbEmpresaPersona" p;
