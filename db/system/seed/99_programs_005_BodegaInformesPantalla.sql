-- 005 Bodega: the reports the screens' code prints: the grape intakes' lists by the query's
-- filter with its dates as formulas; the planned operations, by the ticked or current plan; the farm
-- works, the ticked ones; the intake's delivery note, analysis and tickets, by the current intake
-- (the pallets' ticket bound to a row a pallet).
INSERT INTO xreport (idinforme, alias, descinforme, nombinforme, idtipoinforme)
SELECT md5('xreport:' || r.alias)::uuid, r.alias, r.descr, r.alias || '.rpt', r.tipo
  FROM (VALUES ('ENTUVAGEN', 'Entradas de uva', 3), ('ENTUVABOD', 'Entradas de uva por bodega', 3),
               ('BDGOPERPLANIF', 'Operación planificada', 5), ('BDGREGEMBOT', 'Registro de embotellado', 5),
               ('BDGLSTPLANIF', 'Listado de operaciones planificadas', 5),
               ('TRABFINCA', 'Trabajos de fincas', 2), ('BMMFINCASPARTE', 'Parte de trabajos de fincas', 2),
               ('ALBENTUVA', 'Albarán de entrada de uva', 1), ('BDG018', 'Entrada de uva', 1),
               ('BDGTICKAN', 'Ticket de análisis', 1), ('BDGTKTCART', 'Ticket del cartillista', 1),
               ('BDGTKTPALET', 'Ticket de palets', 2)) AS r (alias, descr, tipo)
 WHERE NOT EXISTS (SELECT 1 FROM xreport x WHERE lower(x.alias) = lower(r.alias));
INSERT INTO xprogramreport (idprograma, idinforme, predeterminado, "order")
SELECT md5('xprogram:' || r.programa)::uuid, md5('xreport:' || r.alias)::uuid, false, r.orden
  FROM (VALUES ('BDGCIENTRADAS', 'ENTUVAGEN', 1), ('BDGCIENTRADAS', 'ENTUVABOD', 2),
               ('BDGCIOPERPL', 'BDGOPERPLANIF', 1), ('BDGCIOPERPL', 'BDGREGEMBOT', 2), ('BDGCIOPERPL', 'BDGLSTPLANIF', 3),
               ('BDGOPERCNPL', 'BDGOPERPLANIF', 1), ('BDGOPERCNPL', 'BDGREGEMBOT', 2),
               ('BDGCITRABAJOSFINCAS', 'TRABFINCA', 1), ('BDGCITRABAJOSFINCAS', 'BMMFINCASPARTE', 2),
               ('BDGENTR', 'ALBENTUVA', 1), ('BDGENTR', 'BDG018', 2), ('BDGENTR', 'BDGTICKAN', 3),
               ('BDGENTR', 'BDGTKTCART', 4), ('BDGENTR', 'BDGTKTPALET', 5)) AS r (programa, alias, orden)
ON CONFLICT DO NOTHING;
