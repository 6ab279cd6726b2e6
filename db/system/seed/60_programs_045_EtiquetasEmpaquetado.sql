-- 045 OrdenFabricacion: the packing labels of a work report (ETIEMP), printed by MntCtlProdOFCompleta's
-- "Reimprimir etiquetas" and ReimpresionEtiqueta's "Reimprimir" (a recordset report: the screen
-- hands it the labels it makes).
INSERT INTO xreport (idinforme, alias, descinforme, nombinforme, idtipoinforme)
SELECT md5('xreport:ETIEMP')::uuid, 'ETIEMP', 'Etiquetas de empaquetado', 'ETIEMP.rpt', 2
 WHERE NOT EXISTS (SELECT 1 FROM xreport x WHERE lower(x.alias) = 'etiemp');
