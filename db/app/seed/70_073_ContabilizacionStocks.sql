-- 073 Financiero: the posting templates of the stock documents of the permanent inventory, the
-- accounts and entry types they post to, and one document of each kind still to post, dated in the
-- current fiscal year, of the chair ART073 (family F073, whose stock account is 300000073).

-- The purchase delivery notes (CICONTAAC "Contabilizar"): the goods on the stock account against the
-- supplier's notes pending invoicing, as entries of a purchase delivery note.
INSERT INTO tbplancontable (idejercicio, idccontable, descccontable, auxiliar)
SELECT to_char(now(), 'YYYY'), v.c, v.d, true
  FROM (VALUES ('300000001', 'Mercaderías'), ('300000073', 'Mercaderías de sillas'),
               ('400900001', 'Proveedores, facturas pendientes de recibir')) v(c, d)
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrotipoapunte (idtipoapunte, desctipoapunte, sistema) VALUES (16, 'Albarán de compra', true)
ON CONFLICT DO NOTHING;
INSERT INTO tbplantillacontabilizacion (idplantilla, tipo, idmetodo, idccontable, dh, descapunte, seleccion) VALUES
    ('STK073', 'AlbaranCompra', 'CuentaMercancia', '300000001', 'D', ' Mercancía', true),
    ('STK073', 'AlbaranCompra', 'CuentaMercanciaEspecial', '300000001', 'D', ' Mercancía', true),
    ('STK073', 'AlbaranCompra', 'CuentaProveedor', '400900001', 'H', ' Proveedor', true)
ON CONFLICT DO NOTHING;

INSERT INTO tbmaestrofamilia (idtipo, idfamilia, descfamilia, ccstocks) VALUES ('A4PT', 'F073', 'Sillas', '300000073');
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, idtipo, idfamilia, precioestandara, idestado, activo)
VALUES ('ART073', 'Silla', 'A4PT', 'F073', 20, 'ACT', true);
INSERT INTO tbarticuloalmacen (idarticulo, idalmacen, predeterminado, stockfisico) VALUES ('ART073', 'A4ALM', true, 10);
INSERT INTO tbmaestroproveedor (idproveedor, descproveedor) VALUES ('PRV073', 'Tapicerías del Oeste');

-- A special line received from PRV073, not invoiced, not posted: 5 chairs at 12.
INSERT INTO tbalbarancompracabecera (idalbaran, nalbaran, fechaalbaran, idproveedor, idmoneda, cambioa, cambiob)
VALUES (9610002, 'AC073-1', date_trunc('year', now()) + interval '2 months', 'PRV073', 'EUR', 1, 1);
INSERT INTO tbalbarancompralinea (idlineaalbaran, idalbaran, idarticulo, descarticulo, idalmacen, qservida, precio, importe,
                                  importea, importeb, estadostock, estadofactura, especial, contabilizado)
VALUES (9610021, 9610002, 'ART073', 'Silla', 'A4ALM', 5, 12, 60, 60, 60, 1, 0, true, 0);
