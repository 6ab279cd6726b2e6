-- 022 DatosEmpresa: the company's own data (tbDatosEmpresa, one row: entity DatosEmpresa of 077),
-- kept by the screen DatosEmpresa through its view vFrmDatosEmpresa, with its seven logos; its
-- calendar (tbCalendarioEmpresa, 082's file) is kept by frmCalendarioEmpresa and exported to the
-- centres' and operators' calendars (tbCalendarioCentro, tbCalendarioOperario).
CREATE TABLE IF NOT EXISTS "tbDatosEmpresa" (
    "ID" integer NOT NULL DEFAULT 1 PRIMARY KEY,
    "IDEmpresa" varchar(10),
    "DescEmpresa" varchar(300),
    "RazonSocial" varchar(300),
    "CIF" varchar(25),
    "Direccion" varchar(300),
    "CodPostal" varchar(10),
    "Poblacion" varchar(100),
    "Provincia" varchar(100),
    "IDPais" varchar(10),
    "Telefono" varchar(25),
    "Fax" varchar(25),
    "EMail" varchar(100),
    "Web" varchar(100),
    "RegistroMercantil" varchar(100),
    "Tomo" varchar(25),
    "Libro" varchar(25),
    "Folio" varchar(25),
    "Seccion" varchar(25),
    "Hoja" varchar(25),
    "DatosRegistrales" varchar(300),
    "IDConsignatario" varchar(25),
    "IDBuzonEDI" varchar(25),
    "Autoridad" varchar(100),
    "IDCAE" varchar(25),
    "ZonaVitivinicola" varchar(25),
    "HorasOficiales" double precision DEFAULT 0,
    "PorcentajeImp" double precision DEFAULT 0,
    "Logo" bytea,
    "Logo1" bytea,
    "Logo2" bytea,
    "Logo3" bytea,
    "Logo4" bytea,
    "Logo5" bytea,
    "Logo6" bytea,
    "LogoInforme" bytea,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE VIEW "vFrmDatosEmpresa" AS
    SELECT d.*, p."DescPais"
      FROM "tbDatosEmpresa" d LEFT JOIN "tbMaestroPais" p ON p."IDPais" = d."IDPais";
