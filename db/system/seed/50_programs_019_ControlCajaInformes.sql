-- 019 ControlCaja: the reports the till's screens print: the cash count and the sales' breakdown of
-- both cash count screens (filtered by their own selection, no profile filter), the rates' listing
-- bound to vRptComparativaTarifas and the transfer note bound to its view (Recordset), and the
-- till's invoice that the invoice dialog prints on A4 (selection criteria, opened by the dialog).
INSERT INTO xreport (idinforme, alias, descinforme, nombinforme, idtipoinforme)
SELECT md5('xreport:' || r.alias)::uuid, r.alias, r.descr, r.alias || '.rpt', r.tipo
  FROM (VALUES ('INFARQUEO', 'Arqueo de caja', 5),
               ('INFARDES', 'Desglose de ventas del arqueo', 5),
               ('LISTADOTARIFAS', 'Listado comparativo de tarifas', 2),
               ('ALBTRANS', 'Albarán de transferencia', 2),
               ('IFVATPV', 'Factura de TPV', 3)) AS r (alias, descr, tipo)
 WHERE NOT EXISTS (SELECT 1 FROM xreport x WHERE lower(x.alias) = lower(r.alias));
INSERT INTO xprogramreport (idprograma, idinforme, predeterminado, "order")
VALUES (md5('xprogram:TPVARQUEOV')::uuid, md5('xreport:INFARQUEO')::uuid, true, 1),
       (md5('xprogram:TPVARQUEOV')::uuid, md5('xreport:INFARDES')::uuid, false, 2),
       (md5('xprogram:TPVARQUEO')::uuid, md5('xreport:INFARQUEO')::uuid, true, 1),
       (md5('xprogram:TPVARQUEO')::uuid, md5('xreport:INFARDES')::uuid, false, 2),
       (md5('xprogram:TPVTARIFAS')::uuid, md5('xreport:LISTADOTARIFAS')::uuid, true, 1),
       (md5('xprogram:ALBTRANS')::uuid, md5('xreport:ALBTRANS')::uuid, true, 1)
ON CONFLICT DO NOTHING;
