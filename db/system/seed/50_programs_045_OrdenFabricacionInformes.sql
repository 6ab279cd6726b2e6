-- 045 OrdenFabricacion: the OEE the query worked out (its rows and dates), the route sheets of the ticked
-- orders (their copies), the centre's machine load (the query's filter and values), the orders' progress
-- (the query's filter) and the series start control the order's action prints (the order); the order
-- its record (MORDFABR) prints, offering to launch it first.
INSERT INTO xreport (idinforme, alias, descinforme, nombinforme, idtipoinforme)
SELECT md5('xreport:' || r.alias)::uuid, r.alias, r.descr, r.alias || '.rpt', r.tipo
  FROM (VALUES ('CALCOEE', 'Cálculo OEE', 2),
               ('LHOJARUTA', 'Hoja de ruta de la OF', 4),
               ('CARGAMAQCENT', 'Carga de máquinas del centro', 3),
               ('LAOF', 'Avance de las OF', 5),
               ('OFCTRLISERIE', 'Control de inicio de serie', 3),
               ('IMOF', 'Orden de fabricación', 1)) AS r (alias, descr, tipo)
 WHERE NOT EXISTS (SELECT 1 FROM xreport x WHERE lower(x.alias) = lower(r.alias));
INSERT INTO xprogramreport (idprograma, idinforme, predeterminado, "order")
SELECT md5('xprogram:' || r.programa)::uuid, md5('xreport:' || r.alias)::uuid, false, 1
  FROM (VALUES ('CICALCULOOEE', 'CALCOEE'), ('SITFABRICA', 'LHOJARUTA'), ('CISITFABCEN', 'CARGAMAQCENT'),
               ('CIAVANCEOF', 'LAOF'), ('MORDFABR', 'IMOF')) AS r (programa, alias)
ON CONFLICT DO NOTHING;
