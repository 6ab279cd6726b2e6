-- 194 ProgramaCompra: the purchase programmes, their lines and the history of their changes (077
-- Negocio), the programmes screen, the confirmation of their lines into purchase orders and the
-- history query, under Compras > Programas.
SELECT standin.seed_entity('ProgramaCompraCabecera', 'tbProgramaCompraCabecera', 'Cyrinex.Expertis.Business.Negocio.ProgramaCompraCabecera',
                           'Expertis.Business.Negocio', 'IDProveedor', '{IDPrograma}', '{IDPrograma,IDProveedor}');
SELECT standin.seed_entity('ProgramaCompraLinea', 'tbProgramaCompraLinea', 'Cyrinex.Expertis.Business.Negocio.ProgramaCompraLinea',
                           'Expertis.Business.Negocio', 'DescArticulo', '{IDLineaPrograma}', '{IDPrograma,IDArticulo,DescArticulo}');
SELECT standin.seed_entity('HistProgramaCompra', 'tbHistProgramaCompra', 'Cyrinex.Expertis.Business.Negocio.HistProgramaCompra',
                           'Expertis.Business.Negocio', NULL, '{IDHistProg}', '{IDLineaPrograma,UsuarioAudi}');
SELECT standin.seed_program('Compras', 'Programas', 'MNTPROGCOMP', 'Programas de Compra', 'Expertis.Application.ERP.ProgramaCompra',
                            'Cyrinex.Expertis.Application.ERP.ProgramaCompra.MntoProgramaCompra');
SELECT standin.seed_program('Compras', 'Programas', 'CICONFPROGC', 'Confirmación de Programas de Compra', 'Expertis.Application.ERP.ProgramaCompra',
                            'Cyrinex.Expertis.Application.ERP.ProgramaCompra.CIConfProgramaCompra');
SELECT standin.seed_program('Compras', 'Programas', 'MHISTPROGC', 'Histórico de Programas de Compra', 'Expertis.Application.ERP.ProgramaCompra',
                            'Cyrinex.Expertis.Application.ERP.ProgramaCompra.MntoHistProg');
-- The suppliers' addresses (077 ProveedorDireccion), the order address a programme or an order takes.
SELECT standin.seed_entity('ProveedorDireccion', 'tbProveedorDireccion', 'Cyrinex.Expertis.Business.Negocio.ProveedorDireccion',
                           'Expertis.Business.Negocio', 'RazonSocial', '{IDDireccion}', '{IDProveedor,RazonSocial,Direccion,Poblacion}');

-- The type of a purchase line (097 enumaclTipoLineaAlbaran), shown in the programme's lines.
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('enumaclTipoLineaAlbaran', 'aclNormal', 0), ('enumaclTipoLineaAlbaran', 'aclKit', 1), ('enumaclTipoLineaAlbaran', 'aclComponente', 2),
       ('enumaclTipoLineaAlbaran', 'aclSubcontratacion', 3), ('enumaclTipoLineaAlbaran', 'aclRealquiler', 4)
ON CONFLICT DO NOTHING;
