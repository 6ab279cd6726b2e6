-- Entities of the business foundation (174 General, 077 Negocio) whose tables are in
-- db/app/schema/20_business_general.sql, 21_business_foundation.sql and 22_business_documents.sql:
-- one xTable row per table and one xEntity row per entity, naming the class and assembly that
-- BusinessHelper.CreateBusinessObject loads. The ids are derived from the names, so they stay the
-- same on every load.

CREATE TEMP TABLE business_entities (entidad varchar, tabla varchar, clase varchar, ensamblado varchar);
INSERT INTO business_entities (entidad, tabla, clase, ensamblado) VALUES
    ('AlbaranVentaAnalitica', 'tbAlbaranVentaAnalitica', 'Cyrinex.Expertis.Business.Negocio.AlbaranVentaAnalitica', 'Expertis.Business.Negocio'),
    ('AlbaranVentaCabecera', 'tbAlbaranVentaCabecera', 'Cyrinex.Expertis.Business.Negocio.AlbaranVentaCabecera', 'Expertis.Business.Negocio'),
    ('AlbaranVentaLinea', 'tbAlbaranVentaLinea', 'Cyrinex.Expertis.Business.Negocio.AlbaranVentaLinea', 'Expertis.Business.Negocio'),
    ('AlbaranVentaLote', 'tbAlbaranVentaLote', 'Cyrinex.Expertis.Business.Negocio.AlbaranVentaLote', 'Expertis.Business.Negocio'),
    ('AlbaranVentaRepresentante', 'tbAlbaranVentaRepresentante', 'Cyrinex.Expertis.Business.Negocio.AlbaranVentaRepresentante', 'Expertis.Business.Negocio'),
    ('Almacen', 'tbMaestroAlmacen', 'Cyrinex.Expertis.Business.Negocio.Almacen', 'Expertis.Business.Negocio'),
    ('Articulo', 'tbMaestroArticulo', 'Cyrinex.Expertis.Business.Negocio.Articulo', 'Expertis.Business.Negocio'),
    ('ArticuloAlmacen', 'tbArticuloAlmacen', 'Cyrinex.Expertis.Business.Negocio.ArticuloAlmacen', 'Expertis.Business.Negocio'),
    ('ArticuloCliente', 'tbArticuloCliente', 'Cyrinex.Expertis.Business.Negocio.ArticuloCliente', 'Expertis.Business.Negocio'),
    ('ArticuloEstructura', 'tbArticuloEstructura', 'Cyrinex.Expertis.Business.Negocio.ArticuloEstructura', 'Expertis.Business.Negocio'),
    ('ArticuloProveedor', 'tbArticuloProveedor', 'Cyrinex.Expertis.Business.Negocio.ArticuloProveedor', 'Expertis.Business.Negocio'),
    ('ArticuloProveedorLinea', 'tbArticuloProveedorLinea', 'Cyrinex.Expertis.Business.Negocio.ArticuloProveedorLinea', 'Expertis.Business.Negocio'),
    ('ArticuloUnidadAB', 'tbArticuloUnidadAB', 'Cyrinex.Expertis.Business.Negocio.ArticuloUnidadAB', 'Expertis.Business.Negocio'),
    ('CentroGestion', 'tbMaestroCentroGestion', 'Cyrinex.Expertis.Business.Negocio.CentroGestion', 'Expertis.Business.Negocio'),
    ('Cliente', 'tbMaestroCliente', 'Cyrinex.Expertis.Business.Negocio.Cliente', 'Expertis.Business.Negocio'),
    ('CondicionPago', 'tbMaestroCondicionPago', 'Cyrinex.Expertis.Business.Negocio.CondicionPago', 'Expertis.Business.Negocio'),
    ('Contador', 'tbMaestroContador', 'Cyrinex.Expertis.Business.General.Contador', 'Expertis.Business.General'),
    ('DiaPago', 'tbMaestroDiaPago', 'Cyrinex.Expertis.Business.Negocio.DiaPago', 'Expertis.Business.Negocio'),
    ('EntidadContador', 'tbEntidadContador', 'Cyrinex.Expertis.Business.Negocio.EntidadContador', 'Expertis.Business.Negocio'),
    ('FacturaCompraAnalitica', 'tbFacturaCompraAnalitica', 'Cyrinex.Expertis.Business.Negocio.FacturaCompraAnalitica', 'Expertis.Business.Negocio'),
    ('FacturaCompraCabecera', 'tbFacturaCompraCabecera', 'Cyrinex.Expertis.Business.Negocio.FacturaCompraCabecera', 'Expertis.Business.Negocio'),
    ('FacturaCompraImpuesto', 'tbFacturaCompraImpuesto', 'Cyrinex.Expertis.Business.Negocio.FacturaCompraImpuesto', 'Expertis.Business.Negocio'),
    ('FacturaCompraLinea', 'tbFacturaCompraLinea', 'Cyrinex.Expertis.Business.Negocio.FacturaCompraLinea', 'Expertis.Business.Negocio'),
    ('FacturaVentaAnalitica', 'tbFacturaVentaAnalitica', 'Cyrinex.Expertis.Business.Negocio.FacturaVentaAnalitica', 'Expertis.Business.Negocio'),
    ('FacturaVentaCabecera', 'tbFacturaVentaCabecera', 'Cyrinex.Expertis.Business.Negocio.FacturaVentaCabecera', 'Expertis.Business.Negocio'),
    ('FacturaVentaImpuesto', 'tbFacturaVentaImpuesto', 'Cyrinex.Expertis.Business.Negocio.FacturaVentaImpuesto', 'Expertis.Business.Negocio'),
    ('FacturaVentaLinea', 'tbFacturaVentaLinea', 'Cyrinex.Expertis.Business.Negocio.FacturaVentaLinea', 'Expertis.Business.Negocio'),
    ('FacturaVentaRepresentante', 'tbFacturaVentaRepresentante', 'Cyrinex.Expertis.Business.Negocio.FacturaVentaRepresentante', 'Expertis.Business.Negocio'),
    ('Moneda', 'tbMaestroMoneda', 'Cyrinex.Expertis.Business.General.Moneda', 'Expertis.Business.General'),
    ('Operario', 'tbMaestroOperario', 'Cyrinex.Expertis.Business.General.Operario', 'Expertis.Business.General'),
    ('Pais', 'tbMaestroPais', 'Cyrinex.Expertis.Business.General.Pais', 'Expertis.Business.General'),
    ('Parametro', 'tbParametro', 'Cyrinex.Expertis.Business.General.Parametro', 'Expertis.Business.General'),
    ('PedidoCompraAnalitica', 'tbPedidoCompraAnalitica', 'Cyrinex.Expertis.Business.Negocio.PedidoCompraAnalitica', 'Expertis.Business.Negocio'),
    ('PedidoCompraCabecera', 'tbPedidoCompraCabecera', 'Cyrinex.Expertis.Business.Negocio.PedidoCompraCabecera', 'Expertis.Business.Negocio'),
    ('PedidoCompraLinea', 'tbPedidoCompraLinea', 'Cyrinex.Expertis.Business.Negocio.PedidoCompraLinea', 'Expertis.Business.Negocio'),
    ('PedidoVentaAnalitica', 'tbPedidoVentaAnalitica', 'Cyrinex.Expertis.Business.Negocio.PedidoVentaAnalitica', 'Expertis.Business.Negocio'),
    ('PedidoVentaCabecera', 'tbPedidoVentaCabecera', 'Cyrinex.Expertis.Business.Negocio.PedidoVentaCabecera', 'Expertis.Business.Negocio'),
    ('PedidoVentaLinea', 'tbPedidoVentaLinea', 'Cyrinex.Expertis.Business.Negocio.PedidoVentaLinea', 'Expertis.Business.Negocio'),
    ('PedidoVentaRepresentante', 'tbPedidoVentaRepresentante', 'Cyrinex.Expertis.Business.Negocio.PedidoVentaRepresentante', 'Expertis.Business.Negocio'),
    ('Proveedor', 'tbMaestroProveedor', 'Cyrinex.Expertis.Business.Negocio.Proveedor', 'Expertis.Business.Negocio'),
    ('TipoIva', 'tbMaestroTipoIva', 'Cyrinex.Expertis.Business.Negocio.TipoIva', 'Expertis.Business.Negocio'),
    ('UdMedida', 'tbMaestroUdMedida', 'Cyrinex.Expertis.Business.Negocio.UdMedida', 'Expertis.Business.Negocio'),
    ('UnidadAB', 'tbUnidadAB', 'Cyrinex.Expertis.Business.Negocio.UnidadAB', 'Expertis.Business.Negocio'),
    ('UsuarioCentroGestion', 'tbUsuarioCentroGestion', 'Cyrinex.Expertis.Business.Negocio.UsuarioCentroGestion', 'Expertis.Business.Negocio');

INSERT INTO xtable (idtabla, tabla, comentario)
SELECT DISTINCT md5('xtable:' || b.tabla)::uuid, b.tabla, b.entidad
FROM business_entities b
WHERE NOT EXISTS (SELECT 1 FROM xtable t WHERE lower(t.tabla) = lower(b.tabla));

INSERT INTO xentity (identidad, tabla, entidad, clase, ensamblado, sentenciaselect, advancedsearchsql,
                     idprograma, publish, campodescripcion, advsearchautorefresh, logrequired, fedsearch)
SELECT md5('xentity:' || b.entidad)::uuid, b.tabla, b.entidad, b.clase, b.ensamblado || '.dll', NULL, NULL, NULL,
       false, NULL, false, false, false
FROM business_entities b
WHERE NOT EXISTS (SELECT 1 FROM xentity e WHERE lower(e.entidad) = lower(b.entidad));

DROP TABLE business_entities;
