-- 002 AlbaranVenta: two deliveries made through the distributor V002DIS and already credited to it, each
-- credit note invoiced on an invoice of its own, so that the distribution expenses (CIGASTDIST) list
-- them, with their credit note's invoice, when the credited notes are asked for; its distributors'
-- letter and commissions list (CARTADIS, COMISDIS) print by those invoices.
INSERT INTO tbalbaranventacabecera (idalbaran, nalbaran, idcontador, fechaalbaran, idcliente, idmoneda, cambioa, cambiob, estado,
                                    idclientedistribuidor, idalbaranabono, baseimponible, impiva, imptotal)
VALUES (20693, 'AV-V002-A1', 'AV002', '2026-06-20', 'V002DIS', 'EUR', 1, 1, 0, NULL, NULL, -10, -2.1, -12.1),
       (20694, 'AV-V002-A2', 'AV002', '2026-06-21', 'V002DIS', 'EUR', 1, 1, 0, NULL, NULL, -20, -4.2, -24.2),
       (20691, 'AV-V002-3', 'AV002', '2026-06-18', 'V002CLI', 'EUR', 1, 1, 0, 'V002DIS', 20693, 10, 2.1, 12.1),
       (20692, 'AV-V002-4', 'AV002', '2026-06-19', 'V002CLI', 'EUR', 1, 1, 0, 'V002DIS', 20694, 20, 4.2, 24.2);
INSERT INTO tbfacturaventacabecera (idfactura, nfactura, fechafactura, idcliente, idmoneda, cambioa, cambiob)
VALUES (20695, 'FV-V002-A1', '2026-06-30', 'V002DIS', 'EUR', 1, 1),
       (20696, 'FV-V002-A2', '2026-06-30', 'V002DIS', 'EUR', 1, 1);
INSERT INTO tbfacturaventalinea (idlineafactura, idfactura, idalbaran, idarticulo, descarticulo, cantidad, precio, importe, importea, importeb)
VALUES (20695, 20695, 20693, 'V002-ART', 'Tornillo hexagonal', -5, 2, -10, -10, -10),
       (20696, 20696, 20694, 'V002-ART', 'Tornillo hexagonal', -10, 2, -20, -20, -20);
