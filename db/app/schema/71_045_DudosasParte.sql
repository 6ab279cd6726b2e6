-- 045 OrdenFabricacion: the doubtful parts of a production report by cause (frmDudosasBound, the
-- report's "CtrlDudosas" cell in FrmCtlProdBase), with the cause's description.
CREATE OR REPLACE VIEW "vFrmMntoCtlProdOperarioCausaDudosa" AS
SELECT d.*, c."DescCausaRechazo"
  FROM "tbOFControlDudosa" d
  LEFT JOIN "tbMaestroCausaRechazo" c ON c."IDCausaRechazo" = d."IDCausaRechazo";
