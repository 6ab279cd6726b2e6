-- 208 EDI: the business objects of the EDI orders read, their formats, versions, payment forms,
-- states, errors and history.
SELECT standin.seed_entity('EDIPedidoVentaCabecera', 'tbEDIPedidoVentaCabecera', 'Cyrinex.Expertis.Business.EDI.EDIPedidoVentaCabecera', 'Expertis.Business.EDI', 'PedidoCliente', '{IDPedidoEDI}', '{PedidoCliente}');
SELECT standin.seed_entity('EDIPedidoVentaLinea', 'tbEDIPedidoVentaLinea', 'Cyrinex.Expertis.Business.EDI.EDIPedidoVentaLinea', 'Expertis.Business.EDI', NULL, '{IDLineaPedido}', '{IDPedidoEDI}');
SELECT standin.seed_entity('EDIFormatoLineas', 'tbEDIFormatoLineas', 'Cyrinex.Expertis.Business.EDI.EDIFormatoLineas', 'Expertis.Business.EDI', 'DescEDIFormato', '{IDEDIFormato,Entidad}', '{DescEDIFormato}');
SELECT standin.seed_entity('EDIVersiones', 'tbMaestroVersionEDI', 'Cyrinex.Expertis.Business.EDI.EDIVersiones', 'Expertis.Business.EDI', 'DescVersion', '{IDVersion}', '{DescVersion}');
SELECT standin.seed_entity('EDIFormaPago', 'tbEDIFormaPago', 'Cyrinex.Expertis.Business.EDI.EDIFormaPago', 'Expertis.Business.EDI', 'FormaPagoEDI', '{IDFormaPago}', '{FormaPagoEDI}');
SELECT standin.seed_entity('EDIEstado', 'tbEDIEstado', 'Cyrinex.Expertis.Business.EDI.EDIEstado', 'Expertis.Business.EDI', 'DescEstado', '{IDEstado}', '{DescEstado}');
SELECT standin.seed_entity('EDIError', 'tbEDIError', 'Cyrinex.Expertis.Business.EDI.EDIError', 'Expertis.Business.EDI', 'DescError', '{IDError}', '{DescError}');
SELECT standin.seed_entity('EDIHistoricoCabecera', 'tbEDIHistoricoCabecera', 'Cyrinex.Expertis.Business.EDI.EDIHistoricoCabecera', 'Expertis.Business.EDI', 'PedidoCliente', '{IDHistorico}', '{IDPedidoEDI,PedidoCliente}');
SELECT standin.seed_entity('EDIHistoricoLinea', 'tbEDIHistoricoLinea', 'Cyrinex.Expertis.Business.EDI.EDIHistoricoLinea', 'Expertis.Business.EDI', NULL, '{IDHistoricoLinea}', '{IDPedidoEDI}');
SELECT standin.seed_entity('EDIHistoricoPrograma', 'tbEDIHistoricoPrograma', 'Cyrinex.Expertis.Business.EDI.EDIHistoricoPrograma', 'Expertis.Business.EDI', NULL, '{IDHistoricoPrograma}', '{IDPedidoEDI,IDPrograma}');
SELECT standin.seed_entity('EDIHistoricoPedido', 'tbEDIHistoricoPedido', 'Cyrinex.Expertis.Business.EDI.EDIHistoricoPedido', 'Expertis.Business.EDI', NULL, '{IDHistoricoPedido}', '{IDPedidoEDI,IDPedido}');
