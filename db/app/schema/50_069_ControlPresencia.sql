-- 069 ControlPresencia (Business.ControlPresencia, Expertis.Business.ControlPresencia): time and
-- attendance. The clock-in and clock-out records (ControlPresencia: Entrada true for an entry, false
-- for an exit, MotivoAusencia when the exit or entry is for an absence), the reasons of absence
-- (MotivoAusencia; Computable ones count as worked time), the shift types and their time spans
-- (TipoTurno, 174 General's TipoTurnoLinea: Inicio and Fin times of the day, Duracion in hours) and the
-- operators' calendars (174 General's CalendarioOperario: the shift of each day). Same conventions as
-- 10_maestros.sql (quoted names in their own case).

CREATE TABLE "tbMotivoAusencia" (
    "IDMotivo" varchar(25) NOT NULL PRIMARY KEY,
    "DescMotivo" varchar(300),
    "Computable" boolean NOT NULL DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbControlPresencia" (
    "IDControlPresencia" integer NOT NULL PRIMARY KEY,
    "IDOperario" varchar(10) NOT NULL,
    "Fecha" timestamp NOT NULL,
    "Hora" timestamp NOT NULL,
    "Entrada" boolean NOT NULL DEFAULT true,
    "MotivoAusencia" varchar(25),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbTipoTurno" (
    "IDTipoTurno" varchar(10) NOT NULL PRIMARY KEY,
    "DescTipoTurno" varchar(300),
    "Color" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbTipoTurnoLinea" (
    "IDTipoTurno" varchar(10) NOT NULL,
    "Inicio" timestamp NOT NULL,
    "Fin" timestamp NOT NULL,
    "Duracion" numeric(23,8) NOT NULL DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDTipoTurno", "Inicio")
);

CREATE TABLE IF NOT EXISTS "tbCalendarioOperario" (
    "IDOperario" varchar(10) NOT NULL,
    "Fecha" timestamp NOT NULL,
    "TipoDia" integer,
    "IDTipoTurno" varchar(10),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDOperario", "Fecha")
);

-- The days each operator clocked in, with the shift of that day in the operator's calendar
-- (ControlPresencia.GetFechasOperario).
CREATE OR REPLACE VIEW "vCIControlDedicacionOperario" AS
    SELECT cp."IDControlPresencia", cp."IDOperario", o."DescOperario", cp."Fecha", cp."Hora", co."IDTipoTurno"
      FROM "tbControlPresencia" cp
      JOIN "tbMaestroOperario" o ON o."IDOperario" = cp."IDOperario"
      LEFT JOIN "tbCalendarioOperario" co ON co."IDOperario" = cp."IDOperario" AND co."Fecha" = cp."Fecha"
     WHERE cp."Entrada";

-- Every clock-in and clock-out with its reason of absence and whether that reason counts as worked
-- time (ControlPresencia.TratarDedicacion, TratarDedicacionTurnoCambioDia).
CREATE OR REPLACE VIEW "vCIControlPresenciaDetalle" AS
    SELECT cp."IDControlPresencia", cp."IDOperario", o."DescOperario", cp."Fecha", cp."Hora", cp."Entrada",
           cp."MotivoAusencia", m."DescMotivo", coalesce(m."Computable", false) AS "Computable"
      FROM "tbControlPresencia" cp
      JOIN "tbMaestroOperario" o ON o."IDOperario" = cp."IDOperario"
      LEFT JOIN "tbMotivoAusencia" m ON m."IDMotivo" = cp."MotivoAusencia";
