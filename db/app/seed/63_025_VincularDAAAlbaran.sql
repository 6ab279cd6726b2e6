-- 025 frmVincularDAAAlbaran: a supplier of wine whose address holds its excise number, a DAA
-- received from it (of a delivery-note type) that no purchase note holds yet, and an order of it
-- with a line of bulk wine still to receive (to the warehouse and in the unit of 111,
-- db/app/seed/50_111_ActualizacionAlbaranCompra.sql): received with the parameter BODEGAS on,
-- 214's receipt offers to link its note to the DAA.
INSERT INTO tbmaestroproveedor (idproveedor, descproveedor, idmoneda, idpais) VALUES ('E025PROV', 'Bodegas del Ebro', 'EUR', 'ES') ON CONFLICT DO NOTHING;
INSERT INTO tbproveedordireccion (iddireccion, idproveedor, tipo, razonsocial, direccion, codpostal, poblacion, idpais, idcae)
VALUES (990251, 'E025PROV', 0, 'Bodegas del Ebro', 'Camino del Ebro 3', '26500', 'Calahorra', 'ES', 'ES00000000025E') ON CONFLICT DO NOTHING;

INSERT INTO tbdaacabecera (iddaa, ndaa, testemcs, tipodaa, tipoenviodaa, daarecepcion, aadreferencecode,
  synolorexpedidor, expedidor, direccionexpedidor, codpostalexpedidor, poblacionexpedidor,
  synolordestinatario, destinatario, idtipodocumento, numerodocumento, fechadocumento, fechadespacho)
VALUES ('e7100000-0000-0000-0000-000000000025', 'DAARC-025', false, 0, 0, true, '26ES00000000002500001',
  'ES00000000025E', 'Bodegas del Ebro', 'Camino del Ebro 3', '26500', 'Calahorra',
  'ES00000000071E', 'Bodegas Prueba EMCS', 'ALB', 'EB-025', '2026-12-03', '2026-12-03')
ON CONFLICT DO NOTHING;

INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, activo, compra, idudcompra, idudinterna)
VALUES ('E025-VINO', 'Vino tinto a granel', true, true, 'A111U', 'A111U') ON CONFLICT DO NOTHING;
INSERT INTO tbarticuloalmacen (idarticulo, idalmacen, predeterminado, stockfisico) VALUES ('E025-VINO', 'A111ALM', true, 0) ON CONFLICT DO NOTHING;
INSERT INTO tbpedidocompracabecera (idpedido, npedido, fechapedido, idproveedor, idmoneda, cambioa, cambiob, estado)
VALUES (990250, 'PC-E025', '2026-12-01', 'E025PROV', 'EUR', 1, 1, 0);
INSERT INTO tbpedidocompralinea (idlineapedido, idpedido, idarticulo, descarticulo, idalmacen, idudmedida, qpedida, qservida, precio,
                                 dto1, dto2, dto3, udvaloracion, importe, importea, importeb, estado, tipolineacompra, fechaentrega)
VALUES (990252, 990250, 'E025-VINO', 'Vino tinto a granel', 'A111ALM', 'A111U', 10, 0, 1, 0, 0, 0, 1, 10, 10, 10, 0, 0, '2026-12-03');
