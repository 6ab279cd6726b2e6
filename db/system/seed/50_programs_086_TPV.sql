-- 086 TPV: the point of sale's business objects (its screens are in 019 ControlCaja).
SELECT standin.seed_entity('AlbaranVentaFormaPago', 'tbAlbaranVentaFormaPago', 'Cyrinex.Expertis.Business.TPV.AlbaranVentaFormaPago',
                           'Expertis.Business.TPV', NULL, '{IDAlbVentaFormaPago}', '{IDAlbaran,IDFormaPago,Importe}');
SELECT standin.seed_entity('TPVCaja', 'tbTPVCaja', 'Cyrinex.Expertis.Business.TPV.TPVCaja',
                           'Expertis.Business.TPV', NULL, '{ID}', '{IDTPV,Fecha}');
SELECT standin.seed_entity('TPVCajaMoneda', 'tbTPVCajaMoneda', 'Cyrinex.Expertis.Business.TPV.TPVCajaMoneda',
                           'Expertis.Business.TPV', NULL, '{IDTPVCajaMoneda}', '{ID,IDMonedaUnidad}');
SELECT standin.seed_entity('MonedasUnidades', 'tbMonedasUnidades', 'Cyrinex.Expertis.Business.TPV.MonedasUnidades',
                           'Expertis.Business.TPV', 'DescUnidad', '{IDMonedaUnidad}', '{IDMoneda,DescUnidad}');
SELECT standin.seed_entity('TPVVale', 'tbTPVVale', 'Cyrinex.Expertis.Business.TPV.TPVVale',
                           'Expertis.Business.TPV', NULL, '{IDVale,IDAlbaran}', '{Importe,FechaCaducidad}');
SELECT standin.seed_entity('TarjetaFidelizacion', 'tbTarjetaFidelizacion', 'Cyrinex.Expertis.Business.TPV.TarjetaFidelizacion',
                           'Expertis.Business.TPV', NULL, '{IDTarjetaFidelizacion}', '{IDCliente}');
SELECT standin.seed_entity('PCCentroGestionFormaPago', 'tbPCCentroGestionFormaPago', 'Cyrinex.Expertis.Business.TPV.PCCentroGestionFormaPago',
                           'Expertis.Business.TPV', NULL, '{IDCentroGestion,IDMaquina,IDFormaPago}');
SELECT standin.seed_entity('TPVRecurso', 'tbMaestroTPVRecurso', 'Cyrinex.Expertis.Business.TPV.TPVRecurso',
                           'Expertis.Business.TPV', 'DescRecurso', '{IDRecurso}', '{DescRecurso}');
SELECT standin.seed_entity('SolicitudTransferenciaCabecera', 'tbSolicitudTransferenciaCabecera', 'Cyrinex.Expertis.Business.TPV.SolicitudTransferenciaCabecera',
                           'Expertis.Business.TPV', NULL, '{IDSolicitud}', '{NSolicitud}');
SELECT standin.seed_entity('SolicitudTransferenciaLinea', 'tbSolicitudTransferenciaLinea', 'Cyrinex.Expertis.Business.TPV.SolicitudTransferenciaLinea',
                           'Expertis.Business.TPV', NULL, '{IdSolicitudLinea}', '{IDSolicitud,IDArticulo}');
SELECT standin.seed_entity('RecepcionTransferenciaCabecera', 'tbAlbaranTransferenciaCabecera', 'Cyrinex.Expertis.Business.TPV.RecepcionTransferenciaCabecera',
                           'Expertis.Business.TPV', NULL, '{IDAlbaranTransferencia}', '{NAlbaranTransferencia}');
SELECT standin.seed_entity('RecepcionTransferenciaLinea', 'tbAlbaranTransferenciaLinea', 'Cyrinex.Expertis.Business.TPV.RecepcionTransferenciaLinea',
                           'Expertis.Business.TPV', NULL, '{IDAlbaranTransferenciaLinea}', '{IdAlbaranTransferencia,IDArticulo}');
