-- 023 Diario: the extract of the accounts with the linked tax (or NIIF) year (LEXTRACNIIF), which the
-- journal (CIDIARIO) opens by code in place of LEXTRAC when its dialog frmExtracto has that year ticked:
-- a list report whose data the dialog binds, as LEXTRAC's. No print command lists it.
INSERT INTO xreport (idinforme, alias, descinforme, nombinforme, idtipoinforme)
SELECT md5('xreport:LEXTRACNIIF')::uuid, 'LEXTRACNIIF', 'Extracto de cuentas con ejercicio tributario', 'LEXTRACNIIF.rpt', 2
 WHERE NOT EXISTS (SELECT 1 FROM xreport x WHERE lower(x.alias) = 'lextracniif');
