-- Views of the system database.

-- EntityAccessLogView (090 SystemDataObjects/EntityAccessLogView.cs): entity accesses with the
-- session's user and machine (xAccessLog keyed by the session id) and the names of the database
-- and program.
CREATE VIEW "xViewEntityAccessLog" AS
SELECT l."Entity"                AS "Entity",
       l."Mode"                  AS "Access",
       a."UserName"              AS "User",
       a."Machine"               AS "Machine",
       l."TimeStamp"             AS "DateTime",
       d."DescBaseDatos"         AS "Database",
       p."Caption"               AS "Program",
       l."RowID"                 AS "RegistryAccessed",
       l."Status"                AS "Status"
  FROM "xEntityAccessLog" l
  LEFT JOIN "xAccessLog" a ON a."IDAccess" = l."SessionID"
  LEFT JOIN "xDataBase" d ON d."IDBasedatos" = l."DatabaseID"
  LEFT JOIN "xProgram" p ON p."IDPrograma" = l."ProgramID";

-- viewAlertMessage (088 ApplicationService.GetAlert/CheckUpNewAlert, filtered by IdUsuario and
-- SendDate; read by the Shell's AlertInfo and AlertManager): each alert message with its alert's
-- description, the recipient's user name, the data database it arose in (else the alert's), the
-- alert's entity and the alias of the program that maintains the entity (xEntity.IDPrograma holds
-- the program's id or alias). The Shell casts every column but Message, IDRecord and ProgramAlias,
-- so a message of an alert without entity or database shows them empty.
CREATE VIEW "viewAlertMessage" AS
SELECT m."IdAlertMessage"                                            AS "IdAlertMessage",
       m."IdUsuario"                                                 AS "IdUsuario",
       u."CUsuario"                                                  AS "CUsuario",
       m."IdAlert"                                                   AS "IdAlert",
       coalesce(a."Description", '')                                 AS "Description",
       m."Message"                                                   AS "Message",
       m."SendDate"                                                  AS "SendDate",
       coalesce(m."Checked", false)                                  AS "Checked",
       m."IdRecord"                                                  AS "IDRecord",
       coalesce(m."IDBaseDatos", a."IdBaseDatos")                    AS "IDBaseDatos",
       coalesce(d."BaseDatos", '')                                   AS "BaseDatos",
       coalesce(e."IDEntidad", '00000000-0000-0000-0000-000000000000') AS "IDEntidad",
       coalesce(e."Entidad", '')                                     AS "Entidad",
       coalesce(p."Alias", p2."Alias")                               AS "ProgramAlias"
  FROM "xAlertMessage" m
  JOIN "xUser" u ON u."IDUsuario" = m."IdUsuario"
  LEFT JOIN "xAlert" a ON a."IdAlert" = m."IdAlert"
  LEFT JOIN "xDataBase" d ON d."IDBasedatos" = coalesce(m."IDBaseDatos", a."IdBaseDatos")
  LEFT JOIN "xEntity" e ON e."IDEntidad" = a."IdEntidad"
  LEFT JOIN "xProgram" p ON p."IDPrograma"::text = lower(e."IDPrograma")
  LEFT JOIN "xProgram" p2 ON p."IDPrograma" IS NULL AND lower(p2."Alias") = lower(e."IDPrograma");
