-- The customer's invoicing and grouping combos (016 MntoClientes): 097 enums of the same names; their
-- values are the customer's columns (TipoFacturacion, PeriodoFacturacion, AgrupAlbaran, ..., IDTipoAsiento,
-- whose VT_Exento the invoice posting settles at once, 073 PrcAddApuntesFV).
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('enummcTipoFacturacion', 'mcGeneral', 0), ('enummcTipoFacturacion', 'mcAutoFacturacion', 1),
       ('enummcPeriodoFacturacion', 'mcDiaria', 0), ('enummcPeriodoFacturacion', 'mcSemanal', 1),
       ('enummcPeriodoFacturacion', 'mcQuincenal', 2), ('enummcPeriodoFacturacion', 'mcMensual', 3),
       ('enummcAgrupAlbaran', 'mcCliente', 0), ('enummcAgrupAlbaran', 'mcPedido', 1),
       ('enummcAgrupAlbaranObra', 'mcCliente', 0), ('enummcAgrupAlbaranObra', 'mcObra', 1),
       ('enummcAgrupAlbaranObra', 'mcObraTrabajo', 2),
       ('enummcAgrupFactura', 'mcCliente', 0), ('enummcAgrupFactura', 'mcAlbaran', 1),
       ('enummcAgrupFacturaObra', 'mcSinAgrupar', 0), ('enummcAgrupFacturaObra', 'mcCliente', 1),
       ('enummcAgrupFacturaObra', 'mcObra', 2), ('enummcAgrupFacturaObra', 'mcObraTrabajo', 3),
       ('enummcAgrupFacturaObra', 'mcObraPedidoClte', 4),
       ('enummcAgrupOT', 'Cliente', 0), ('enummcAgrupOT', 'OT', 1),
       ('enummcAgrupOTObra', 'mcCliente', 0), ('enummcAgrupOTObra', 'mcObra', 1),
       ('enummcAgrupOTObra', 'mcOrdenTrabajo', 2),
       ('enummcAgrupPedido', 'mcCliente', 0), ('enummcAgrupPedido', 'mcPrograma', 1),
       ('enumocSegurosTipoImporte', 'ocImporteNeto', 0), ('enumocSegurosTipoImporte', 'ocImporteBruto', 1),
       ('enumTipoAsientoFV', 'taClienteConCobroNNyNC', 0), ('enumTipoAsientoFV', 'taClienteConCobroCyNC', 1),
       ('enumTipoAsientoFV', 'taClienteSinCobro', 2), ('enumTipoAsientoFV', 'taBancoSinCobro', 3),
       ('enumTipoAsientoFV', 'taClienteBancoCobroC', 4), ('enumTipoAsientoFV', 'VT_Exento', 5)
ON CONFLICT DO NOTHING;
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
SELECT e.nombenum, e.nombmiembro, 'a0000000-0000-0000-0000-000000000001', t.texto
  FROM (VALUES ('enummcTipoFacturacion', 'mcGeneral', 'General'),
               ('enummcTipoFacturacion', 'mcAutoFacturacion', 'Autofacturación'),
               ('enummcPeriodoFacturacion', 'mcDiaria', 'Diaria'), ('enummcPeriodoFacturacion', 'mcSemanal', 'Semanal'),
               ('enummcPeriodoFacturacion', 'mcQuincenal', 'Quincenal'),
               ('enummcPeriodoFacturacion', 'mcMensual', 'Mensual'),
               ('enummcAgrupAlbaran', 'mcCliente', 'Cliente'), ('enummcAgrupAlbaran', 'mcPedido', 'Pedido'),
               ('enummcAgrupAlbaranObra', 'mcCliente', 'Cliente'), ('enummcAgrupAlbaranObra', 'mcObra', 'Obra'),
               ('enummcAgrupAlbaranObra', 'mcObraTrabajo', 'Obra y trabajo'),
               ('enummcAgrupFactura', 'mcCliente', 'Cliente'), ('enummcAgrupFactura', 'mcAlbaran', 'Albarán'),
               ('enummcAgrupFacturaObra', 'mcSinAgrupar', 'Sin agrupar'),
               ('enummcAgrupFacturaObra', 'mcCliente', 'Cliente'), ('enummcAgrupFacturaObra', 'mcObra', 'Obra'),
               ('enummcAgrupFacturaObra', 'mcObraTrabajo', 'Obra y trabajo'),
               ('enummcAgrupFacturaObra', 'mcObraPedidoClte', 'Obra y pedido del cliente'),
               ('enummcAgrupOT', 'Cliente', 'Cliente'), ('enummcAgrupOT', 'OT', 'Orden de trabajo'),
               ('enummcAgrupOTObra', 'mcCliente', 'Cliente'), ('enummcAgrupOTObra', 'mcObra', 'Obra'),
               ('enummcAgrupOTObra', 'mcOrdenTrabajo', 'Orden de trabajo'),
               ('enummcAgrupPedido', 'mcCliente', 'Cliente'), ('enummcAgrupPedido', 'mcPrograma', 'Programa'),
               ('enumocSegurosTipoImporte', 'ocImporteNeto', 'Importe neto'),
               ('enumocSegurosTipoImporte', 'ocImporteBruto', 'Importe bruto'),
               ('enumTipoAsientoFV', 'taClienteConCobroNNyNC', 'Cliente con cobro (NN y NC)'),
               ('enumTipoAsientoFV', 'taClienteConCobroCyNC', 'Cliente con cobro (C y NC)'),
               ('enumTipoAsientoFV', 'taClienteSinCobro', 'Cliente sin cobro'),
               ('enumTipoAsientoFV', 'taBancoSinCobro', 'Banco sin cobro'),
               ('enumTipoAsientoFV', 'taClienteBancoCobroC', 'Cliente y banco con cobro (C)'),
               ('enumTipoAsientoFV', 'VT_Exento', 'Exento'))
       AS t (nombenum, nombmiembro, texto)
  JOIN xenumerate e ON e.nombenum = t.nombenum AND e.nombmiembro = t.nombmiembro
ON CONFLICT DO NOTHING;
