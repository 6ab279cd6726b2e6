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
