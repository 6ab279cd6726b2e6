-- 054 RH: the views of the consultations CIControlTurnosOperario, CICalendarioMes,
-- CITrabajadoresDiscapacidadSexo and CITrabajadoresRangoEdad.

-- The shift types the operator calendar's day cells choose from, with the hours of their lines.
CREATE OR REPLACE VIEW "vCIControlTurnosTiposTurno" AS
    SELECT t."IDTipoTurno", t."DescTipoTurno", t."Color",
           coalesce((SELECT sum(l."Duracion") FROM "tbTipoTurnoLinea" l WHERE l."IDTipoTurno" = t."IDTipoTurno"), 0)::double precision AS "Horas"
      FROM "tbTipoTurno" t;

-- The hours of each operator's calendar per year, month and kind of day (working, holiday,
-- vacation): the hours of the shift of each of its days.
CREATE OR REPLACE VIEW "vCIControlTurnosOperarioHoras" AS
    SELECT c."IDOperario", extract(year FROM c."Fecha")::integer AS "Año", extract(month FROM c."Fecha")::integer AS "Mes",
           c."TipoDia", sum(coalesce(t."Horas", 0))::double precision AS "Horas"
      FROM "tbCalendarioOperario" c
      LEFT JOIN "vCIControlTurnosTiposTurno" t ON t."IDTipoTurno" = c."IDTipoTurno"
     GROUP BY c."IDOperario", extract(year FROM c."Fecha"), extract(month FROM c."Fecha"), c."TipoDia";

-- CICalendarioMes: the hours of each operator's calendar per year, by month, of its working days
-- (ST, TipoDia 0) and of its holidays (SV, TipoDia 2), and the year's totals.
CREATE OR REPLACE VIEW "vCICalendarioAño" AS
    SELECT h."IDOperario", h."Año",
           sum(CASE WHEN h."TipoDia" = 0 AND h."Mes" = 1 THEN h."Horas" ELSE 0 END) AS "STEnero",
           sum(CASE WHEN h."TipoDia" = 0 AND h."Mes" = 2 THEN h."Horas" ELSE 0 END) AS "STFebrero",
           sum(CASE WHEN h."TipoDia" = 0 AND h."Mes" = 3 THEN h."Horas" ELSE 0 END) AS "STMarzo",
           sum(CASE WHEN h."TipoDia" = 0 AND h."Mes" = 4 THEN h."Horas" ELSE 0 END) AS "STAbril",
           sum(CASE WHEN h."TipoDia" = 0 AND h."Mes" = 5 THEN h."Horas" ELSE 0 END) AS "STMayo",
           sum(CASE WHEN h."TipoDia" = 0 AND h."Mes" = 6 THEN h."Horas" ELSE 0 END) AS "STJunio",
           sum(CASE WHEN h."TipoDia" = 0 AND h."Mes" = 7 THEN h."Horas" ELSE 0 END) AS "STJulio",
           sum(CASE WHEN h."TipoDia" = 0 AND h."Mes" = 8 THEN h."Horas" ELSE 0 END) AS "STAgosto",
           sum(CASE WHEN h."TipoDia" = 0 AND h."Mes" = 9 THEN h."Horas" ELSE 0 END) AS "STSeptiembre",
           sum(CASE WHEN h."TipoDia" = 0 AND h."Mes" = 10 THEN h."Horas" ELSE 0 END) AS "STOctubre",
           sum(CASE WHEN h."TipoDia" = 0 AND h."Mes" = 11 THEN h."Horas" ELSE 0 END) AS "STNoviembre",
           sum(CASE WHEN h."TipoDia" = 0 AND h."Mes" = 12 THEN h."Horas" ELSE 0 END) AS "STDiciembre",
           sum(CASE WHEN h."TipoDia" = 0 THEN h."Horas" ELSE 0 END) AS "STTotalLinea",
           sum(CASE WHEN h."TipoDia" = 2 AND h."Mes" = 1 THEN h."Horas" ELSE 0 END) AS "SVEnero",
           sum(CASE WHEN h."TipoDia" = 2 AND h."Mes" = 2 THEN h."Horas" ELSE 0 END) AS "SVFebrero",
           sum(CASE WHEN h."TipoDia" = 2 AND h."Mes" = 3 THEN h."Horas" ELSE 0 END) AS "SVMarzo",
           sum(CASE WHEN h."TipoDia" = 2 AND h."Mes" = 4 THEN h."Horas" ELSE 0 END) AS "SVAbril",
           sum(CASE WHEN h."TipoDia" = 2 AND h."Mes" = 5 THEN h."Horas" ELSE 0 END) AS "SVMayo",
           sum(CASE WHEN h."TipoDia" = 2 AND h."Mes" = 6 THEN h."Horas" ELSE 0 END) AS "SVJunio",
           sum(CASE WHEN h."TipoDia" = 2 AND h."Mes" = 7 THEN h."Horas" ELSE 0 END) AS "SVJulio",
           sum(CASE WHEN h."TipoDia" = 2 AND h."Mes" = 8 THEN h."Horas" ELSE 0 END) AS "SVAgosto",
           sum(CASE WHEN h."TipoDia" = 2 AND h."Mes" = 9 THEN h."Horas" ELSE 0 END) AS "SVSeptiembre",
           sum(CASE WHEN h."TipoDia" = 2 AND h."Mes" = 10 THEN h."Horas" ELSE 0 END) AS "SVOctubre",
           sum(CASE WHEN h."TipoDia" = 2 AND h."Mes" = 11 THEN h."Horas" ELSE 0 END) AS "SVNoviembre",
           sum(CASE WHEN h."TipoDia" = 2 AND h."Mes" = 12 THEN h."Horas" ELSE 0 END) AS "SVDiciembre",
           sum(CASE WHEN h."TipoDia" = 2 THEN h."Horas" ELSE 0 END) AS "SVTotalLinea"
      FROM "vCIControlTurnosOperarioHoras" h
     GROUP BY h."IDOperario", h."Año";

-- Men and women with a contract in force per company, month and disability, as calculated.
CREATE OR REPLACE VIEW "vCIRHEmpresaDiscapacidadSexo" AS
    SELECT s."IDEmpresa", e."DescEmpresa", s."Año", s."Mes", s."IDDiscapacidad", d."DescDiscapacidad",
           s."NumHombres", s."NumMujeres", s."FechaHoraCalculo"
      FROM "tbRHEmpresaDiscapacidadSexo" s
      LEFT JOIN "tbRHEmpresa" e ON e."IDEmpresa" = s."IDEmpresa"
      LEFT JOIN "tbRHTipoDiscapacidad" d ON d."IDDiscapacidad" = s."IDDiscapacidad";

-- Contracts in force per company, month and age range, as calculated.
CREATE OR REPLACE VIEW "vCIRHRangoEdad" AS
    SELECT r."IDEmpresa", e."DescEmpresa", r."Año", r."Mes", r."IdRangoEdad", g."DescRango", r."NumContratos", r."FechaHoraCalculo"
      FROM "tbRHEmpresaRangoEdad" r
      LEFT JOIN "tbRHEmpresa" e ON e."IDEmpresa" = r."IDEmpresa"
      LEFT JOIN "tbRHRangoEdad" g ON g."IdRango" = r."IdRangoEdad";
