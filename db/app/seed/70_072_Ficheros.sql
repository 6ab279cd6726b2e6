-- 072 Ficheros: the 349 model of the declarations screen (MNTOFICHDECLA), by VAT declaration
-- (PeriodoDeclaracion 6, IVAAnual), printing the 349 report (349CLI), and its declaration 1 of last
-- year, which holds the French customer's invoice T349-1 of 104 (2000), and declaration 1 of this
-- year, which holds its credit T349-R1 (-500, rectifying T349-1).
INSERT INTO tbficherosmodelo (idmodelo, descmodelo, periododeclaracion, tiposalida, escribirenlinea, trimestral, declaracion, informe)
VALUES ('349', 'Declaración recapitulativa de operaciones intracomunitarias', 6, 1, false, true, true, '349CLI');
INSERT INTO tbficherosmodelodeclaracion (iddeclaracion, idtipofichero, fechadeclaracion, ejercicio, trimestre, añodeclaracioniva, ndeclaracioniva)
VALUES (9670201, '349', date_trunc('year', now()) - interval '1 year' + interval '3 months', CAST(EXTRACT(YEAR FROM now()) AS integer) - 1, 1,
        CAST(EXTRACT(YEAR FROM now()) AS integer) - 1, 1),
       (9670202, '349', date_trunc('year', now()) + interval '3 months', CAST(EXTRACT(YEAR FROM now()) AS integer), 1,
        CAST(EXTRACT(YEAR FROM now()) AS integer), 1);
INSERT INTO tbfacturaventacabecera (idfactura, nfactura, fechafactura, idcliente, idmoneda, añodeclaracioniva, ndeclaracioniva, idfacturarectificada)
VALUES (9670211, 'T349-R1', date_trunc('year', now()) + interval '1 month', 'TES349', 'EUR', CAST(EXTRACT(YEAR FROM now()) AS integer), 1, 1040003);
INSERT INTO tbfacturaventabaseimponible (idfactura, idtipoiva, baseimponible, baseimponiblea, factor, impiva, impivaa, impre, imprea)
VALUES (9670211, 'TESEX', -500, -500, 0, 0, 0, 0, 0);
-- The 347 model of Gipuzkoa (347G), by VAT declaration, printing the 347 report (347CLI), and its
-- declaration of last year.
INSERT INTO tbficherosmodelo (idmodelo, descmodelo, periododeclaracion, tiposalida, escribirenlinea, anual, declaracion, informe)
VALUES ('347G', 'Declaración anual de operaciones con terceros (Gipuzkoa)', 6, 1, false, true, true, '347CLI');
INSERT INTO tbficherosmodelodeclaracion (iddeclaracion, idtipofichero, fechadeclaracion, ejercicio, añodeclaracioniva, ndeclaracioniva)
VALUES (9670203, '347G', date_trunc('year', now()), CAST(EXTRACT(YEAR FROM now()) AS integer) - 1,
        CAST(EXTRACT(YEAR FROM now()) AS integer) - 1, 1);
