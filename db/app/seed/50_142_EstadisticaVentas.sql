-- 142 EstadisticaVentas: a delivery note of March 2026 for 032's customer V032CLI (4 tables V032ART,
-- lot L142) beside 032's invoices of April and May 2026; the article's pallets (1 table is 0.25
-- pallets), the second unit the invoices by unit are measured in.
INSERT INTO tbalbaranventacabecera (idalbaran, nalbaran, fechaalbaran, idcliente, idmoneda, cambioa, cambiob, estado,
                                    implineas, implineasa, implineasb, baseimponible, baseimponiblea, imptotal, imptotala)
VALUES (991421, 'AV-V142', '2026-03-12', 'V032CLI', 'EUR', 1, 1, 0, 600, 600, 600, 600, 600, 726, 726) ON CONFLICT DO NOTHING;
INSERT INTO tbalbaranventalinea (idlineaalbaran, idalbaran, idarticulo, descarticulo, qservida, precio, importe, importea, importeb, lote)
VALUES (991421, 991421, 'V032ART', 'Mesa de roble', 4, 150, 600, 600, 600, 'L142') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroudmedida (idudmedida, descudmedida) VALUES ('U142', 'Unidad'), ('PAL142', 'Palé de 4 mesas') ON CONFLICT DO NOTHING;
UPDATE tbmaestroarticulo SET idudinterna = 'U142' WHERE idarticulo = 'V032ART';
INSERT INTO tbarticulounidadab (idarticulo, idudmedidaa, idudmedidab, factor) VALUES ('V032ART', 'U142', 'PAL142', 0.25) ON CONFLICT DO NOTHING;
-- A delivery note of April 2026 for a customer of its own whose line of 10 chairs (200) went out in two
-- lots, 6 of lot L142-A and 4 of lot L142-B (the delivery notes by lot share the line's amount between them).
INSERT INTO tbmaestrocliente (idcliente, desccliente, cifcliente, idmoneda) VALUES ('V142CLI', 'Muebles del Valle', 'B00000142', 'EUR');
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, activo) VALUES ('V142-SILLA', 'Silla de haya', true);
INSERT INTO tbalbaranventacabecera (idalbaran, nalbaran, fechaalbaran, idcliente, idmoneda, cambioa, cambiob, estado,
                                    implineas, implineasa, implineasb, baseimponible, baseimponiblea, imptotal, imptotala)
VALUES (9651421, 'AV-V142-2', '2026-04-08', 'V142CLI', 'EUR', 1, 1, 0, 200, 200, 200, 200, 200, 242, 242);
INSERT INTO tbalbaranventalinea (idlineaalbaran, idalbaran, idarticulo, descarticulo, qservida, precio, importe, importea, importeb)
VALUES (9651421, 9651421, 'V142-SILLA', 'Silla de haya', 10, 20, 200, 200, 200);
INSERT INTO tbalbaranventalote (idlinealote, idlineaalbaran, lote, ubicacion, cantidad)
VALUES (9651421, 9651421, 'L142-A', 'P1', 6), (9651422, 9651421, 'L142-B', 'P2', 4);
