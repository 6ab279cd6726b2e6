-- 227 GestionContactos (MntoGestionContactos, entity PersonaContacto of 070 CRM): the contact
-- persons' master and, in its three tabs, where each person is a contact of a customer, of a
-- work's offer (budget) and of a work. Those rows point at the master person by IDPersonaContacto
-- (customers' contacts, keyed by their own IDPersonaContacto, by IDPersonaMaestro).
CREATE TABLE IF NOT EXISTS "tbMaestroPersonaContacto" (
    "IDPersonaContacto" integer NOT NULL PRIMARY KEY,
    "Nombre" varchar(100),
    "Apellidos" varchar(200),
    "Direccion" varchar(300),
    "CodPostal" varchar(25),
    "Poblacion" varchar(100),
    "Provincia" varchar(100),
    "IDPais" varchar(10),
    "TelefonoPersonal" varchar(50),
    "FaxPersonal" varchar(50),
    "EmailPersonal" varchar(100),
    "IDCargo" varchar(10),
    "FechaNacimiento" timestamp,
    "Sexo" integer,
    "IDClienteActual" varchar(25),
    "FechaAltaCliente" timestamp,
    "Comentarios" text,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

ALTER TABLE "tbClientePersonaContacto" ADD COLUMN IF NOT EXISTS "IDPersonaMaestro" integer;
ALTER TABLE "tbObraPersonaContacto" ADD COLUMN IF NOT EXISTS "IDPersonaContacto" integer;
ALTER TABLE "tbObraPersonaContacto" ADD COLUMN IF NOT EXISTS "Fax" varchar(50);
ALTER TABLE "tbObraPersonaContacto" ADD COLUMN IF NOT EXISTS "Predeterminada" boolean DEFAULT false;
ALTER TABLE "tbObraPersonaContacto" ADD COLUMN IF NOT EXISTS "IDCargo" varchar(10);

-- Contact persons of a work's offer (budget, tbObraPresupCabecera).
CREATE TABLE IF NOT EXISTS "tbObraPresupContactos" (
    "IDPersona" integer NOT NULL PRIMARY KEY,
    "IDPresup" integer,
    "IDCliente" varchar(25),
    "Nombre" varchar(300),
    "Telefono1" varchar(50),
    "Telefono2" varchar(50),
    "Fax" varchar(50),
    "Email" varchar(100),
    "Predeterminada" boolean DEFAULT false,
    "IDCargo" varchar(10),
    "IDPersonaContacto" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE OR REPLACE VIEW "vFrmMntoClientePersonaContacto" AS
    SELECT c."IDPersonaContacto" AS "IDPersona", c."IDCliente", cl."DescCliente", c."Nombre", c."Telefono1", c."Telefono2",
           c."Fax", c."Email", c."Predeterminada", c."IDCargo" AS "IDCArgo", c."IDPersonaMaestro" AS "IDPersonaContacto"
      FROM "tbClientePersonaContacto" c LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente";

CREATE OR REPLACE VIEW "vFrmMntoObraPresupContactos" AS
    SELECT p."IDPersona" AS "IdPersona", p."IDPresup" AS "IdPresup", p."IDCliente" AS "IdCliente", cl."DescCliente",
           cl."CifCliente", p."Nombre", p."Telefono1", p."Telefono2", p."Fax", p."Email", p."Predeterminada",
           p."IDCargo" AS "IdCargo", p."IDPersonaContacto"
      FROM "tbObraPresupContactos" p LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = p."IDCliente";

CREATE OR REPLACE VIEW "vFrmMntoObraPersonaContacto" AS
    SELECT o."IDPersona" AS "IdPersona", o."IDObra" AS "IdObra", o."IDCliente" AS "IdCliente", cl."DescCliente",
           cl."CifCliente", o."Nombre", o."Telefono1", o."Telefono2", o."Fax", o."Email", o."Predeterminada",
           o."IDCargo" AS "IdCargo", o."IDPersonaContacto"
      FROM "tbObraPersonaContacto" o LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = o."IDCliente";
