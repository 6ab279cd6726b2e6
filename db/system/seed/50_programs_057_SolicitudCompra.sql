-- 057 SolicitudCompra: the purchase request screen and the request management query, under
-- Compras > Solicitudes. The request entities are 068's (50_programs_068_Compra.sql).
SELECT standin.seed_program('Compras', 'Solicitudes', 'MSOLCOMP', 'Solicitudes de Compra', 'Expertis.Application.ERP.SolicitudCompra',
                            'Cyrinex.Expertis.Application.ERP.SolicitudCompra.MntoSolicitudCompra');
SELECT standin.seed_program('Compras', 'Solicitudes', 'CIGESTSOL', 'Gestión de Solicitudes', 'Expertis.Application.ERP.SolicitudCompra',
                            'Cyrinex.Expertis.Application.ERP.SolicitudCompra.CIGestionDeSolicitud');
