INSERT INTO tbmaestrocalibracionfamilia (idcalibracionfamilia, desccalibracionfamilia, procedimiento) VALUES ('CALIB', 'Calibres', 'PC-01 Calibres');
INSERT INTO tbcalibracionequipo (idcalibracionequipo, desccalibracionequipo, idcalibracionfamilia, procedimiento, periodocalibracion, activo)
VALUES ('PIE-01', 'Pie de rey 150 mm', 'CALIB', 'PC-01 Calibres', 12, true);
INSERT INTO tbcalibracioninforme (idcalibracioninforme, idcalibracionequipo, ncalibracioninforme, desccalibracioninforme, fecha, aceptado, incertidumbre)
VALUES (900001, 'PIE-01', 'INF-0001', 'Calibración anual', '2026-01-15', true, 0.01);
