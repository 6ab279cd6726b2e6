-- 011 Calidad, after 51_026 Empresa (which creates tbMaestroDepartamento): the departments of a
-- procedure (MntoProcedimiento) with their descriptions.
CREATE VIEW "vfrmProcedimientoDepartamento" AS
  SELECT pd.*, d."DescDepartamento"
    FROM "tbProcedimientoDepar" pd LEFT JOIN "tbMaestroDepartamento" d ON d."IDDepartamento" = pd."IDDepartamento";
