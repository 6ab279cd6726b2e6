-- 165 IntegracionOffice: what the Outlook synchronisation (IntegracionOutlook) reads to make new
-- appointments and contacts: the CRM activities with their type and company, the works' tasks
-- with their type and work, the contact persons of the companies with their descriptions.

-- Activities (SincronizarNuevaActividad: "type - company", Fecha, Hora, Duracion, Texto; filtered
-- by IDActividad, IDEmpresa, IDOperario and Fecha).
CREATE VIEW "vIntegracionOutlookActividades" AS
SELECT a."IDActividad", a."IDEmpresa", a."IDOperario", a."IDTipoActividad", a."IDSituacionActividad", a."Fecha",
       a."Hora", a."Duracion", a."Texto", a."Alarma", t."DescTipoActividad", e."DescEmpresa", a."FechaModificacionAudi"
  FROM "tbEmpresaActividad" a
  LEFT JOIN "tbMaestroTipoActividad" t ON t."IDTipoActividad" = a."IDTipoActividad"
  LEFT JOIN "tbMaestroEmpresa" e ON e."IDEmpresa" = a."IDEmpresa";

-- Works' tasks (SincronizarNuevaTarea: "task type - work", FechaInicioPrev, FechaFinPrev, Texto,
-- Prioridad; filtered by IDObra, IDOperario and FechaInicioPrev).
CREATE VIEW "vIntegracionOutlookTareas" AS
SELECT ta."IDTarea", ta."IDObra", ta."IDOperario", ta."IDTipoTarea", ta."FechaInicioPrev", ta."FechaFinPrev", ta."Texto",
       ta."Prioridad", tt."DescTipoTarea", o."DescObra", ta."FechaModificacionAudi"
  FROM "tbObraTarea" ta
  LEFT JOIN "tbMaestroTipoTarea" tt ON tt."IDTipoTarea" = ta."IDTipoTarea"
  LEFT JOIN "tbObraCabecera" o ON o."IDObra" = ta."IDObra";

-- Contact persons (SincronizarNuevaPersonasContacto; filtered by IDEmpresa). The persons keep no
-- department, language, birthday or post: those columns are empty.
CREATE VIEW "vIntegracionOutlookPersonasContacto" AS
SELECT p."IDPersona", p."IDEmpresa", p."Nombre", p."Apellido1", p."Apellido2", e."DescEmpresa", p."TelefonoDirecto",
       p."TelefonoMovil", p."Fax", p."Email", CAST(NULL AS timestamp) AS "FechaCumpleaños",
       CAST(NULL AS varchar(100)) AS "DescDepartamento", CAST(NULL AS varchar(100)) AS "DescIdioma", c."DescCargo",
       CAST(NULL AS varchar(100)) AS "Puesto", p."Direccion", p."Poblacion", p."Provincia", pa."DescPais", p."CodPostal",
       p."FechaModificacionAudi"
  FROM "tbEmpresaPersona" p
  LEFT JOIN "tbMaestroEmpresa" e ON e."IDEmpresa" = p."IDEmpresa"
  LEFT JOIN "tbMaestroCargo" c ON c."IDCargo" = p."IDCargo"
  LEFT JOIN "tbMaestroPais" pa ON pa."IDPais" = p."IDPais";

-- A task edited in Outlook is saved through its business object (078 ObraTarea): its validation
-- reads whether the task's type requires an incident, its update the task's real end (its state).
ALTER TABLE "tbMaestroTipoTarea" ADD COLUMN IF NOT EXISTS "Incidencia" boolean DEFAULT false;
ALTER TABLE "tbObraTarea" ADD COLUMN IF NOT EXISTS "FechaFinReal" timestamp;
