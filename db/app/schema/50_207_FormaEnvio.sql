-- 207 FormaEnvio: shipping methods (entity FormaEnvio, 077 Negocio) and their transport details
-- (entity FormaEnvioDetalle, 077 Negocio, keyed by an autonumeric value); screen MntoFormaEnvio.
CREATE TABLE "tbMaestroFormaEnvio" (
    "IDFormaEnvio" varchar(10) NOT NULL PRIMARY KEY,
    "DescFormaEnvio" varchar(100),
    "IDProveedor" varchar(25),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbMaestroFormaEnvioDetalle" (
    "IDFormaEnvioDetalle" integer NOT NULL PRIMARY KEY,
    "IDFormaEnvio" varchar(10) NOT NULL,
    "Conductor" varchar(100),
    "DNIConductor" varchar(25),
    "Matricula" varchar(25),
    "Remolque" varchar(25),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
