-- 011 Calidad, after 51_026 Empresa (which creates tbMaestroDepartamento and tbMaestroCargo): the
-- departments of a procedure (MntoProcedimiento) and the team of a quality plan (MntoPac: each
-- member's position and operator), with their descriptions.
CREATE VIEW "vfrmProcedimientoDepartamento" AS
  SELECT pd.*, d."DescDepartamento"
    FROM "tbProcedimientoDepar" pd LEFT JOIN "tbMaestroDepartamento" d ON d."IDDepartamento" = pd."IDDepartamento";
CREATE VIEW "VFrmPacEquipoTrabajo" AS
  SELECT e.*, c."DescCargo", o."IDOperario", o."DescOperario"
    FROM "tbPacEquipo" e
    LEFT JOIN "tbMaestroCargo" c ON c."IDCargo" = e."IDCargo"
    LEFT JOIN "tbMaestroOperario" o ON o."IDUsuario" = e."IDUsuario";
