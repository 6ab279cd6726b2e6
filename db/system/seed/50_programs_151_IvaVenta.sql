-- 151 IvaVenta: the sales VAT screen (CIIVAVenta, with its SII keys) under Contabilidad > IVA, and
-- the situations of a record in the SII its filters offer (enumSIISituacion).
SELECT standin.seed_program('Contabilidad', 'IVA', 'CIIVAVENTA', 'IVA Ventas',
                            'Expertis.Application.ERP.IvaVenta', 'Cyrinex.Expertis.Application.ERP.IvaVenta.CIIVAVenta');
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('enumSIISituacion', 'Erroneo', 0), ('enumSIISituacion', 'Valido', 1)
ON CONFLICT DO NOTHING;
-- The self-billed sales invoices (CIIVAVentaAutoFactura: invoices of customers that invoice themselves).
SELECT standin.seed_program('Contabilidad', 'IVA', 'CIIVAVAUTOFAC', 'IVA Ventas Autofacturas',
                            'Expertis.Application.ERP.IvaVenta', 'Cyrinex.Expertis.Application.ERP.IvaVenta.CIIVAVentaAutoFactura');
