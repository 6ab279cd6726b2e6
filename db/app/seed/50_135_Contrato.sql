-- 135 Contrato: the euro, a supplier, a purchase article (the supplier's reference LEV-M6), a contract
-- with it for this year and one with no lines yet.
INSERT INTO tbmaestromoneda (idmoneda, descmoneda, abreviatura, cambioa, cambiob) VALUES ('EUR', 'Euro', '€', 1, 1) ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroproveedor (idproveedor, descproveedor) VALUES ('C135PROV', 'Suministros Levante');
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, idudcompra, activo) VALUES ('C135ART', 'Tornillo M6', 'UD', true);
INSERT INTO tbarticuloproveedor (idarticulo, idproveedor, refproveedor, idudcompra) VALUES ('C135ART', 'C135PROV', 'LEV-M6', 'UD');
INSERT INTO tbcontratocabecera (idcontrato, desccontrato, fechacontrato, idproveedor, idmoneda)
VALUES ('CT135-1', 'Tornillería anual', DATE '2026-01-02', 'C135PROV', 'EUR'),
       ('CT135-2', 'Embalajes (sin líneas aún)', DATE '2026-02-01', 'C135PROV', 'EUR');
INSERT INTO tbcontratolinea (idlineacontrato, idcontrato, idarticulo, descarticulo, idudcompra, qcontratada, precio,
                             fechainiciocontrato, fechafincontrato)
VALUES (1350001, 'CT135-1', 'C135ART', 'Tornillo M6', 'UD', 5000, 0.05, DATE '2026-01-01', DATE '2026-12-31');
