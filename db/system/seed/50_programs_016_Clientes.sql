-- 016 Clientes: the customers' details and masters (077 Negocio) and the customer screens under
-- Maestros > Clientes (MCLIENTE, CONSCOMER and MNTOCLTDIS are the aliases other screens open them by).
SELECT standin.seed_entity('TipoCliente', 'tbMaestroTipoCliente', 'Cyrinex.Expertis.Business.Negocio.TipoCliente',
                           'Expertis.Business.Negocio', 'DescTipoCliente', '{IDTipoCliente}', '{DescTipoCliente}');
SELECT standin.seed_entity('ClienteObservacion', 'tbClienteObservacion', 'Cyrinex.Expertis.Business.Negocio.ClienteObservacion',
                           'Expertis.Business.Negocio', NULL, '{IDLineaObservacion}', '{IDCliente,Entidad,IDObservacion}');
SELECT standin.seed_entity('ClientePromocion', 'tbClientePromocion', 'Cyrinex.Expertis.Business.Negocio.ClientePromocion',
                           'Expertis.Business.Negocio', NULL, '{IDClientePromocion}', '{IDCliente,IDPromocion}');
SELECT standin.seed_entity('ClienteVacaciones', 'tbClienteVacaciones', 'Cyrinex.Expertis.Business.Negocio.ClienteVacaciones',
                           'Expertis.Business.Negocio', NULL, '{IDClienteVacaciones}', '{IDCliente,FechaDesde,FechaHasta}');
SELECT standin.seed_entity('ClienteDistribuidor', 'tbClienteDistribuidor', 'Cyrinex.Expertis.Business.Negocio.ClienteDistribuidor',
                           'Expertis.Business.Negocio', NULL, '{IDCliente,IDClienteDistribuidor}', '{IDCliente,IDClienteDistribuidor}');
SELECT standin.seed_entity('HistoricoPreciosCliente', 'tbHistoricoPreciosCliente', 'Cyrinex.Expertis.Business.Negocio.HistoricoPreciosCliente',
                           'Expertis.Business.Negocio', NULL, '{IDHistorico}', '{IDCliente,IDArticulo,FechaCambio,Precio}');
SELECT standin.seed_entity('HistoricoPreciosClienteQDesde', 'tbHistoricoPreciosClienteQDesde', 'Cyrinex.Expertis.Business.Negocio.HistoricoPreciosClienteQDesde',
                           'Expertis.Business.Negocio', NULL, '{IDHistorico}', '{IDCliente,IDArticulo,QDesde,FechaCambio,Precio}');
SELECT standin.seed_entity('PromocionCabecera', 'tbPromocionCabecera', 'Cyrinex.Expertis.Business.Negocio.PromocionCabecera',
                           'Expertis.Business.Negocio', 'DescPromocion', '{IDPromocion}', '{DescPromocion,FechaDesde,FechaHasta}');
SELECT standin.seed_entity('Idioma', 'tbMaestroIdioma', 'Cyrinex.Expertis.Business.Negocio.Idioma',
                           'Expertis.Business.Negocio', 'DescIdioma', '{IDIdioma}', '{DescIdioma}');
SELECT standin.seed_entity('ModoTrasporte', 'tbMaestroModoTrasporte', 'Cyrinex.Expertis.Business.Negocio.ModoTrasporte',
                           'Expertis.Business.Negocio', 'DescModoTransporte', '{IDModoTransporte}', '{DescModoTransporte}');
SELECT standin.seed_entity('TipoEtiqueta', 'tbMaestroTipoEtiqueta', 'Cyrinex.Expertis.Business.Negocio.TipoEtiqueta',
                           'Expertis.Business.Negocio', 'DescTipoEtiqueta', '{IDTipoEtiqueta}', '{DescTipoEtiqueta}');
SELECT standin.seed_entity('Mercado', 'tbMaestroMercado', 'Cyrinex.Expertis.Business.Negocio.Mercado',
                           'Expertis.Business.Negocio', 'DescMercado', '{IDMercado}', '{DescMercado}');
SELECT standin.seed_entity('FormaPago', 'tbMaestroFormaPago', 'Cyrinex.Expertis.Business.Negocio.FormaPago',
                           'Expertis.Business.Negocio', 'DescFormaPago', '{IDFormaPago}', '{DescFormaPago}');
SELECT standin.seed_entity('CondicionEnvio', 'tbMaestroCondicionEnvio', 'Cyrinex.Expertis.Business.Negocio.CondicionEnvio',
                           'Expertis.Business.Negocio', 'DescCondicionEnvio', '{IDCondicionEnvio}', '{DescCondicionEnvio}');
-- The EDI formats' class is 208 EDI's; the customer's search only reads them.
SELECT standin.seed_entity('EDIFormato', 'tbEDIFormato', 'Cyrinex.Expertis.Business.EDI.EDIFormato',
                           'Expertis.Business.EDI', 'DescEDIFormato', '{IDEDIFormato}', '{DescEDIFormato}');

SELECT standin.seed_program('Maestros', 'Clientes', 'MCLIENTE', 'Clientes', 'Expertis.Application.ERP.Clientes',
                            'Cyrinex.Expertis.Application.ERP.Clientes.MntoClientes');
SELECT standin.seed_program('Maestros', 'Clientes', 'MTIPOCLIENTE', 'Tipos de cliente', 'Expertis.Application.ERP.Clientes',
                            'Cyrinex.Expertis.Application.ERP.Clientes.MntoTiposCliente');
SELECT standin.seed_program('Maestros', 'Clientes', 'MNTOCLTDIS', 'Distribuidores de clientes', 'Expertis.Application.ERP.Clientes',
                            'Cyrinex.Expertis.Application.ERP.Clientes.MntoClienteDistribuidor');
SELECT standin.seed_program('Maestros', 'Clientes', 'CONSCOMER', 'Consulta comercial de clientes', 'Expertis.Application.ERP.Clientes',
                            'Cyrinex.Expertis.Application.ERP.Clientes.CIComercial');
SELECT standin.seed_program('Maestros', 'Clientes', 'CICLIBLOQ', 'Clientes bloqueados y riesgo', 'Expertis.Application.ERP.Clientes',
                            'Cyrinex.Expertis.Application.ERP.Clientes.CIClientesBloqueados');
SELECT standin.seed_program('Maestros', 'Clientes', 'CIACTFACTELEC', 'Permisos de factura electrónica', 'Expertis.Application.ERP.Clientes',
                            'Cyrinex.Expertis.Application.ERP.Clientes.CIActFactElecClientes');

-- What a customer accepts of the electronic invoice (097 enumPermisoFactElec).
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('enumPermisoFactElec', 'PermisoNinguno', 0), ('enumPermisoFactElec', 'PermisoPDF', 1),
       ('enumPermisoFactElec', 'PermisoFacturae', 2), ('enumPermisoFactElec', 'PermisoAmbos', 3)
ON CONFLICT DO NOTHING;
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
SELECT e.nombenum, e.nombmiembro, 'a0000000-0000-0000-0000-000000000001', t.texto
  FROM (VALUES ('enumPermisoFactElec', 'PermisoNinguno', 'Ningún permiso'), ('enumPermisoFactElec', 'PermisoPDF', 'Generar PDF'),
               ('enumPermisoFactElec', 'PermisoFacturae', 'Generar Facturae'), ('enumPermisoFactElec', 'PermisoAmbos', 'Ambos ficheros')) AS t (nombenum, nombmiembro, texto)
  JOIN xenumerate e ON e.nombenum = t.nombenum AND e.nombmiembro = t.nombmiembro
ON CONFLICT DO NOTHING;
