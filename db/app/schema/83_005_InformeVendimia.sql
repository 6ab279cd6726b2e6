-- 005 BdgMntoInformeVendimia: the harvest reports (064 BdgInformeVendimia), each a sales notes' report
-- (Informe, the report's Alias) with the annex it declares (AnexoVendimia, enum enumBdgAnexoVendimia)
-- and its product's destination (Destino, enum enumBdgDestinoAnexoVendimia).
CREATE TABLE IF NOT EXISTS "tbBdgMaestroInformeVendimia" (
    "IDInformeVendimia" varchar(10) NOT NULL PRIMARY KEY,
    "DescInformeVendimia" varchar(100),
    "Informe" varchar(25),
    "AnexoVendimia" integer,
    "Destino" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
