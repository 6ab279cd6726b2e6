-- 073 Financiero: the posting templates of the sales invoices (FacturaVenta), the VAT close
-- (CierreIVA) and the compensation of collections and payments (Compensacion), each marked
-- Seleccion with an account of the current exercise's chart, which these rows add. A template's
-- account is the one a line takes when its view gives none (the customer's, the article's, the VAT
-- type's...).

-- The sales invoice (PrcCrearAsientoFV): the customer owes the total; sales, VAT, surcharges and
-- other taxes are credited; the customer's withholding and the mortgage taken over are debited.
-- Under the permanent inventory the cost of the goods sold leaves the pending customer or the
-- stock for the cost of sales.
INSERT INTO tbplancontable (idejercicio, idccontable, descccontable, auxiliar)
SELECT to_char(now(), 'YYYY'), c, d, true
  FROM (VALUES ('430000000', 'Clientes'), ('430900000', 'Clientes, retenciones de garantía'),
               ('432000000', 'Clientes, albaranes pendientes de facturar'), ('438000000', 'Anticipos de clientes'),
               ('700000000', 'Ventas de mercaderías'), ('610000000', 'Variación de existencias de mercaderías'),
               ('300000000', 'Mercaderías'), ('477000000', 'H.P. IVA repercutido'),
               ('477100000', 'H.P. IVA repercutido, recargo de equivalencia'), ('477900000', 'Otros impuestos repercutidos'),
               ('473000000', 'H.P. retenciones y pagos a cuenta'), ('762000000', 'Ingresos de créditos'),
               ('170000000', 'Deudas a largo plazo con entidades de crédito'), ('572000000', 'Bancos')) v(c, d)
ON CONFLICT DO NOTHING;
INSERT INTO tbplantillacontabilizacion (idplantilla, tipo, idmetodo, idccontable, dh, descapunte, seleccion) VALUES
    ('FV073', 'FacturaVenta', 'CuentaCliente', '430000000', 'D', ' {NFactura}', true),
    ('FV073', 'FacturaVenta', 'CuentaVenta', '700000000', 'H', ' {NFactura}', true),
    ('FV073', 'FacturaVenta', 'CuentaIVA', '477000000', 'H', ' IVA {NFactura}', true),
    ('FV073', 'FacturaVenta', 'CuentaRecEqui', '477100000', 'H', ' R.E. {NFactura}', true),
    ('FV073', 'FacturaVenta', 'CuentaImpuestos', '477900000', 'H', ' Impuestos {NFactura}', true),
    ('FV073', 'FacturaVenta', 'CuentaRecFin', '762000000', 'H', ' Rec. financiero {NFactura}', true),
    ('FV073', 'FacturaVenta', 'CuentaRetIRPF', '473000000', 'D', ' Retención {NFactura}', true),
    ('FV073', 'FacturaVenta', 'CuentaRetencion', '430900000', 'D', ' Retención garantía {NFactura}', true),
    ('FV073', 'FacturaVenta', 'CuentaHipoteca', '170000000', 'D', ' Hipoteca {NFactura}', true),
    ('FV073', 'FacturaVenta', 'CuentaHipotecaCliente', '430000000', 'H', ' Hipoteca {NFactura}', true),
    ('FV073', 'FacturaVenta', 'CuentaBanco', '572000000', 'D', ' Cobro {NFactura}', true),
    ('FV073', 'FacturaVenta', 'CuentaClienteCobro', '430000000', 'H', ' Cobro {NFactura}', true),
    ('FV073', 'FacturaVenta', 'ApuntesCompensacionEntregasCuentaVencimiento', '438000000', 'D', ' Entrega a cuenta {NFactura}', true),
    ('FV073', 'FacturaVenta', 'ApuntesCompensacionEntregasCuentaFactura', '438000000', 'D', ' Entrega a cuenta {NFactura}', true),
    ('FV073', 'FacturaVenta', 'CuentaMercancia', '610000000', 'D', ' Coste {NFactura}', true),
    ('FV073', 'FacturaVenta', 'CuentaPendiente', '432000000', 'H', ' Coste {NFactura}', true),
    ('FV073', 'FacturaVenta', 'CuentaPendienteFV', '610000000', 'D', ' Coste {NFactura}', true),
    ('FV073', 'FacturaVenta', 'CuentaMercanciaFV', '300000000', 'H', ' Coste {NFactura}', true)
ON CONFLICT DO NOTHING;

-- The VAT close (PrcCrearAsientoCierreIVA): the input VAT is credited and the output VAT debited;
-- an earlier credit offset leaves the Treasury's debtor account (CCLIQIVAD, whatever the template
-- says); the balance goes to the debtor or the creditor account (CCLIQIVAA).
INSERT INTO tbplancontable (idejercicio, idccontable, descccontable, auxiliar)
SELECT to_char(now(), 'YYYY'), c, d, true
  FROM (VALUES ('472000000', 'H.P. IVA soportado'), ('472200000', 'H.P. IVA soportado intracomunitario'),
               ('477000000', 'H.P. IVA repercutido'), ('477200000', 'H.P. IVA repercutido intracomunitario'),
               ('470000000', 'H.P. deudora por IVA'), ('475000000', 'H.P. acreedora por IVA')) v(c, d)
ON CONFLICT DO NOTHING;
INSERT INTO tbplantillacontabilizacion (idplantilla, tipo, idmetodo, idccontable, dh, descapunte, seleccion) VALUES
    ('IVA073', 'CierreIVA', 'CuentaSoportado', '472000000', 'H', 'IVA soportado', true),
    ('IVA073', 'CierreIVA', 'CuentaSoportadoIntrastat', '472200000', 'H', 'IVA soportado intracomunitario', true),
    ('IVA073', 'CierreIVA', 'CuentaRepercutido', '477000000', 'D', 'IVA repercutido', true),
    ('IVA073', 'CierreIVA', 'CuentaRepercutidoIntrastat', '477200000', 'D', 'IVA repercutido intracomunitario', true),
    ('IVA073', 'CierreIVA', 'CuentaCompensar', '470000000', 'H', 'Compensación', true)
ON CONFLICT DO NOTHING;
INSERT INTO tbparametro (idparametro, descparametro, valor) VALUES
    ('CCLIQIVAD', 'Cuenta de la Hacienda deudora en la liquidación del IVA', '470000000'),
    ('CCLIQIVAA', 'Cuenta de la Hacienda acreedora en la liquidación del IVA', '475000000')
ON CONFLICT DO NOTHING;

-- The compensation (PrcCrearAsientoCompensacion): the supplier's payments are debited and the
-- customer's collections credited, each on its due's account (the seeded C103/P103's are added);
-- a difference between them goes to a loss or a gain.
INSERT INTO tbplancontable (idejercicio, idccontable, descccontable, auxiliar)
SELECT to_char(now(), 'YYYY'), c, d, true
  FROM (VALUES ('400000000', 'Proveedores'), ('430000000', 'Clientes'),
               ('659000000', 'Otras pérdidas en gestión corriente'), ('759000000', 'Ingresos por servicios diversos'),
               ('430000103', 'Suministros Cruzados S.L. (cliente)'), ('400000103', 'Suministros Cruzados S.L. (proveedor)')) v(c, d)
ON CONFLICT DO NOTHING;
INSERT INTO tbplantillacontabilizacion (idplantilla, tipo, idmetodo, idccontable, dh, descapunte, seleccion) VALUES
    ('CMP073', 'Compensacion', 'CuentaProveedor', '400000000', 'D', ' {NFactura}', true),
    ('CMP073', 'Compensacion', 'CuentaCliente', '430000000', 'H', ' {NFactura}', true),
    ('CMP073', 'Compensacion', 'CuentaNegativa', '659000000', 'D', ' Diferencia', true),
    ('CMP073', 'Compensacion', 'CuentaPositiva', '759000000', 'H', ' Diferencia', true)
ON CONFLICT DO NOTHING;
