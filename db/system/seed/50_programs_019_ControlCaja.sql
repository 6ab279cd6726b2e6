-- 019 ControlCaja: the till's screens under TPV. The aliases the screens open each other by (TPVGV:
-- the sales control; ALBTRANS, SOLTRANS: the transfer receipts and requests; TPVDESC: the till
-- working on its local database) are kept.
SELECT standin.seed_program('TPV', 'Ventas', 'TPV', 'Punto de venta', 'Expertis.Application.ERP.ControlCaja',
                            'Cyrinex.Expertis.Application.ERP.ControlCaja.MntoTPV');
SELECT standin.seed_program('TPV', 'Ventas', 'TPVDESC', 'Punto de venta desconectado', 'Expertis.Application.ERP.ControlCaja',
                            'Cyrinex.Expertis.Application.ERP.ControlCaja.MntoTPV');
SELECT standin.seed_program('TPV', 'Ventas', 'TPVPV', 'Pedidos de venta en caja', 'Expertis.Application.ERP.ControlCaja',
                            'Cyrinex.Expertis.Application.ERP.ControlCaja.MntoTPVPV');
SELECT standin.seed_program('TPV', 'Ventas', 'TPVGV', 'Control de ventas', 'Expertis.Application.ERP.ControlCaja',
                            'Cyrinex.Expertis.Application.ERP.ControlCaja.ControlVentas');
SELECT standin.seed_program('TPV', 'Caja', 'TPVARQUEO', 'Arqueo de caja', 'Expertis.Application.ERP.ControlCaja',
                            'Cyrinex.Expertis.Application.ERP.ControlCaja.CIArqueoCajaTPV');
SELECT standin.seed_program('TPV', 'Caja', 'TPVARQUEOV', 'Arqueo de caja por ventas', 'Expertis.Application.ERP.ControlCaja',
                            'Cyrinex.Expertis.Application.ERP.ControlCaja.CIArqueoCaja');
SELECT standin.seed_program('TPV', 'Caja', 'TPVCONTROL', 'Control de caja', 'Expertis.Application.ERP.ControlCaja',
                            'Cyrinex.Expertis.Application.ERP.ControlCaja.CIControlCaja');
SELECT standin.seed_program('TPV', 'Caja', 'TPVMONEDAS', 'Monedas y billetes', 'Expertis.Application.ERP.ControlCaja',
                            'Cyrinex.Expertis.Application.ERP.ControlCaja.MntoMonedasUnidades');
SELECT standin.seed_program('TPV', 'Caja', 'TPVRECURSOS', 'Plano de recursos', 'Expertis.Application.ERP.ControlCaja',
                            'Cyrinex.Expertis.Application.ERP.ControlCaja.DgrmRecursos');
SELECT standin.seed_program('TPV', 'Clientes', 'TPVTARJETAS', 'Tarjetas de fidelización', 'Expertis.Application.ERP.ControlCaja',
                            'Cyrinex.Expertis.Application.ERP.ControlCaja.MntoTarjetas');
SELECT standin.seed_program('TPV', 'Clientes', 'TPVPUNTOS', 'Puntos de fidelización', 'Expertis.Application.ERP.ControlCaja',
                            'Cyrinex.Expertis.Application.ERP.ControlCaja.CIPuntosFidelizacion');
SELECT standin.seed_program('TPV', 'Clientes', 'TPVTARIFAS', 'Consulta de tarifas', 'Expertis.Application.ERP.ControlCaja',
                            'Cyrinex.Expertis.Application.ERP.ControlCaja.CIConsultaTarifa');
SELECT standin.seed_program('TPV', 'Transferencias', 'SOLTRANS', 'Solicitudes de transferencia', 'Expertis.Application.ERP.ControlCaja',
                            'Cyrinex.Expertis.Application.ERP.ControlCaja.MntoSolicitudesTrans');
SELECT standin.seed_program('TPV', 'Transferencias', 'ALBTRANS', 'Recepción de transferencias', 'Expertis.Application.ERP.ControlCaja',
                            'Cyrinex.Expertis.Application.ERP.ControlCaja.MntoRecepcionesTrans');
SELECT standin.seed_program('TPV', 'Transferencias', 'TPVGENTRANS', 'Generar transferencias', 'Expertis.Application.ERP.ControlCaja',
                            'Cyrinex.Expertis.Application.ERP.ControlCaja.CIGenerarTransferencia');
SELECT standin.seed_program('TPV', 'Transferencias', 'TPVTRANSPEND', 'Transferencias pendientes', 'Expertis.Application.ERP.ControlCaja',
                            'Cyrinex.Expertis.Application.ERP.ControlCaja.CITransferenciasPendientes');
-- The cash control's movements grid names the cash journal by this entity.
SELECT standin.seed_entity('ControlCaja', 'tbDiarioCaja', 'Cyrinex.Expertis.Business.Financiero.DiarioCaja',
                           'Expertis.Business.Financiero', 'DescApunte', '{IDDiarioCaja}', '{FechaApunte,DescApunte,Importe}');
