-- 026 Empresa: the reports the accounts' screens print from their actions, over the rows they build:
-- the address labels of CIEMPRESAS' "Generar Etiquetas" and the list of the mails CIEMPAVANZADAS
-- could not send (Recordset).
INSERT INTO xreport (idinforme, alias, descinforme, nombinforme, idtipoinforme)
SELECT md5('xreport:' || r.alias)::uuid, r.alias, r.descr, r.alias || '.rpt', 2
  FROM (VALUES ('LETIQ20', 'Etiquetas de cuentas (20 por hoja)'),
               ('RPTERRMAIL', 'Envíos de correo erróneos')) AS r (alias, descr)
 WHERE NOT EXISTS (SELECT 1 FROM xreport x WHERE lower(x.alias) = lower(r.alias));
