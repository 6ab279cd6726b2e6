-- 192 Presupuesto: a chair (P192-SILLA) made of a seat (10) and four legs (2.5 each), with a route
-- of a sawing at centre P192C (20 an hour, half an hour a unit) and a subcontracted varnishing at
-- P192E (8 a unit); a simulation (192001) and an estimate (192002, PC-0001) of its cost; the
-- counter of the estimates.
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, precioestandara, activo, venta) VALUES
    ('P192-SILLA', 'Silla de comedor', 0, true, true), ('P192-ASIENTO', 'Asiento de silla', 10, true, false),
    ('P192-PATA', 'Pata de silla', 2.5, true, false) ON CONFLICT DO NOTHING;
INSERT INTO tbarticuloestructura (idarticulo, idcomponente, cantidad) VALUES
    ('P192-SILLA', 'P192-ASIENTO', 1), ('P192-SILLA', 'P192-PATA', 4) ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocentro (idcentro, desccentro, tasaejecuciona) VALUES
    ('P192C', 'Sierra', 20), ('P192E', 'Barnizados externos', 8) ON CONFLICT DO NOTHING;
INSERT INTO tbarticuloruta (idarticulo, idruta, descruta, principal) VALUES ('P192-SILLA', '01', 'Ruta principal', true)
ON CONFLICT DO NOTHING;
INSERT INTO tbruta (idrutaop, idarticulo, idruta, secuencia, tipooperacion, idoperacion, descoperacion, idcentro,
                    tiempoprep, tiempoejecunit) VALUES
    (192101, 'P192-SILLA', '01', 10, 0, 'P192SER', 'Serrado', 'P192C', 0, 0.5),
    (192102, 'P192-SILLA', '01', 20, 1, 'P192BAR', 'Barnizado', 'P192E', 0, 1)
ON CONFLICT DO NOTHING;

INSERT INTO tbmaestrocontador (idcontador, desccontador, texto, contador, longitud, numerico)
VALUES ('PCE', 'Presupuestos de coste', 'PC-', 2, 4, false) ON CONFLICT DO NOTHING;
INSERT INTO tbentidadcontador (entidad, idcontador, predeterminado) VALUES ('PresupuestoCosteEstandar', 'PCE', true) ON CONFLICT DO NOTHING;

INSERT INTO tbpresupuestocosteestandar (idpresupuesto, npresupuesto, idcontador, fecha, idarticulo, idarticulopresupuesto, descarticulo,
    estado, costematstda, costeopestda, costeextstda, costevarstda, costestda, pvpa, porcentajebeneficio) VALUES
    (192001, NULL, NULL, '2025-01-10', 'P192-SILLA', 'P192-SILLA', 'Silla de comedor', 0, 20, 10, 8, 0, 38, 38, 0),
    (192002, 'PC-0001', 'PCE', '2025-01-15', 'P192-SILLA', 'P192-SILLA', 'Silla de comedor', 0, 20, 10, 8, 0, 38, 45.6, 20)
ON CONFLICT DO NOTHING;
INSERT INTO tbpresupuestocostematerial (idlineamaterial, idpresupuesto, idarticulo, idcomponente, desccomponente, cantidad, preciostda, costestda) VALUES
    (192201, 192001, 'P192-SILLA', 'P192-ASIENTO', 'Asiento de silla', 1, 10, 10),
    (192202, 192001, 'P192-SILLA', 'P192-PATA', 'Pata de silla', 4, 2.5, 10),
    (192203, 192002, 'P192-SILLA', 'P192-ASIENTO', 'Asiento de silla', 1, 10, 10),
    (192204, 192002, 'P192-SILLA', 'P192-PATA', 'Pata de silla', 4, 2.5, 10)
ON CONFLICT DO NOTHING;
INSERT INTO tbpresupuestocosteoperacion (idlineaoperacion, idpresupuesto, idarticulo, secuencia, tipooperacion, idoperacion, descoperacion,
    idcentro, tiempoejecunit, tasaejecuciona, costeoperaciona) VALUES
    (192301, 192001, 'P192-SILLA', 10, 0, 'P192SER', 'Serrado', 'P192C', 0.5, 20, 10),
    (192302, 192001, 'P192-SILLA', 20, 1, 'P192BAR', 'Barnizado', 'P192E', 1, 8, 8),
    (192303, 192002, 'P192-SILLA', 10, 0, 'P192SER', 'Serrado', 'P192C', 0.5, 20, 10),
    (192304, 192002, 'P192-SILLA', 20, 1, 'P192BAR', 'Barnizado', 'P192E', 1, 8, 8)
ON CONFLICT DO NOTHING;
