-- 187 ActualizacionesDirectas: customers and invoices whose identity documents the direct update
-- screens show and check: a right NIF, a NIF with a wrong letter, and a document of another type.
INSERT INTO tbmaestrocliente (idcliente, desccliente, razonsocial, cifcliente, tipodocidentidad, idpais, idmoneda)
VALUES ('ACT187A', 'Cliente NIF correcto', 'Cliente NIF correcto SL', '12345678Z', 1, 'ES', 'EUR'),
       ('ACT187B', 'Cliente NIF erróneo', 'Cliente NIF erróneo SL', '12345678A', 1, 'ES', 'EUR'),
       ('ACT187C', 'Cliente con pasaporte', 'Cliente con pasaporte', 'P1234567', 3, 'FR', 'EUR');
INSERT INTO tbfacturaventacabecera (idfactura, nfactura, fechafactura, idcliente, idmoneda, cambioa, cambiob, estado,
                                    cifcliente, idpais, claveoperacion, imptotal)
VALUES (18701, 'FV187-1', '2024-05-02', 'ACT187A', 'EUR', 1, 1, 0, '12345678Z', 'ES', 0, 121),
       (18702, 'FV187-2', '2024-05-03', 'ACT187B', 'EUR', 1, 1, 0, '12345678A', 'ES', 0, 242);
INSERT INTO tbfacturacompracabecera (idfactura, nfactura, fechafactura, idproveedor, idmoneda, cambioa, cambiob, estado,
                                     cifproveedor, tipodocidentidad, idpais, claveoperacion, imptotal)
VALUES (18711, 'FC187-1', '2024-05-02', 'P015PRV', 'EUR', 1, 1, 0, 'B01500001', 1, 'ES', 0, 121);
INSERT INTO tbfacturacompralinea (idlineafactura, idfactura, idarticulo, descarticulo, cantidad, precio, importe, importea, importeb,
                                  idtipoiva, impiva)
VALUES (1871101, 18711, 'V001-ART', 'Servicio de aduanas', 1, 100, 100, 100, 100, 'G019', 21);
INSERT INTO tbfacturacomprabaseimponible (idfactura, idtipoiva, baseimponible, baseimponiblea, factor, impiva, impivaa)
VALUES (18711, 'G019', 100, 100, 21, 21, 21);
