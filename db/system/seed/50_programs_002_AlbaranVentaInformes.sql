-- 002 AlbaranVenta: the reports the note's "Imprimir Documentación" prints beside the note (AV, AVNOVAL):
-- the carrier's note, bound to the notes it groups, and the note's quality certificate, selected by
-- the note.
INSERT INTO xreport (idinforme, alias, descinforme, nombinforme, idtipoinforme)
SELECT md5('xreport:' || r.alias)::uuid, r.alias, r.descr, r.alias || '.rpt', r.tipo
  FROM (VALUES ('NOTATRANS', 'Nota del transportista', 2),
               ('CTFDOCAL', 'Certificado de calidad del albarán', 3)) AS r (alias, descr, tipo)
 WHERE NOT EXISTS (SELECT 1 FROM xreport x WHERE lower(x.alias) = lower(r.alias));
