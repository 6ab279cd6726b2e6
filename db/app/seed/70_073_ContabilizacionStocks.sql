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
-- With analytics (CANALGEST), the chairs' cost centres split a line's goods: a special line received of 5 at 10.
INSERT INTO tbarticuloanalitica (idarticulo, idcentrocoste, porcentaje) VALUES ('ART073', 'ADMMADGEN', 60), ('ART073', 'PRDBCNGEN', 40);
INSERT INTO tbalbarancompralinea (idlineaalbaran, idalbaran, idarticulo, descarticulo, idalmacen, qservida, precio, importe,
                                  importea, importeb, estadostock, estadofactura, especial, contabilizado)
VALUES (9610022, 9610002, 'ART073', 'Silla', 'A4ALM', 5, 10, 50, 50, 50, 1, 0, true, 0);

-- The sales delivery notes (002 MALB "Contabilizar Linea Albarán", 039 CICONTAAV "Contabilizar"): the
-- customer's notes pending invoicing against the goods out of the stock account, at cost, as entries
-- of a sales delivery note.
INSERT INTO tbplancontable (idejercicio, idccontable, descccontable, auxiliar)
VALUES (to_char(now(), 'YYYY'), '430900001', 'Clientes, facturas pendientes de formalizar', true)
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrotipoapunte (idtipoapunte, desctipoapunte, sistema) VALUES (15, 'Albarán de venta', true)
ON CONFLICT DO NOTHING;
INSERT INTO tbplantillacontabilizacion (idplantilla, tipo, idmetodo, idccontable, dh, descapunte, seleccion) VALUES
    ('STK073', 'AlbaranVenta', 'CuentaCliente', '430900001', 'D', ' Cliente', true),
    ('STK073', 'AlbaranVenta', 'CuentaMercancia', '300000001', 'H', ' Mercancía', true)
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocliente (idcliente, desccliente) VALUES ('CLI073', 'Sillas del Este');

-- A line served to CLI073, not invoiced, not posted: 3 chairs sold at 50, costing 20.
INSERT INTO tbalbaranventacabecera (idalbaran, nalbaran, idtipoalbaran, fechaalbaran, idcliente, idmoneda, cambioa, cambiob)
VALUES (9610001, 'AV073-1', 'V002V', date_trunc('year', now()) + interval '2 months', 'CLI073', 'EUR', 1, 1);
INSERT INTO tbalbaranventalinea (idlineaalbaran, idalbaran, idarticulo, descarticulo, idalmacen, qservida, precio, importe,
                                 importea, importeb, preciocostea, estadostock, estadofactura, contabilizado)
VALUES (9610011, 9610001, 'ART073', 'Silla', 'A4ALM', 3, 50, 150, 150, 150, 20, 1, 0, 0);

-- The stock movements (CICONTAMOVTOS "Contabilizar Movimientos"): the goods coming in on the stock
-- account against the variation of stocks (MovtoInput), the goods going out the other way round
-- (MovtoOutput), as entries of an adjustment (17), a negative adjustment (18), a return to the
-- supplier (19) or a consumption (20).
INSERT INTO tbplancontable (idejercicio, idccontable, descccontable, auxiliar)
VALUES (to_char(now(), 'YYYY'), '610000001', 'Variación de existencias de mercaderías', true)
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrotipoapunte (idtipoapunte, desctipoapunte, sistema)
VALUES (17, 'Ajuste de stocks', true), (18, 'Ajuste negativo de stocks', true), (19, 'Devolución de compra', true),
       (20, 'Consumo de stocks', true)
ON CONFLICT DO NOTHING;
INSERT INTO tbplantillacontabilizacion (idplantilla, tipo, idmetodo, idccontable, dh, descapunte, seleccion) VALUES
    ('STK073', 'MovtoInput', 'CuentaMercancia', '300000001', 'D', ' Mercancía', true),
    ('STK073', 'MovtoInput', 'CuentaIngresos', '610000001', 'H', ' Variación', true),
    ('STK073', 'MovtoOutput', 'CuentaMercancia', '300000001', 'H', ' Mercancía', true),
    ('STK073', 'MovtoOutput', 'CuentaGastos', '610000001', 'D', ' Variación', true)
ON CONFLICT DO NOTHING;

-- A positive adjustment of 4 chairs at 15 and an output of 2 at 15 in A4ALM, not posted.
INSERT INTO tbhistoricomovimiento (idlineamovimiento, idmovimiento, idarticulo, idalmacen, fechadocumento, idtipomovimiento,
                                   cantidad, precioa, preciob, documento, contabilizado)
VALUES (9610031, 9610030, 'ART073', 'A4ALM', date_trunc('year', now()) + interval '2 months', 7, 4, 15, 15, 'AJ073-1', 0),
       (9610032, 9610030, 'ART073', 'A4ALM', date_trunc('year', now()) + interval '2 months 1 day', 34, -2, 15, 15, 'SA073-1', 0);

-- The work in progress (CICONTAOFCONTROL "Contabilizar"): the order's work in progress against its
-- variation, as entries of work order control (26).
INSERT INTO tbplancontable (idejercicio, idccontable, descccontable, auxiliar)
SELECT to_char(now(), 'YYYY'), v.c, v.d, true
  FROM (VALUES ('330000001', 'Productos en curso'), ('710000001', 'Variación de existencias de productos en curso')) v(c, d)
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrotipoapunte (idtipoapunte, desctipoapunte, sistema) VALUES (26, 'Producto en curso', true)
ON CONFLICT DO NOTHING;
INSERT INTO tbplantillacontabilizacion (idplantilla, tipo, idmetodo, idccontable, dh, descapunte, seleccion) VALUES
    ('STK073', 'OFControl', 'CuentaProductoEnCurso', '330000001', 'D', ' Producto en curso', true),
    ('STK073', 'OFControl', 'CuentaIngresos', '710000001', 'H', ' Variación', true)
ON CONFLICT DO NOTHING;

-- An order of 4 chairs whose outsourced operation (7.5 a unit) made 4 good units, not posted.
INSERT INTO tbordenfabricacion (idorden, norden, idarticulo, idalmacen, qfabricar, estado, fechainicio)
VALUES (9610041, 'OF073-1', 'ART073', 'A4ALM', 4, 1, date_trunc('year', now()) + interval '2 months');
INSERT INTO tbordenruta (idordenruta, idorden, secuencia, idoperacion, descoperacion, idcentro, tipooperacion, qfabricar, qbuena,
                         costeoperacionea)
VALUES (9610051, 9610041, 10, 'OP073', 'Tapizado', NULL, 1, 4, 4, 7.5);

-- The closing of an order (045 MCIERREOF "Cierre de OF"): its work in progress leaves against its
-- variation, at what its closing costs, as entries of the making of products (25).
INSERT INTO tbmaestrotipoapunte (idtipoapunte, desctipoapunte, sistema) VALUES (25, 'Elaboración de productos', true)
ON CONFLICT DO NOTHING;
INSERT INTO tbplantillacontabilizacion (idplantilla, tipo, idmetodo, idccontable, dh, descapunte, seleccion) VALUES
    ('STK073', 'OFCierre', 'CuentaProductoEnCurso', '330000001', 'H', ' Producto en curso', true),
    ('STK073', 'OFCierre', 'CuentaIngresos', '710000001', 'D', ' Variación', true)
ON CONFLICT DO NOTHING;

-- An order of 2 chairs, both made, still started, whose report took an hour of machine and two of
-- labour at the upholstery bench (30 and 20 an hour): its closing costs 70.
INSERT INTO tbmaestrocentro (idcentro, desccentro, tasaejecuciona, tasamanoobraa) VALUES ('C073', 'Banco de tapizado', 30, 20);
INSERT INTO tbordenfabricacion (idorden, norden, idarticulo, idalmacen, qfabricar, qfabricada, estado, fechainicio)
VALUES (9610042, 'OF073-2', 'ART073', 'A4ALM', 2, 2, 3, date_trunc('year', now()) + interval '2 months');
INSERT INTO tbordenruta (idordenruta, idorden, secuencia, idoperacion, descoperacion, idcentro, tipooperacion, qfabricar, qbuena)
VALUES (9610052, 9610042, 10, 'OP073', 'Tapizado', 'C073', 0, 2, 2);
INSERT INTO tbofcontrol (idofcontrol, idorden, norden, idordenruta, secuencia, idarticulo, idcentro, idoperacion,
                         fechainicio, fechafin, qbuena, tmaquina, thombre)
VALUES (9610061, 9610042, 'OF073-2', 9610052, 10, 'ART073', 'C073', 'OP073',
        date_trunc('year', now()) + interval '2 months', date_trunc('year', now()) + interval '2 months', 2, 1, 2);

-- The regularisation of stocks of an inventory closing (014 CINV "Contabilizar Cierre", REGEX): its
-- entry type (21, which the screen sets) and the variation account of the chairs; the chairs bought
-- before (10 at 12), posted on their stock account, are the stock it carries to the variation.
INSERT INTO tbplancontable (idejercicio, idccontable, descccontable, auxiliar)
VALUES (to_char(now(), 'YYYY'), '610000073', 'Variación de existencias de sillas', true)
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrotipoapunte (idtipoapunte, desctipoapunte, sistema) VALUES (21, 'Regularización de existencias', true)
ON CONFLICT DO NOTHING;
INSERT INTO tbdiariocontable (idapunte, idejercicio, nasiento, fechaapunte, mes, idtipoapunte, idccontable, descapunte, dh,
                              impapuntea, impapunteb, impdebea, imphabera, impdebeb, imphaberb)
VALUES (9610101, to_char(now(), 'YYYY'), 96101, date_trunc('year', now()) + interval '1 month', 2, 16, '300000073', 'Albarán AC073-0', 'D',
        120, 120, 120, 0, 120, 0),
       (9610102, to_char(now(), 'YYYY'), 96101, date_trunc('year', now()) + interval '1 month', 2, 16, '400900001', 'Albarán AC073-0', 'H',
        -120, -120, 0, 120, 0, 120);
