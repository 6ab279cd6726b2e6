-- 035 GestionEDI: the EDI screens (area Utilidades, group EDI): reading and integrating the EDI
-- orders and the detail of one, their history and its detail, the formats, and sending delivery
-- notes and invoices as EDI files.
SELECT standin.seed_program('Utilidades', 'EDI', 'CIRPEDEDI', 'Pedidos y programas EDI', 'Expertis.Application.ERP.GestionEDI', 'Cyrinex.Expertis.Application.ERP.GestionEDI.CIRPedProgEDI');
SELECT standin.seed_program('Utilidades', 'EDI', 'CIDETRPEDI', 'Detalle de pedido EDI', 'Expertis.Application.ERP.GestionEDI', 'Cyrinex.Expertis.Application.ERP.GestionEDI.CIDetalleRPedProgEDI');
SELECT standin.seed_program('Utilidades', 'EDI', 'CIHPEDEDI', 'Histórico de pedidos EDI', 'Expertis.Application.ERP.GestionEDI', 'Cyrinex.Expertis.Application.ERP.GestionEDI.CIHistPedProgEDI');
SELECT standin.seed_program('Utilidades', 'EDI', 'CIDETHPEDI', 'Detalle del histórico de pedido EDI', 'Expertis.Application.ERP.GestionEDI', 'Cyrinex.Expertis.Application.ERP.GestionEDI.CIDetalleHistPedProgEDI');
SELECT standin.seed_program('Utilidades', 'EDI', 'MFORMEDI', 'Formatos EDI', 'Expertis.Application.ERP.GestionEDI', 'Cyrinex.Expertis.Application.ERP.GestionEDI.MntoFormatosEDI');
SELECT standin.seed_program('Utilidades', 'EDI', 'PRINTAVEDI', 'Albaranes de venta EDI', 'Expertis.Application.ERP.GestionEDI', 'Cyrinex.Expertis.Application.ERP.GestionEDI.MntoPrintAVEDI');
SELECT standin.seed_program('Utilidades', 'EDI', 'PRINTFVEDI', 'Facturas de venta EDI', 'Expertis.Application.ERP.GestionEDI', 'Cyrinex.Expertis.Application.ERP.GestionEDI.MntoPrintFVEDI');
