-- 040 IvaCompra: the purchases VAT screen (CIIVACompra, with its SII keys) under Contabilidad > IVA.
SELECT standin.seed_program('Contabilidad', 'IVA', 'CIIVACOMPRA', 'IVA Compras',
                            'Expertis.Application.ERP.IvaCompra', 'Cyrinex.Expertis.Application.ERP.IvaCompra.CIIVACompra');
