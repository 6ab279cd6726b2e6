-- Application tables. Declared in their own case and quoted, as a SQL Server database has them;
-- db/setup.sh folds them to lower case afterwards (see db/README.md).

-- Article types (entity TipoArticulo: IDTipo, DescTipo; audit columns filled by AdminData).
CREATE TABLE "tbMaestroTipoArticulo" (
    "IDTipo" varchar(10) NOT NULL PRIMARY KEY,
    "DescTipo" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
