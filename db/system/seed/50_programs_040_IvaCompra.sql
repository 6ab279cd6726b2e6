-- 040 IvaCompra: the purchases VAT screen (CIIVACompra, with its SII keys) under Contabilidad > IVA.
SELECT standin.seed_program('Contabilidad', 'IVA', 'CIIVACOMPRA', 'IVA Compras',
                            'Expertis.Application.ERP.IvaCompra', 'Cyrinex.Expertis.Application.ERP.IvaCompra.CIIVACompra');
-- The purchase VAT book by line, its intra-community lines and its reverse-charge lines; the
-- intra-community VAT screen, opened as purchases (CIIVACINTRA) or as sales (CIIVAVINTRA: 077
-- FacturaCompraCabecera.EsOrigenCompraCompraIntracom reads the alias of the program it was opened as).
SELECT standin.seed_program('Contabilidad', 'IVA', 'CIIVACLINEAS', 'IVA Compras por Líneas',
                            'Expertis.Application.ERP.IvaCompra', 'Cyrinex.Expertis.Application.ERP.IvaCompra.CIIVACompraLineas');
SELECT standin.seed_program('Contabilidad', 'IVA', 'CIIVACLININTRA', 'IVA Compras Líneas Intracomunitarias',
                            'Expertis.Application.ERP.IvaCompra', 'Cyrinex.Expertis.Application.ERP.IvaCompra.CIIVACompraLineaIntracom');
SELECT standin.seed_program('Contabilidad', 'IVA', 'CIIVACINVERSION', 'IVA Compras Inversión Sujeto Pasivo',
                            'Expertis.Application.ERP.IvaCompra', 'Cyrinex.Expertis.Application.ERP.IvaCompra.CIIVACompraInversion');
SELECT standin.seed_program('Contabilidad', 'IVA', 'CIIVACINTRA', 'IVA Compras Intracomunitarias',
                            'Expertis.Application.ERP.IvaCompra', 'Cyrinex.Expertis.Application.ERP.IvaCompra.CIIVACompraIntracom');
SELECT standin.seed_program('Contabilidad', 'IVA', 'CIIVAVINTRA', 'IVA Ventas Intracomunitarias',
                            'Expertis.Application.ERP.IvaCompra', 'Cyrinex.Expertis.Application.ERP.IvaCompra.CIIVACompraIntracom');
-- The expense types the purchase VAT books by line filter by (enumTipoGasto; Todo: no filter).
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('enumTipoGasto', 'Gasto', 0), ('enumTipoGasto', 'Compra', 1), ('enumTipoGasto', 'Inversión', 3), ('enumTipoGasto', 'Todo', 4)
ON CONFLICT DO NOTHING;
