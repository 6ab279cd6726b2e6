-- 042 ObraPresup: a budget of the project tests' client O78CLI (db/app/seed/50_078_Obra.sql) for the
-- budgets screen (MGEPRE): 4200100, revision 0, pending, with chapter 1 (Cimentación) and its work
-- 1.1 (Zapatas, 20 m3 at 80, sold at 100, with its concrete as a material line).
INSERT INTO tbobrapresupcabecera (idpresup, numpresup, revpresup, descpresup, idcliente, idtipoobra, estado, fechapresup, idmoneda,
                                  cambioa, cambiob, idtipoiva, imppresupa, imppresupventaa, impqpresupa, impqpresupventaa,
                                  gastosgenerales, beneficioindustrial, coefbaja, margenpresuptrabajo, iva, total)
VALUES (4200100, 4200100, 0, 'Nave industrial Valle', 'O78CLI', 'GEN', 0, '2024-02-01', 'EUR', 1, 1, 'O21', 1600, 2000, 1600, 2000, 0, 0, 0, 25, 0, 2000)
ON CONFLICT DO NOTHING;
INSERT INTO tbobratrabajopresup (idtrabajopresup, idpresup, codtrabajo, desctrabajo, idtrabajopresuppadre, nivel, secuencia, tipolinea,
                                 qpresup, qunidad, idtipoobra, imppresupmata, imppresupmatventaa, imppresupqmata, imppresupqmatventaa,
                                 imppresuptrabajoa, imppresuptrabajoventaa, imppresupqtrabajoa, imppresupqtrabajoventaa, noacumular, tipocostedi)
VALUES (4200111, 4200100, '1', 'Cimentación', NULL, 0, 1, 1, 1, 1, 'GEN', 1600, 2000, 1600, 2000, 1600, 2000, 1600, 2000, false, 0),
       (4200112, 4200100, '1.1', 'Zapatas', 4200111, 1, 2, 0, 20, 20, 'GEN', 80, 100, 1600, 2000, 80, 100, 1600, 2000, false, 0)
ON CONFLICT DO NOTHING;
INSERT INTO tbobrapresupmaterial (idlineamaterial, idpresup, idtrabajopresup, codtrabajo, idmaterial, descmaterial, qunidad, qpresup,
                                  qpresuptrabajo, precioventaa, preciopresupmata, imppresupmata, imppresupmatventaa, tipoincremento, secuencia)
VALUES (4200121, 4200100, 4200112, '1.1', 'OBRA-MAT', 'Hormigón HA-25', 1, 20, 20, 100, 80, 1600, 2000, 0, 1)
ON CONFLICT DO NOTHING;
