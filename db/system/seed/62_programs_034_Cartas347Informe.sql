-- 034 GeneracionFicheros: the 347 letter that MNTOGENCARTAS347 exports for each declared party it
-- mails, over that party's row (Recordset).
INSERT INTO xreport (idinforme, alias, descinforme, nombinforme, idtipoinforme)
SELECT md5('xreport:GENCARTA347')::uuid, 'GENCARTA347', 'Carta del modelo 347', 'GENCARTA347.rpt', 2
 WHERE NOT EXISTS (SELECT 1 FROM xreport x WHERE lower(x.alias) = 'gencarta347');
