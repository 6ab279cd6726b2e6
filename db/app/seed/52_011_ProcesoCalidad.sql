-- 011 Calidad, process control: an order of valves (OF011-PC1) with two steps of one routing operation
-- whose process plan checks tightness by attributes (a visual check on a sample of 5) and the outer
-- diameter by variables (21.2 to 21.4). The first step already holds the plan's lines and control
-- 900 of the 2nd of March (tightness correct; a diameter of 21.3 measured); the second holds nothing
-- yet, so its first control copies the operation's plan; the third (packing) has no plan.
INSERT INTO tbmaestroalmacen (idalmacen, descalmacen) VALUES ('CALALM', 'Almacén de calidad') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestromuestra (idmuestra, descmuestra) VALUES ('M5', 'Muestra de 5 piezas') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocaracteristica (idcaracteristica, desccaracteristica, variables)
VALUES ('CALEST', 'Estanqueidad', false), ('CALDIAM', 'Diámetro exterior', true) ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrovariable (idvariable, descvariable) VALUES ('DIAM1', 'Diámetro medido') ON CONFLICT DO NOTHING;
INSERT INTO tbcaracteristicavariable (idcaracteristica, idvariable) VALUES ('CALDIAM', 'DIAM1') ON CONFLICT DO NOTHING;
INSERT INTO tbordenfabricacion (idorden, norden, idarticulo, idalmacen, estado, prioridad, qfabricar, qfabricada, qrechazada, qdudosa,
                                fechacreacion, fechainicio, fechafin, idruta, lote, texto)
VALUES (110101, 'OF011-PC1', 'CAL-VALV', 'CALALM', 6, 1, 20, 12, 1, 1,
        DATE '2026-03-01', DATE '2026-03-02', DATE '2026-03-06', 'RCAL', 'L011', 'Válvulas con control de proceso')
ON CONFLICT DO NOTHING;
INSERT INTO tbordenruta (idordenruta, idorden, norden, idrutaop, secuencia, tipooperacion, idoperacion, descoperacion, qfabricar, qbuena)
VALUES (110102, 110101, 'OF011-PC1', 110103, 10, 0, 'MEC', 'Mecanizado', 20, 12),
       (110104, 110101, 'OF011-PC1', 110103, 20, 0, 'MEC', 'Mecanizado de repaso', 20, 0),
       (110105, 110101, 'OF011-PC1', 110106, 30, 0, 'EMB', 'Embalaje', 20, 0)
ON CONFLICT DO NOTHING;
INSERT INTO tbpautacalidad (idpauta, idrutaop, tipopauta, secuencia, idcaracteristica, especificacion, tolerancia1, tolerancia2,
                            idmediocontrol, idmuestra1, descpauta)
VALUES (110111, 110103, 1, 10, 'CALEST', 'Sin fugas a 10 bar', 0, 0, 'VIS', 'M5', 'Estanqueidad'),
       (110112, 110103, 1, 20, 'CALDIAM', 'Ø 21,3 ± 0,1', 21.2, 21.4, 'VIS', 'M5', 'Diámetro')
ON CONFLICT DO NOTHING;
INSERT INTO tbordenrutapauta (idlineapautaof, idordenruta, tipopauta, idcaracteristica, especificacion, tolerancia1, tolerancia2,
                              idmediocontrol, idmuestra1, numcontrol, fechacontrol, estado, idmuestrareal)
VALUES (110121, 110102, 1, 'CALEST', 'Sin fugas a 10 bar', 0, 0, 'VIS', 'M5', NULL, NULL, 0, NULL),
       (110122, 110102, 1, 'CALDIAM', 'Ø 21,3 ± 0,1', 21.2, 21.4, 'VIS', 'M5', NULL, NULL, 0, NULL),
       (110131, 110102, 1, 'CALEST', 'Sin fugas a 10 bar', 0, 0, 'VIS', 'M5', 900, '2026-03-02', 1, 'M5'),
       (110132, 110102, 1, 'CALDIAM', 'Ø 21,3 ± 0,1', 21.2, 21.4, 'VIS', 'M5', 900, '2026-03-02', 1, 'M5'),
       (110133, 110102, 1, 'CALEST', 'Sin fugas a 10 bar', 0, 0, 'VIS', 'M5', 901, '2026-03-04', 2, 'M5'),
       (110134, 110102, 1, 'CALDIAM', 'Ø 21,3 ± 0,1', 21.2, 21.4, 'VIS', 'M5', 901, '2026-03-04', 2, 'M5')
ON CONFLICT DO NOTHING;
INSERT INTO tbordenrutapautavar (idlineapautaofvar, idlineapautaof, idvariable, idcaracteristica, valor)
VALUES (110141, 110132, 'DIAM1', 'CALDIAM', 21.3), (110142, 110134, 'DIAM1', 'CALDIAM', 21.6) ON CONFLICT DO NOTHING;
