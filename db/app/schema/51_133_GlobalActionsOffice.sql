-- 133 GlobalActionsOffice, with it 026's salesperson calendars (CICalendarioVendedor,
-- CICalendarioCitasVendedor), whose "Sincronizar con Outlook" action is 133's: the activities
-- each with the descriptions the calendars show and the start and end of their appointment
-- (FechaCalendario: the day at its time, Hora "HH:MM"; FechaCalendarioFin: Duracion hours later).
-- No master of the CRM keeps a colour: Color is empty and the calendars draw their default.
CREATE VIEW "vFrmCalendarioVendedor" AS
SELECT a."IDActividad", a."IDEmpresa", a."IDPersona", a."IDOperario", a."IDProducto", a."IDCampaña", a."IDTipoActividad",
       a."IDSituacionActividad", a."Fecha", a."Hora", a."Duracion", a."Texto", e."DescEmpresa", t."DescTipoActividad",
       s."DescSituacionActividad", o."DescOperario", p."DescProducto", c."DescCampaña", CAST(NULL AS integer) AS "Color",
       date_trunc('day', a."Fecha") + CASE WHEN a."Hora" ~ '^[0-9]{1,2}:[0-9]{2}(:[0-9]{2})?$' THEN CAST(a."Hora" AS time) ELSE time '00:00' END
           AS "FechaCalendario",
       date_trunc('day', a."Fecha") + CASE WHEN a."Hora" ~ '^[0-9]{1,2}:[0-9]{2}(:[0-9]{2})?$' THEN CAST(a."Hora" AS time) ELSE time '00:00' END
           + COALESCE(a."Duracion", 0) * interval '1 hour' AS "FechaCalendarioFin"
  FROM "tbEmpresaActividad" a
  LEFT JOIN "tbMaestroEmpresa" e ON e."IDEmpresa" = a."IDEmpresa"
  LEFT JOIN "tbMaestroTipoActividad" t ON t."IDTipoActividad" = a."IDTipoActividad"
  LEFT JOIN "tbMaestroSituacionActividad" s ON s."IDSituacionActividad" = a."IDSituacionActividad"
  LEFT JOIN "tbMaestroOperario" o ON o."IDOperario" = a."IDOperario"
  LEFT JOIN "tbMaestroProducto" p ON p."IDProducto" = a."IDProducto"
  LEFT JOIN "tbMaestroCampaña" c ON c."IDCampaña" = a."IDCampaña";
