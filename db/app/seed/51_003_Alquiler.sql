-- 003 Alquiler: a rental contract (TipoMnto 1) of the project tests' client O78CLI (db/app/seed/50_078_Obra.sql)
-- with one work order (1, Montaje de andamio) whose material line rents 10 units of OBRA-MAT, billed
-- by periods per natural day, and the article's rental condition.
INSERT INTO tbobracabecera (idobra, nobra, descobra, idcliente, idtipoobra, idclasificacionobra, tipomnto, estado, nivel, fechaobra, fechainicio, idmoneda,
                            cambioa, cambiob, idtipoiva, diafacturacion, facturardiasminimos, bloqueado)
VALUES (300301, 'ALQ-003', 'Alquiler de andamios (Valle)', 'O78CLI', 'ALQ', 'GEN', 1, 1, 0, '2024-03-01', '2024-03-01', 'EUR', 1, 1, 'O21', 1,
        false, false)
ON CONFLICT DO NOTHING;
INSERT INTO tbobratrabajo (idtrabajo, idobra, codtrabajo, desctrabajo, nivel, secuencia, tipolinea, estado, facturable, tipofacturacion,
                           idtipoobra, fechaorden, fechainicio, pedidocliente, qprev, qunidad)
VALUES (300311, 300301, '1', 'Montaje de andamio', 0, 1, 0, 0, true, 4, 'ALQ', '2024-03-01', '2024-03-01', 'PC-003', 1, 1)
ON CONFLICT DO NOTHING;
INSERT INTO tbobramaterial (idlineamaterial, idobra, idtrabajo, codtrabajo, secuencia, idmaterial, descmaterial, estado, qprev, qunidad,
                            facturable, tipofacturacion, tipofactalquiler, udvaloracion)
VALUES (300321, 300301, 300311, '1', 1, 'OBRA-MAT', 'Andamio tubular', 2, 10, 10, true, 3, 1, 1)
ON CONFLICT DO NOTHING;
INSERT INTO tbobratarifaalquiler (idobratarifaalquiler, idobra, tipo, tipodato, idarticulo, orden, precio, dto1, dto2, dto3, udvaloracion,
                                  tipofactalquiler)
VALUES (300331, 300301, 0, 1, 'OBRA-MAT', 1, 12.5, 0, 0, 0, 1, 1)
ON CONFLICT DO NOTHING;
-- The rental's contact person (its "Personas de Contacto").
INSERT INTO tbobrapersonacontacto (idpersona, idobra, idcliente, nombre, telefono1)
VALUES (300341, 300301, 'O78CLI', 'Ana Ruiz (jefa de obra)', '600000003')
ON CONFLICT DO NOTHING;
-- A billing incident of the rental ("Incidencias en la Facturación"): two days of rain not billed.
INSERT INTO tbobraincidenciasalq (idobraincidenciasalq, idobra, descincidenciasalquiler, fechaincidencia, afectafactura, porcentajefact,
                                  imprimible)
VALUES (300351, 300301, 'Lluvia: obra parada', '2024-03-11', 0, 100, true)
ON CONFLICT DO NOTHING;
