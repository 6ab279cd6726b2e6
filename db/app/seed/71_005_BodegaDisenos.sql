-- 005 Bodega: a deposits' diagram design showing the grape colour variable.
INSERT INTO tbbdgdiagramaconfiguracion (idconfiguracion, abreviatura, descconfiguracion)
VALUES ('c0050000-0000-0000-0000-0000000000d1', 'B005DIS', 'Color de los depósitos') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgdiagramaconfiguracionvariable (idconfiguracionvariable, idconfiguracion, idvariable, orden)
VALUES ('c0050000-0000-0000-0000-0000000000d2', 'c0050000-0000-0000-0000-0000000000d1', 'B005COL', 1) ON CONFLICT DO NOTHING;
