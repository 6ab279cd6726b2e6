-- 040 IvaCompra: the VAT differences query (CIIvaConsultaDiferencias) under Contabilidad > IVA, as
-- its intra-community sibling: opened on the purchase invoices (CIIVACDIF) or on the sales ones
-- (CIIVAVDIF: 077 FacturaCompraCabecera.EsOrigenCompraConsultaDiferencias reads the alias).
SELECT standin.seed_program('Contabilidad', 'IVA', 'CIIVACDIF', 'IVA Compras Diferencias Fecha Declaración',
                            'Expertis.Application.ERP.IvaCompra', 'Cyrinex.Expertis.Application.ERP.IvaCompra.CIIvaConsultaDiferencias');
SELECT standin.seed_program('Contabilidad', 'IVA', 'CIIVAVDIF', 'IVA Ventas Diferencias Fecha Declaración',
                            'Expertis.Application.ERP.IvaCompra', 'Cyrinex.Expertis.Application.ERP.IvaCompra.CIIvaConsultaDiferencias');
