-- Tables and columns the shared dialogs and controls of CommonClasses read and write, where no
-- other schema file has them yet. Same conventions as 10_maestros.sql.

-- Predefined observations (entity Observacion): a text that can be inserted in the notes of the
-- documents of an entity (FormularioTexto lists them and creates new ones).
CREATE TABLE "tbMaestroObservacion" (
    "IDObservacion" varchar(25) NOT NULL PRIMARY KEY,
    "DescObservacion" text,
    "Entidad" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Photos of the records of any entity (entity EntidadFoto, 174 Business.General; CtrlImage,
-- frmImagen): the record is named by its entity and its key written as text.
CREATE TABLE "tbEntidadFoto" (
    "IDEntidadFoto" uuid NOT NULL PRIMARY KEY,
    "Entidad" varchar(100) NOT NULL,
    "Clave" varchar(100) NOT NULL,
    "Foto" bytea,
    "Predeterminado" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Customer addresses (entity ClienteDireccion, 077 Negocio; frmAddDireccion creates them,
-- frmSelectDaa reads them). IDDireccion is autonumeric; an address serves for shipping, invoicing
-- and/or payment (Envio, Factura, Giro); a rental site's address belongs to the site (IDObra) and
-- names its deposit warehouse (IDAlmacen); IDCAE is the excise code of the place.
CREATE TABLE "tbClienteDireccion" (
    "IDDireccion" integer NOT NULL PRIMARY KEY,
    "IDCliente" varchar(25) NOT NULL,
    "RazonSocial" varchar(300),
    "Direccion" varchar(300),
    "CodPostal" varchar(25),
    "Poblacion" varchar(100),
    "Provincia" varchar(100),
    "IDPais" varchar(10),
    "Telefono" varchar(50),
    "Fax" varchar(50),
    "Email" varchar(100),
    "Envio" boolean DEFAULT false,
    "Factura" boolean DEFAULT false,
    "Giro" boolean DEFAULT false,
    "PredeterminadaEnvio" boolean DEFAULT false,
    "PredeterminadaFactura" boolean DEFAULT false,
    "PredeterminadaGiro" boolean DEFAULT false,
    "IDAlmacen" varchar(10),
    "IDObra" integer,
    "IDCAE" varchar(25),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Deposit warehouses (kept at a customer's site); frmAddDireccion offers only these.
ALTER TABLE "tbMaestroAlmacen" ADD COLUMN IF NOT EXISTS "Deposito" boolean DEFAULT false;

-- Transport data of a sales delivery note (frmdatostransporte).
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "EmpresaTransp" varchar(100);
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "CifTransportista" varchar(25);
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "Conductor" varchar(100);
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "DNIConductor" varchar(25);
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "Matricula" varchar(25);
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "Remolque" varchar(25);

-- The five characteristics of an article, each a value of its own table
-- tbCaracteristicaArticuloN (CIBusquedaCaracteristicas searches articles by them).
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "IDCaracteristicaArticulo1" varchar(2);
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "IDCaracteristicaArticulo2" varchar(2);
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "IDCaracteristicaArticulo3" varchar(2);
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "IDCaracteristicaArticulo4" varchar(2);
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "IDCaracteristicaArticulo5" varchar(2);

CREATE TABLE "tbCaracteristicaArticulo1" (
    "IDCaracteristica1" varchar(2) NOT NULL PRIMARY KEY,
    "DescCaracteristica1" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbCaracteristicaArticulo2" (
    "IDCaracteristica2" varchar(2) NOT NULL PRIMARY KEY,
    "DescCaracteristica2" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbCaracteristicaArticulo3" (
    "IDCaracteristica3" varchar(2) NOT NULL PRIMARY KEY,
    "DescCaracteristica3" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbCaracteristicaArticulo4" (
    "IDCaracteristica4" varchar(2) NOT NULL PRIMARY KEY,
    "DescCaracteristica4" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbCaracteristicaArticulo5" (
    "IDCaracteristica5" varchar(2) NOT NULL PRIMARY KEY,
    "DescCaracteristica5" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
