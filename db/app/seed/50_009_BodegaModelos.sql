-- 009 BodegaModelos: a few rows for its screens: declaration keys, addressees, states, a model of
-- each kind with its movement types, and a declaration.
INSERT INTO tbbdgclavedeclaracion (clavedeclaracion, descclavedeclaracion) VALUES
    ('VT', 'Vino tranquilo'), ('VE', 'Vino espumoso')
ON CONFLICT DO NOTHING;
INSERT INTO tbbdgdestinatariomodelo (iddestinatariomodelo, descdestinatariomodelo) VALUES
    ('AEAT', 'Agencia Tributaria'), ('CRDO', 'Consejo Regulador')
ON CONFLICT DO NOTHING;
INSERT INTO tbbdgdeclaracionestado (iddeclaracionestado, descdeclaracionestado, sistema) VALUES
    ('BOR', 'Borrador', false), ('PRE', 'Presentada', true)
ON CONFLICT DO NOTHING;
INSERT INTO tbbdgmodelo (idmodelo, descmodelo, idclasificacionmodelo, clavedeclaracion, iddestinatariomodelo) VALUES
    ('M55X', 'Modelo 55X de existencias', 2, NULL, 'AEAT'),
    ('VENTAS', 'Declaración de ventas', 1, 'VT', 'CRDO'),
    ('M548', 'Modelo 548 de receptores', 3, NULL, 'AEAT'),
    ('MINFOVI', 'Declaración INFOVI', 4, NULL, 'AEAT'),
    ('MESV', 'Libro de entradas y salidas de vino', 5, NULL, 'CRDO'),
    ('MEMB', 'Libro de embotellado', 6, NULL, 'CRDO'),
    ('MPROC', 'Libro de procesos de elaboración', 7, NULL, 'CRDO'),
    ('MMOV', 'Libro de movimientos de productos', 8, NULL, 'CRDO'),
    ('MPRACT', 'Libro de prácticas enológicas', 9, NULL, 'CRDO')
ON CONFLICT DO NOTHING;
INSERT INTO tbbdgmodelotipomovimiento (idmodelo, idmodelotipomovimiento, descmodelotipomovimiento, clasemovimiento, vistasql, factor) VALUES
    ('M55X', 'ENT', 'Entradas de vino', 0, 'vBdgMovimientos55XEntradas', 1),
    ('M55X', 'SAL', 'Salidas de vino', 1, 'vBdgMovimientos55XSalidas', 1)
ON CONFLICT DO NOTHING;
INSERT INTO tbbdgdeclaracioncabecera (iddeclaracion, ndeclaracion, descdeclaracion, idmodelo, "año", periodo, fechadesde, fechahasta, iddeclaracionestado) VALUES
    ('90090000-0000-0000-0000-000000000001', '2024-01', 'Existencias enero 2024', 'M55X', 2024, '01', '2024-01-01', '2024-01-31', 'BOR'),
    ('90090000-0000-0000-0000-000000000003', '548-2024-01', 'Receptores enero 2024', 'M548', 2024, '01', '2024-01-01', '2024-01-31', 'BOR'),
    ('90090000-0000-0000-0000-000000000004', 'INFOVI-2024-01', 'INFOVI enero 2024', 'MINFOVI', 2024, '01', '2024-01-01', '2024-01-31', 'BOR'),
    ('90090000-0000-0000-0000-000000000005', 'ESV-2024', 'Entradas y salidas 2024', 'MESV', 2024, NULL, '2024-01-01', '2024-12-31', 'BOR'),
    ('90090000-0000-0000-0000-000000000006', 'EMB-2024', 'Embotellado 2024', 'MEMB', 2024, NULL, '2024-01-01', '2024-12-31', 'BOR'),
    ('90090000-0000-0000-0000-000000000007', 'PROC-2024', 'Procesos 2024', 'MPROC', 2024, NULL, '2024-01-01', '2024-12-31', 'BOR'),
    ('90090000-0000-0000-0000-000000000008', 'MOV-2024', 'Movimientos 2024', 'MMOV', 2024, NULL, '2024-01-01', '2024-12-31', 'BOR'),
    ('90090000-0000-0000-0000-000000000009', 'PRACT-2024', 'Prácticas 2024', 'MPRACT', 2024, NULL, '2024-01-01', '2024-12-31', 'BOR')
ON CONFLICT DO NOTHING;
INSERT INTO tbparametro (idparametro, descparametro, valor) VALUES
    ('ZONAVITLIB', 'Zona vitivinícola de los libros de entradas y salidas', 'C2')
ON CONFLICT DO NOTHING;
-- Stock movements of the declaration's period, that its movement types load as lines.
INSERT INTO tbhistoricomovimiento (idlineamovimiento, idmovimiento, idarticulo, idalmacen, fechadocumento, idtipomovimiento, cantidad, documento) VALUES
    (900901, 900901, 'B009VINO', NULL, '2024-01-10', 1, 1500, 'B009-E1'),
    (900902, 900902, 'B009VINO', NULL, '2024-01-20', 2, -400, 'B009-S1'),
    (900903, 900903, 'B009VINO', NULL, '2024-02-05', 1, 700, 'B009-E2')
ON CONFLICT DO NOTHING;
-- A wine item of the 55X model.
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, activo) VALUES ('B009VINO', 'Vino tinto crianza B009', true)
ON CONFLICT DO NOTHING;
INSERT INTO tbbdgmaestroarticulomodelo (idmodelo, idarticulo) VALUES ('M55X', 'B009VINO')
ON CONFLICT DO NOTHING;
