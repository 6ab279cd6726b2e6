-- 058 Subcontratacion: sending work orders' external operations to their subcontractors, the
-- subcontracting purchase order lines and an operation's follow-up (opened from the work order's
-- operations with its operation; SEGSUB), under Producción > Subcontratación.
SELECT standin.seed_program('Producción', 'Subcontratación', 'ENVIOSUB', 'Envío a Subcontratación', 'Expertis.Application.ERP.Subcontratacion', 'Cyrinex.Expertis.Application.ERP.Subcontratacion.EnvioASubContratacion');
SELECT standin.seed_program('Producción', 'Subcontratación', 'CISUBCONTRATACION', 'Pedidos de Subcontratación', 'Expertis.Application.ERP.Subcontratacion', 'Cyrinex.Expertis.Application.ERP.Subcontratacion.CISubcontratacion');
SELECT standin.seed_program('Producción', 'Subcontratación', 'SEGSUB', 'Seguimiento de Subcontratación', 'Expertis.Application.ERP.Subcontratacion', 'Cyrinex.Expertis.Application.ERP.Subcontratacion.Seguimiento');
