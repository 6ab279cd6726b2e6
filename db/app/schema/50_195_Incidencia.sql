-- 195 Incidencia: the groups of production incidents (entity GrupoIncidencia, 077 Negocio; screen
-- MntoGrupoIncidencia) and the incidents (entity Incidencia, 077 Negocio; screen MntoIncidencia),
-- with the flags the shop floor and the order controls read (tbOFControl.IDIncidencia).
CREATE TABLE IF NOT EXISTS "tbMaestroGrupoIncidencia" (
    "IDGrupoIncidencia" varchar(10) NOT NULL PRIMARY KEY,
    "DescGrupoIncidencia" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbMaestroIncidencia" (
    "IDIncidencia" varchar(10) NOT NULL PRIMARY KEY,
    "DescIncidencia" varchar(100),
    "IDGrupoIncidencia" varchar(10),
    "NOrden" varchar(25),
    "Preparacion" boolean DEFAULT false,
    "ImputarCoste" boolean DEFAULT false,
    "GeneraParte" boolean DEFAULT false,
    "Mantenimiento" boolean DEFAULT false,
    "Ausencia" boolean DEFAULT false,
    "Interrupcion" boolean DEFAULT false,
    "Parada" boolean DEFAULT false,
    "AfectaHombre" boolean DEFAULT false,
    "FichajeSalida" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The incidents with their group's description (MntoIncidencia's grid).
CREATE OR REPLACE VIEW "vMntoIncidencia" AS
SELECT i.*, g."DescGrupoIncidencia"
  FROM "tbMaestroIncidencia" i
  LEFT JOIN "tbMaestroGrupoIncidencia" g ON g."IDGrupoIncidencia" = i."IDGrupoIncidencia";
