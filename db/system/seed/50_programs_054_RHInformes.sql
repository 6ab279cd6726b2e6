-- 054 RH: the listings the RH enquiry screens print from their print command: the screens' filter
-- (hires and leaves of a month, sick leaves, trial periods ending, replacements), the seniority the
-- screen computes and binds, and the pending reports the screen sifts in its grid.
INSERT INTO xreport (idinforme, alias, descinforme, nombinforme, idtipoinforme)
SELECT md5('xreport:' || r.alias)::uuid, r.alias, r.descr, r.alias || '.rpt', r.tipo
  FROM (VALUES ('RHALTABAJAMENS', 'Altas y bajas mensuales', 3), ('RHANTIGUEDAD', 'Antigüedad de los trabajadores', 2),
               ('RHBAJASIT', 'Bajas por incapacidad temporal', 3), ('RHFINPERPRUEBA', 'Finalización del periodo de prueba', 3),
               ('RHPARTESPEND', 'Partes pendientes', 1), ('RHSUSTITUCIONIT', 'Sustituciones por incapacidad temporal', 3)) AS r (alias, descr, tipo)
 WHERE NOT EXISTS (SELECT 1 FROM xreport x WHERE lower(x.alias) = lower(r.alias));
INSERT INTO xprogramreport (idprograma, idinforme, predeterminado, "order")
SELECT md5('xprogram:' || r.programa)::uuid, md5('xreport:' || r.alias)::uuid, true, 1
  FROM (VALUES ('CIALTASBAJASMENSUALES', 'RHALTABAJAMENS'), ('CIANTIGUEDAD', 'RHANTIGUEDAD'), ('CIBAJASIT', 'RHBAJASIT'),
               ('CIFINALIZACIONPERIODOPRUEBA', 'RHFINPERPRUEBA'), ('CIPARTESPENDIENTES', 'RHPARTESPEND'),
               ('CISUSTITUCIONESIT', 'RHSUSTITUCIONIT')) AS r (programa, alias)
ON CONFLICT DO NOTHING;
