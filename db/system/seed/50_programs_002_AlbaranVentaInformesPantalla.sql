-- 002 AlbaranVenta: the reports the screens' code prints. MALB's print command lists the
-- valued note of services (its handler cancels it for a note of another type) and the note's quality
-- certificate (its options cancel it for a customer without certificate), each of the current note.
-- The carriers' notes (NOTATRANSP) "Imprimir Nota" binds the notes it groups, or those of every
-- company, to its own two.
INSERT INTO xreport (idinforme, alias, descinforme, nombinforme, idtipoinforme)
SELECT md5('xreport:' || r.alias)::uuid, r.alias, r.descr, r.alias || '.rpt', r.tipo
  FROM (VALUES ('ALBSERVAL', 'Albarán de servicios valorado', 1),
               ('VRPTCERTIFICADOCALIDAD', 'Certificado de calidad', 1),
               ('NOTATRANSA', 'Nota del transportista agrupada', 2),
               ('NOTATRANSMULTI', 'Nota del transportista multiempresa', 2)) AS r (alias, descr, tipo)
 WHERE NOT EXISTS (SELECT 1 FROM xreport x WHERE lower(x.alias) = lower(r.alias));
INSERT INTO xprogramreport (idprograma, idinforme, predeterminado, "order")
VALUES (md5('xprogram:MALB')::uuid, md5('xreport:ALBSERVAL')::uuid, false, 3),
       (md5('xprogram:MALB')::uuid, md5('xreport:VRPTCERTIFICADOCALIDAD')::uuid, false, 4)
ON CONFLICT DO NOTHING;
