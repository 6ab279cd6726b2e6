-- 068 Compra: the entities of the purchasing business part (requests, offers, contracts, purchase
-- types, articles' specification templates), whose tables are in db/app/schema/50_068_Compra.sql.
SELECT standin.seed_entity('TipoCompra', 'tbMaestroTipoCompra', 'Cyrinex.Expertis.Business.Compra.TipoCompra',
                           'Expertis.Business.Compra', 'DescTipoCompra', '{IDTipoCompra}', '{DescTipoCompra}');
SELECT standin.seed_entity('SolicitudCompraCabecera', 'tbSolicitudCompraCabecera', 'Cyrinex.Expertis.Business.Compra.SolicitudCompraCabecera',
                           'Expertis.Business.Compra', 'DescSolicitud', '{IDSolicitud}', '{DescSolicitud,FechaSolicitud,IDOperario}');
SELECT standin.seed_entity('SolicitudCompraLinea', 'tbSolicitudCompraLinea', 'Cyrinex.Expertis.Business.Compra.SolicitudCompraLinea',
                           'Expertis.Business.Compra', 'DescArticulo', '{IDLineaSolicitud}', '{IDSolicitud,IDArticulo,DescArticulo}');
SELECT standin.seed_entity('SolicitudEspecificacion', 'tbSolicitudEspecificacion', 'Cyrinex.Expertis.Business.Compra.SolicitudEspecificacion',
                           'Expertis.Business.Compra', 'DescEspecificacion', '{IDLineaEspecificacion}', '{IDLineaSolicitud,DescEspecificacion,Valor}');
SELECT standin.seed_entity('OfertaCabecera', 'tbOfertaCabecera', 'Cyrinex.Expertis.Business.Compra.OfertaCabecera',
                           'Expertis.Business.Compra', 'DescOferta', '{IDOferta}', '{DescOferta,FechaOferta,IDArticulo}');
SELECT standin.seed_entity('OfertaLinea', 'tbOfertaLinea', 'Cyrinex.Expertis.Business.Compra.OfertaLinea',
                           'Expertis.Business.Compra', 'DescProveedor', '{IDLineaOferta}', '{IDOferta,IDProveedor,DescProveedor}');
SELECT standin.seed_entity('OfertaEspecificacion', 'tbOfertaEspecificacion', 'Cyrinex.Expertis.Business.Compra.OfertaEspecificacion',
                           'Expertis.Business.Compra', 'DescEspecificacion', '{IDLineaOferta}', '{IDOferta,DescEspecificacion,Valor}');
SELECT standin.seed_entity('Plantilla', 'tbPlantilla', 'Cyrinex.Expertis.Business.Compra.Plantilla',
                           'Expertis.Business.Compra', 'Descripcion', '{IDPlantilla}', '{IDArticulo,Descripcion}');
SELECT standin.seed_entity('ContratoCabecera', 'tbContratoCabecera', 'Cyrinex.Expertis.Business.Compra.ContratoCabecera',
                           'Expertis.Business.Compra', 'DescContrato', '{IDContrato}', '{DescContrato,FechaContrato,IDProveedor}');
SELECT standin.seed_entity('ContratoLinea', 'tbContratoLinea', 'Cyrinex.Expertis.Business.Compra.ContratoLinea',
                           'Expertis.Business.Compra', 'DescArticulo', '{IDLineaContrato}', '{IDContrato,IDArticulo,DescArticulo}');
