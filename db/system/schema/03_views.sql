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
