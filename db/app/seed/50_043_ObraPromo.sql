-- 043 ObraPromo: a promotion to try its screens with: its class of unit and of due date, a unit model
-- with its payment schedule, a sold unit (sale card) with its buyer and three due dates (a deposit
-- invoiced on account of the unit, an instalment, and the final invoice of the unit), and a counter of
-- sales invoices for its invoicing. Client, VAT type and billing article are those of 078's seed. Ids
-- are high numbers, out of the way of the autonumeric values the programs take.
INSERT INTO tbmaestrocontador (idcontador, desccontador, texto, contador, longitud, numerico, contadorini, contadorfin)
VALUES ('FVPRO', 'Facturas de promociones', 'FP', 1, 6, false, 1, 999999) ON CONFLICT DO NOTHING;
INSERT INTO tbentidadcontador (entidad, idcontador, predeterminado) VALUES ('FacturaVentaCabecera', 'FVPRO', false) ON CONFLICT DO NOTHING;

-- The default fiscal year (book A) of 2024, the year of 078's works that the promotions screen shows
-- first (its accounts' descriptions are read in the default year of the work's start date).
INSERT INTO tbmaestroejercicio (idejercicio, descejercicio, fechadesde, fechahasta, digitosauxiliar, nasiento,
                                predeterminado, aiva, monedaa, monedab, ultimomescerrado)
VALUES ('OBR24', 'Obras 2024', '2024-01-01', '2024-12-31', 10, 1, true, true, 'EUR', 'EUR', 0)
ON CONFLICT DO NOTHING;

INSERT INTO tbobracabecera (idobra, nobra, descobra, idtipoobra, tipomnto, estado, nivel, fechainicio, fechafin,
                            idmoneda, cambioa, cambiob, idtipoiva, direccion, poblacion, provincia)
VALUES (4300100, 'PR-043', 'Residencial Los Olivos', 'GEN', 2, 0, 0, '2026-01-15', '2027-12-31', 'EUR', 1, 1, 'O21',
        'Calle Mayor 1', 'Valladolid', 'Valladolid')
ON CONFLICT DO NOTHING;

INSERT INTO tbobrapromoclaselocal (idclaselocal, descclaselocal) VALUES ('VIV', 'Vivienda'), ('GAR', 'Garaje') ON CONFLICT DO NOTHING;
INSERT INTO tbobrapromoclasevencimiento (idpromoclasevencimiento, descclasevencimiento, tipovencimiento, idarticulo, imprimirencontrato)
VALUES (4300901, 'Entrada', 0, 'OBRA-FAC', true), (4300902, 'Plazos', 0, 'OBRA-FAC', true) ON CONFLICT DO NOTHING;

INSERT INTO tbobrapromotipolocal (idtipolocal, idobra, idclaselocal, desctipolocal, idtipoiva, impventaa, impivaa, imptotala,
                                  qconstruida, qfichasgeneradas, totallocales, superficieconstruida, superficieutil, qvendida)
VALUES (4300701, 4300100, 'VIV', 'Vivienda tipo A, 3 dormitorios', 'O21', 180000, 37800, 217800, 4, 1, 4, 110, 90, 1)
ON CONFLICT DO NOTHING;
INSERT INTO tbobrapromotipovencimiento (idpromotipovencimiento, idobra, idtipolocal, idpromoclasevencimiento, tipocadencia, cadencia,
                                        fechainicio, numefectos, importea, tipofactura)
VALUES (4300201, 4300100, 4300701, 4300902, 2, 1, '2026-03-01', 12, 1000, 1) ON CONFLICT DO NOTHING;

INSERT INTO tbobrapromolocal (idlocal, idobra, idtipolocal, idclaselocal, desclocal, desctipolocal, edificio, piso, letra, idcliente,
                              vendido, estado, fechaventa, idtipoiva, impventaa, impivaa, imptotala, qfichasgeneradas)
VALUES (4300301, 4300100, 4300701, 'VIV', 'Portal 1, 2º B', 'Vivienda tipo A, 3 dormitorios', '1', '2', 'B', 'O78CLI',
        true, 1, '2026-02-20', 'O21', 180000, 37800, 217800, 0)
ON CONFLICT DO NOTHING;
INSERT INTO tbobrapromoclientecomprador (idcomprador, idcliente, desccomprador, dnicontacto, telefono, estadocivil)
VALUES (4300401, 'O78CLI', 'Ana Martín Ruiz', '12345678Z', '983000000', 0) ON CONFLICT DO NOTHING;
INSERT INTO tbobrapromolocalclientecomprador (idlocalclientecomprador, idlocal, idcliente, idcomprador, ordencontrato)
VALUES (4300501, 4300301, 'O78CLI', 4300401, '1') ON CONFLICT DO NOTHING;

INSERT INTO tbobrapromolocalvencimiento (idlocalvencimiento, idobra, idlocal, idtipolocal, idpromoclasevencimiento, descvencimiento,
                                         fechavencimiento, idcliente, idarticulo, idtipoiva, impvencimientoa, impivaa, imptotala,
                                         tipofactura, facturado, cobrogenerado)
VALUES (4300601, 4300100, 4300301, 4300701, 4300901, 'Entrada', '2026-03-01', 'O78CLI', 'OBRA-FAC', 'O21', 18000, 3780, 21780, 1, false, false),
       (4300602, 4300100, 4300301, 4300701, 4300902, 'Plazo 1', '2026-04-01', 'O78CLI', 'OBRA-FAC', 'O21', 1000, 210, 1210, 0, false, false),
       (4300603, 4300100, 4300301, 4300701, 4300902, 'Entrega de llaves', NULL, 'O78CLI', 'OBRA-FAC', 'O21', 161000, 33810, 194810, 2, false, false)
ON CONFLICT DO NOTHING;
