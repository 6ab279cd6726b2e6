-- 054 RH: the views of the consultations CIControlTurnosOperario, CITrabajadoresDiscapacidadSexo and
-- CITrabajadoresRangoEdad.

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
