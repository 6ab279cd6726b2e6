-- 056 SimulacionTesoreria: the simulation's modified items (SIMTESMODI), printed from CISIMULTES'
-- print command without the periods dialog its other reports ask for.
INSERT INTO xprogramreport (idprograma, idinforme, predeterminado, "order")
SELECT md5('xprogram:CISIMULTES')::uuid, x.idinforme, false, 1
  FROM xreport x WHERE lower(x.alias) = 'simtesmodi'
ON CONFLICT DO NOTHING;
