-- 053 Rentabilidad: a default accounting year of 2019 (the period the profitability screens
-- start with), a customer of a zone with its account manager, zone representative and legal
-- representative, an article of a type and family, a sales invoice of 2019 with one line already
-- allocated to the customer and the article (income and cost) and one line still to allocate.
INSERT INTO tbmaestroejercicio (idejercicio, descejercicio, fechadesde, fechahasta, digitosauxiliar, nasiento,
                                predeterminado, aiva, monedaa, monedab, ultimomescerrado)
VALUES ('REN19', 'Rentabilidad 2019', '2019-01-01', '2019-12-31', 9, 1, true, true, 'EUR', 'EUR', 0)
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrozona (idzona, desczona) VALUES ('Z053', 'Zona Norte 053') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrorepresentante (idrepresentante, descrepresentante)
VALUES ('R053G', 'Gestor Rentabilidad'), ('R053Z', 'Representante Zona Norte') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocliente (idcliente, desccliente, idzona, nifrepresentantelegal)
VALUES ('C053CLI', 'Rentabilidad Clientes S.A.', 'Z053', '12345678Z') ON CONFLICT DO NOTHING;
INSERT INTO tbclienterepresentante (idcliente, idrepresentante, idarticulo, porcentaje)
VALUES ('C053CLI', 'R053G', '', 3) ON CONFLICT DO NOTHING;
INSERT INTO tbzonarepresentante (idzonarepresentante, idrepresentante, idzona, porcentaje)
VALUES (530001, 'R053Z', 'Z053', 2) ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo) VALUES ('C053ART', 'Artículo rentabilidad') ON CONFLICT DO NOTHING;
INSERT INTO tbfacturaventacabecera (idfactura, nfactura, fechafactura, idcliente, idmoneda, estado, baseimponiblea)
VALUES (530001, 'FV053-1', DATE '2019-03-10', 'C053CLI', 'EUR', 0, 1500) ON CONFLICT DO NOTHING;
INSERT INTO tbfacturaventalinea (idlineafactura, idfactura, idarticulo, descarticulo, cantidad, precio, importe, importea, preciocostea)
VALUES (530001, 530001, 'C053ART', 'Artículo rentabilidad', 100, 10, 1000, 1000, 6),
       (530002, 530001, 'C053ART', 'Artículo rentabilidad', 50, 10, 500, 500, 7) ON CONFLICT DO NOTHING;
INSERT INTO tbpartidaimputacion (idpartidaimputacion, tipopartida, idpartida, fecha, tipoorigen, idorigen, ig, importe, porcentaje, importelinea)
VALUES (530001, 0, 'C053CLI', DATE '2019-03-10', 1, 530001, 'I', 1000, 100, 1000),
       (530002, 0, 'C053CLI', DATE '2019-03-10', 1, 530001, 'G', -600, 100, -600),
       (530003, 1, 'C053ART', DATE '2019-03-10', 1, 530001, 'I', 1000, 100, 1000),
       (530004, 1, 'C053ART', DATE '2019-03-10', 1, 530001, 'G', -600, 100, -600)
ON CONFLICT DO NOTHING;
