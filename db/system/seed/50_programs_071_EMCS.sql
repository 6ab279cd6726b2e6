-- 071 EMCS: the entities of its business objects (the DAA header, which the delivery notes'
-- carrier note (002) and the DAA selection (CommonClasses frmSelectDaa) also search by its
-- number, its lines, transport units, documents, packages and wine operations, the control
-- records of the messages, the inbox of the agency's messages and the EMCS code lists).
SELECT standin.seed_entity('BdgDAACabecera', 'tbDaaCabecera', 'Cyrinex.Expertis.Business.EMCS.BdgDAACabecera', 'Expertis.Business.EMCS', 'NDaa', '{IDDaa}', '{NDaa}');
SELECT standin.seed_entity('BdgDAALinea', 'tbDaaLinea', 'Cyrinex.Expertis.Business.EMCS.BdgDAALinea', 'Expertis.Business.EMCS', 'Descripcion', '{IDDaaLinea}', '{}');
SELECT standin.seed_entity('BdgDAADetalleTransporte', 'tbDaaDetalleTransporte', 'Cyrinex.Expertis.Business.EMCS.BdgDAADetalleTransporte', 'Expertis.Business.EMCS', NULL, '{IDDaaDetalleTransporte}', '{}');
SELECT standin.seed_entity('BdgDAADetalleDocumento', 'tbDaaDetalleDocumento', 'Cyrinex.Expertis.Business.EMCS.BdgDAADetalleDocumento', 'Expertis.Business.EMCS', 'Descripcion', '{IDDaaDetalleDocumento}', '{}');
SELECT standin.seed_entity('BdgDAALineaPaquete', 'tbDaaLineaPaquete', 'Cyrinex.Expertis.Business.EMCS.BdgDAALineaPaquete', 'Expertis.Business.EMCS', NULL, '{IDDaaLineaPaquete}', '{}');
SELECT standin.seed_entity('BdgDAALineaOperacion', 'tbDaaLineaOperacion', 'Cyrinex.Expertis.Business.EMCS.BdgDAALineaOperacion', 'Expertis.Business.EMCS', NULL, '{IDDaaLineaOperacion}', '{}');
SELECT standin.seed_entity('BdgDAAControlEMCS', 'tbDaaControlEMCS', 'Cyrinex.Expertis.Business.EMCS.BdgDAAControlEMCS', 'Expertis.Business.EMCS', 'DescError', '{IDDaaControl}', '{}');
SELECT standin.seed_entity('EMCSBandejaEntrada', 'tbEMCSBandejaEntrada', 'Cyrinex.Expertis.Business.EMCS.EMCSBandejaEntrada', 'Expertis.Business.EMCS', 'Clave', '{IDEMCSBandejaEntrada}', '{}');
SELECT standin.seed_entity('EMCSCodigos', 'tbEMCSCodigos', 'Cyrinex.Expertis.Business.EMCS.EMCSCodigos', 'Expertis.Business.EMCS', 'DescCodigo', '{IDCodigo,TipoCodigo}', '{IDCodigo,DescCodigo}');
