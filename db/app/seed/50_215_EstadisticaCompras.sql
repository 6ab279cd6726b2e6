-- 215 EstadisticaCompras: supplier P215PROV's delivery note of March 2026 (10 kg of P215-ART at 3)
-- and its invoices of March and May 2026 (10 and 4 kg), in euros.
INSERT INTO tbmaestroproveedor (idproveedor, descproveedor, idmoneda, provincia) VALUES ('P215PROV', 'Harinas Estadísticas', 'EUR', 'Soria') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, activo, compra, idudcompra, idudinterna)
VALUES ('P215-ART', 'Harina de trigo', true, true, 'KG', 'KG') ON CONFLICT DO NOTHING;
INSERT INTO tbalbarancompracabecera (idalbaran, nalbaran, fechaalbaran, idproveedor, idmoneda, cambioa, cambiob, estado)
VALUES (992151, 'AC-P215', '2026-03-10', 'P215PROV', 'EUR', 1, 1, 0);
INSERT INTO tbalbarancompralinea (idlineaalbaran, idalbaran, idarticulo, descarticulo, qservida, precio, importe, importea, importeb, lote)
VALUES (992151, 992151, 'P215-ART', 'Harina de trigo', 10, 3, 30, 30, 30, 'L215');
INSERT INTO tbfacturacompracabecera (idfactura, nfactura, fechafactura, idproveedor, idmoneda, cambioa, cambiob, estado, baseimponible, impiva, imptotal, enviar347)
VALUES (992151, 'FC-P215-1', '2026-03-20', 'P215PROV', 'EUR', 1, 1, 0, 30, 6.3, 36.3, true),
       (992152, 'FC-P215-2', '2026-05-20', 'P215PROV', 'EUR', 1, 1, 0, 12, 2.52, 14.52, true);
INSERT INTO tbfacturacompralinea (idlineafactura, idfactura, idarticulo, descarticulo, cantidad, precio, importe, importea, importeb, idalbaran, idlineaalbaran)
VALUES (992151, 992151, 'P215-ART', 'Harina de trigo', 10, 3, 30, 30, 30, 992151, 992151),
       (992152, 992152, 'P215-ART', 'Harina de trigo', 4, 3, 12, 12, 12, NULL, NULL);
-- The article's sacks of 25 kg (its second unit: 1 kg is 0.04 sacks).
INSERT INTO tbmaestroudmedida (idudmedida, descudmedida) VALUES ('S215', 'Saco de 25 kg') ON CONFLICT DO NOTHING;
INSERT INTO tbarticulounidadab (idarticulo, idudmedidaa, idudmedidab, factor) VALUES ('P215-ART', 'KG', 'S215', 0.04) ON CONFLICT DO NOTHING;
