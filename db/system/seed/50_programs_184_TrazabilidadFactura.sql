-- 184 TrazabilidadFactura: the sales invoices' traceability (any alias but TFC is the sales one),
-- under Ventas > Consultas.
SELECT standin.seed_program('Ventas', 'Consultas', 'TFV', 'Trazabilidad Facturas Venta', 'Expertis.Application.ERP.TrazabilidadFactura',
                            'Cyrinex.Expertis.Application.ERP.TrazabilidadFactura.seguimiento');
