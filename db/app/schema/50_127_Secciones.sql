-- 127 Secciones: the company's sections (entity Seccion, 077 Negocio; screen MntoSeccion).
CREATE TABLE "tbMaestroSeccion" (
    "IDSeccion" varchar(10) NOT NULL PRIMARY KEY,
    "DescSeccion" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
