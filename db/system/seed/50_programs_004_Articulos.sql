-- 004 Articulos: the entities of its screens (077 Negocio) and its programs, under Maestros > Artículos.
-- The dialogs the screens open themselves (subfamilies, family discounts and accounts, characteristic
-- variables, label position, item copy, ...) have no program of their own.
SELECT standin.seed_entity('Estructura', 'tbEstructura', 'Cyrinex.Expertis.Business.Negocio.Estructura', 'Expertis.Business.Negocio', NULL, '{IDEstrComp}', '{IDArticulo,IDEstructura,IDComponente}');
SELECT standin.seed_entity('CfgMaestroFormula', 'tbCfgMaestroFormula', 'Cyrinex.Expertis.Business.Configurador.CfgMaestroFormula', 'Expertis.Business.Configurador', 'DescFormula', '{IDFormula}', '{DescFormula}');
SELECT standin.seed_entity('Familia', 'tbMaestroFamilia', 'Cyrinex.Expertis.Business.Negocio.Familia', 'Expertis.Business.Negocio', 'DescFamilia', '{IDTipo,IDFamilia}', '{DescFamilia}');
SELECT standin.seed_entity('Subfamilia', 'tbMaestroSubfamilia', 'Cyrinex.Expertis.Business.Negocio.Subfamilia', 'Expertis.Business.Negocio', 'DescSubfamilia', '{IDTipo,IDFamilia,IDSubfamilia}', '{DescSubfamilia}');
SELECT standin.seed_entity('FamiliaDescuentos', 'tbFamiliaDescuentos', 'Cyrinex.Expertis.Business.Negocio.FamiliaDescuentos', 'Expertis.Business.Negocio', NULL, '{IDTipo,IDFamilia}', '{Dto1,Dto2,Dto3}');
SELECT standin.seed_entity('ArticuloEstado', 'tbMaestroArticuloEstado', 'Cyrinex.Expertis.Business.Negocio.ArticuloEstado', 'Expertis.Business.Negocio', 'DescEstado', '{IDEstado}', '{DescEstado}');
SELECT standin.seed_entity('ArticuloCodigoBarras', 'tbArticuloCodigoBarras', 'Cyrinex.Expertis.Business.Negocio.ArticuloCodigoBarras', 'Expertis.Business.Negocio', NULL, '{IDArticulo,CodigoBarras}', '{}');
SELECT standin.seed_entity('ArticuloNivelRevision', 'tbArticuloNivelRevision', 'Cyrinex.Expertis.Business.Negocio.ArticuloNivelRevision', 'Expertis.Business.Negocio', 'Descripcion', '{IDArticulo,NivelRevision}', '{Descripcion}');
SELECT standin.seed_entity('CodificacionCabecera', 'tbCodificacionCabecera', 'Cyrinex.Expertis.Business.Negocio.CodificacionCabecera', 'Expertis.Business.Negocio', 'DescCodigo', '{IDCodigo}', '{DescCodigo}');
SELECT standin.seed_entity('CodificacionDetalle', 'tbCodificacionDetalle', 'Cyrinex.Expertis.Business.Negocio.CodificacionDetalle', 'Expertis.Business.Negocio', NULL, '{IDCodificacionDetalle}', '{IDCodigo,Orden}');
SELECT standin.seed_entity('Caracteristica', 'tbMaestroCaracteristica', 'Cyrinex.Expertis.Business.Negocio.Caracteristica', 'Expertis.Business.Negocio', 'DescCaracteristica', '{IDCaracteristica}', '{DescCaracteristica}');
SELECT standin.seed_entity('CaracteristicaValor', 'tbCaracteristicaValor', 'Cyrinex.Expertis.Business.Negocio.CaracteristicaValor', 'Expertis.Business.Negocio', 'DescValor', '{IDCaracteristica,Valor}', '{DescValor}');
SELECT standin.seed_entity('CaracteristicaVariable', 'tbCaracteristicaVariable', 'Cyrinex.Expertis.Business.Negocio.CaracteristicaVariable', 'Expertis.Business.Negocio', NULL, '{IDCaracteristica,IDVariable}', '{IDCaracteristicaVariable}');
SELECT standin.seed_entity('CaracteristicaAgrupacion', 'tbCaracteristicaAgrupacion', 'Cyrinex.Expertis.Business.Negocio.CaracteristicaAgrupacion', 'Expertis.Business.Negocio', 'DescAgrupacion', '{IdAgrupacion}', '{DescAgrupacion}');
SELECT standin.seed_entity('FamiliaCaracteristica', 'tbMaestroFamiliaCaracteristica', 'Cyrinex.Expertis.Business.Negocio.FamiliaCaracteristica', 'Expertis.Business.Negocio', NULL, '{IDTipo,IDFamilia,IDCaracteristica}', '{}');
SELECT standin.seed_entity('TipoEstructura', 'tbTipoEstructura', 'Cyrinex.Expertis.Business.Negocio.TipoEstructura', 'Expertis.Business.Negocio', 'DescTipoEstructura', '{IDTipoEstructura}', '{DescTipoEstructura}');
SELECT standin.seed_entity('CaracteristicaArticulo1', 'tbCaracteristicaArticulo1', 'Cyrinex.Expertis.Business.Negocio.CaracteristicaArticulo1', 'Expertis.Business.Negocio', 'DescCaracteristica1', '{IDCaracteristica1}', '{DescCaracteristica1}');
SELECT standin.seed_entity('CaracteristicaArticulo2', 'tbCaracteristicaArticulo2', 'Cyrinex.Expertis.Business.Negocio.CaracteristicaArticulo2', 'Expertis.Business.Negocio', 'DescCaracteristica2', '{IDCaracteristica2}', '{DescCaracteristica2}');
SELECT standin.seed_entity('CaracteristicaArticulo3', 'tbCaracteristicaArticulo3', 'Cyrinex.Expertis.Business.Negocio.CaracteristicaArticulo3', 'Expertis.Business.Negocio', 'DescCaracteristica3', '{IDCaracteristica3}', '{DescCaracteristica3}');
SELECT standin.seed_entity('CaracteristicaArticulo4', 'tbCaracteristicaArticulo4', 'Cyrinex.Expertis.Business.Negocio.CaracteristicaArticulo4', 'Expertis.Business.Negocio', 'DescCaracteristica4', '{IDCaracteristica4}', '{DescCaracteristica4}');
SELECT standin.seed_entity('CaracteristicaArticulo5', 'tbCaracteristicaArticulo5', 'Cyrinex.Expertis.Business.Negocio.CaracteristicaArticulo5', 'Expertis.Business.Negocio', 'DescCaracteristica5', '{IDCaracteristica5}', '{DescCaracteristica5}');
SELECT standin.seed_program('Maestros', 'Artículos', 'MTIPOART', 'Tipos de Artículo', 'Expertis.Application.ERP.Articulos',
                            'Cyrinex.Expertis.Application.ERP.Articulos.MntoTipoArticulos');
SELECT standin.seed_program('Maestros', 'Artículos', 'MARTESTADO', 'Estados de Artículo', 'Expertis.Application.ERP.Articulos',
                            'Cyrinex.Expertis.Application.ERP.Articulos.MntoArticuloEstado');
SELECT standin.seed_program('Maestros', 'Artículos', 'MARTCARACT', 'Características de Artículo', 'Expertis.Application.ERP.Articulos',
                            'Cyrinex.Expertis.Application.ERP.Articulos.MntoArticuloCaracteristicas');
SELECT standin.seed_program('Maestros', 'Artículos', 'MCARACTERISTICA', 'Características', 'Expertis.Application.ERP.Articulos',
                            'Cyrinex.Expertis.Application.ERP.Articulos.MntoCaracteristica');
SELECT standin.seed_program('Maestros', 'Artículos', 'MNTOCODART', 'Codificación de Artículos', 'Expertis.Application.ERP.Articulos',
                            'Cyrinex.Expertis.Application.ERP.Articulos.MntoArticuloCodificacion');
SELECT standin.seed_program('Maestros', 'Artículos', 'MTIPOESTRUCTURA', 'Tipos de Estructura', 'Expertis.Application.ERP.Articulos',
                            'Cyrinex.Expertis.Application.ERP.Articulos.MntoTipoEstructuras');
SELECT standin.seed_program('Maestros', 'Artículos', 'CIACTPRECIOSTD', 'Actualizar Precio Estándar', 'Expertis.Application.ERP.Articulos',
                            'Cyrinex.Expertis.Application.ERP.Articulos.CIActPrecioEstandar');
SELECT standin.seed_program('Maestros', 'Artículos', 'CIACTPRECIOCLTE', 'Actualizar Precios de Clientes', 'Expertis.Application.ERP.Articulos',
                            'Cyrinex.Expertis.Application.ERP.Articulos.CIActPrecioEstandarClte');
SELECT standin.seed_program('Maestros', 'Artículos', 'CIACTPRECIOPROV', 'Actualizar Precios de Proveedores', 'Expertis.Application.ERP.Articulos',
                            'Cyrinex.Expertis.Application.ERP.Articulos.CIActPrecioEstandarProv');
SELECT standin.seed_program('Maestros', 'Artículos', 'CIACTPLAZO', 'Actualizar Plazos', 'Expertis.Application.ERP.Articulos',
                            'Cyrinex.Expertis.Application.ERP.Articulos.CIActPlazo');
SELECT standin.seed_program('Maestros', 'Artículos', 'CIACTPUNTOPEDIDO', 'Actualizar Punto de Pedido', 'Expertis.Application.ERP.Articulos',
                            'Cyrinex.Expertis.Application.ERP.Articulos.CIActPuntoPedido');
SELECT standin.seed_program('Maestros', 'Artículos', 'CIACTLOTEMINIMO', 'Actualizar Lote Mínimo', 'Expertis.Application.ERP.Articulos',
                            'Cyrinex.Expertis.Application.ERP.Articulos.CIActLoteMinimo');
SELECT standin.seed_program('Maestros', 'Artículos', 'CIACTCOSTESTD', 'Actualizar Coste Estándar', 'Expertis.Application.ERP.Articulos',
                            'Cyrinex.Expertis.Application.ERP.Articulos.CIActualizarPrecioStd');
SELECT standin.seed_program('Maestros', 'Artículos', 'CIESTADOARTICULOS', 'Estado de Artículos', 'Expertis.Application.ERP.Articulos',
                            'Cyrinex.Expertis.Application.ERP.Articulos.CIEstadoArticulos');
SELECT standin.seed_program('Maestros', 'Artículos', 'CIETIQUETAS', 'Etiquetas de Artículos', 'Expertis.Application.ERP.Articulos',
                            'Cyrinex.Expertis.Application.ERP.Articulos.CIEtiquetas');

-- The operations of the update screens and the other enums their boxes list (EnumData), with their
-- Spanish texts.
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('enumPrecioEstandar', 'Nuevo_Precio', 0),
       ('enumPrecioEstandar', 'Incremento', 1),
       ('enumPrecioEstandar', 'Descuento', 2),
       ('enumPrecioClte', 'ValorAbs', 0),
       ('enumPrecioClte', 'Porcentaje_', 1),
       ('enumPrecioClte', 'Incremento', 2),
       ('enumPrecioClte', 'Decremento', 3),
       ('enumPrecioClte', 'DescuentoTarifa', 4),
       ('enumPrecioClte', 'DescuentoAdicional', 5),
       ('enumPrecioClte', 'DescuentoGnrtc', 6),
       ('enumPrecioClte', 'UltimaCompra', 7),
       ('enumPrecioClte', 'UltimaVenta', 8),
       ('enumPrecioProv', 'Manual', 0),
       ('enumPrecioProv', 'Porcentaje', 1),
       ('enumPrecioProv', 'PorcentajeIVA', 2),
       ('enumPrecioProv', 'PorcentajeYRedondeo', 3),
       ('enumPrecioProv', 'Descuento1', 4),
       ('enumPrecioProv', 'Descuento2', 5),
       ('enumPrecioProv', 'Descuento1y2y3', 6),
       ('enumPrecioProv', 'Formula1', 7),
       ('enumPrecioProv', 'Formula3', 8),
       ('enumPlazo', 'Normal', 0),
       ('enumPlazo', 'DiasCompra', 1),
       ('enumPlazo', 'DiasFabrica', 2),
       ('enumPlazo', 'DiasCalidad', 3),
       ('enumPuntoPedido', 'PorLinea', 0),
       ('enumPuntoPedido', 'Unico', 1),
       ('enumLoteMinimo', 'PorLinea', 0),
       ('enumLoteMinimo', 'Unico', 1),
       ('enumtaValoracion', 'taPrecioEstandar', 0),
       ('enumtaValoracion', 'taPrecioFIFOFecha', 1),
       ('enumtaValoracion', 'taPrecioFIFOMvto', 2),
       ('enumtaValoracion', 'taPrecioMedio', 3),
       ('enumtaValoracion', 'taPrecioUltCompra', 4),
       ('enumtaValoracionSalidas', 'taRecalcular', 1),
       ('enumtaValoracionSalidas', 'taMantenerPrecio', 2),
       ('enumTipoCaracteristica', 'Valor', 0),
       ('enumTipoCaracteristica', 'Formula', 1),
       ('enumTipoValor', 'Discreto', 0),
       ('enumTipoValor', 'Continuo', 1),
       ('enumTipoDato', 'Alfanumerico', 0),
       ('enumTipoDato', 'Numerico', 1),
       ('enumBoolean', 'NoInicializado', -1),
       ('enumBoolean', 'No', 0),
       ('enumBoolean', 'Si', 1)
ON CONFLICT DO NOTHING;
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
SELECT e.nombenum, e.nombmiembro, 'a0000000-0000-0000-0000-000000000001', t.texto
  FROM (VALUES ('enumPrecioEstandar', 'Nuevo_Precio', 'Nuevo Precio'),
               ('enumPrecioEstandar', 'Incremento', 'Incremento'),
               ('enumPrecioEstandar', 'Descuento', 'Descuento'),
               ('enumPrecioClte', 'ValorAbs', 'Valor Absoluto'),
               ('enumPrecioClte', 'Porcentaje_', 'Porcentaje sobre Precio Estándar'),
               ('enumPrecioClte', 'Incremento', 'Incremento'),
               ('enumPrecioClte', 'Decremento', 'Decremento'),
               ('enumPrecioClte', 'DescuentoTarifa', 'Descuento Tarifa'),
               ('enumPrecioClte', 'DescuentoAdicional', 'Descuento Adicional'),
               ('enumPrecioClte', 'DescuentoGnrtc', 'Descuento Genérico'),
               ('enumPrecioClte', 'UltimaCompra', 'Última Compra'),
               ('enumPrecioClte', 'UltimaVenta', 'Última Venta'),
               ('enumPrecioProv', 'Manual', 'Manual'),
               ('enumPrecioProv', 'Porcentaje', 'Porcentaje'),
               ('enumPrecioProv', 'PorcentajeIVA', 'Porcentaje con IVA'),
               ('enumPrecioProv', 'PorcentajeYRedondeo', 'Porcentaje y Redondeo'),
               ('enumPrecioProv', 'Descuento1', 'Descuento 1'),
               ('enumPrecioProv', 'Descuento2', 'Descuento 2'),
               ('enumPrecioProv', 'Descuento1y2y3', 'Descuentos 1, 2 y 3'),
               ('enumPrecioProv', 'Formula1', 'Precio Neto Descuento 1'),
               ('enumPrecioProv', 'Formula3', 'Precio Neto Descuentos 1, 2 y 3'),
               ('enumPlazo', 'Normal', 'Normal'),
               ('enumPlazo', 'DiasCompra', 'Días Compra'),
               ('enumPlazo', 'DiasFabrica', 'Días Fábrica'),
               ('enumPlazo', 'DiasCalidad', 'Días Calidad'),
               ('enumPuntoPedido', 'PorLinea', 'Por Línea'),
               ('enumPuntoPedido', 'Unico', 'Único'),
               ('enumLoteMinimo', 'PorLinea', 'Por Línea'),
               ('enumLoteMinimo', 'Unico', 'Único'),
               ('enumtaValoracion', 'taPrecioEstandar', 'Precio Estándar'),
               ('enumtaValoracion', 'taPrecioFIFOFecha', 'FIFO Fecha'),
               ('enumtaValoracion', 'taPrecioFIFOMvto', 'FIFO Movimiento'),
               ('enumtaValoracion', 'taPrecioMedio', 'Precio Medio'),
               ('enumtaValoracion', 'taPrecioUltCompra', 'Última Compra'),
               ('enumtaValoracionSalidas', 'taRecalcular', 'Recalcular'),
               ('enumtaValoracionSalidas', 'taMantenerPrecio', 'Mantener Precio'),
               ('enumTipoCaracteristica', 'Valor', 'Entrada'),
               ('enumTipoCaracteristica', 'Formula', 'Fórmula'),
               ('enumTipoValor', 'Discreto', 'Valores'),
               ('enumTipoValor', 'Continuo', 'Rango'),
               ('enumTipoDato', 'Alfanumerico', 'Alfanumérico'),
               ('enumTipoDato', 'Numerico', 'Numérico'),
               ('enumBoolean', 'NoInicializado', 'Indiferente'),
               ('enumBoolean', 'No', 'No'),
               ('enumBoolean', 'Si', 'Sí'))
       AS t (nombenum, nombmiembro, texto)
  JOIN xenumerate e ON e.nombenum = t.nombenum AND e.nombmiembro = t.nombmiembro
ON CONFLICT DO NOTHING;

-- The route screens of 004 (route types with their operations, the subcontracting price update) and
-- the entities of the route operations' parameters; the operation dialogs (internal, external,
-- parameters, trades, tools) open from the route grid and have no program of their own.
SELECT standin.seed_entity('RutaParametro', 'tbRutaParametro', 'Cyrinex.Expertis.Business.Negocio.RutaParametro', 'Expertis.Business.Negocio', 'DescParametro', '{ID}', '{IDRutaOp,IDParametro,DescParametro,Valor}');
SELECT standin.seed_entity('OperacionDetalle', 'tbOperacionDetalle', 'Cyrinex.Expertis.Business.Negocio.OperacionDetalle', 'Expertis.Business.Negocio', 'DescParametro', '{IDParametro}', '{IDOperacion,DescParametro,Valor}');
SELECT standin.seed_program('Maestros', 'Artículos', 'MTIPORUTA', 'Tipos de Ruta', 'Expertis.Application.ERP.Articulos',
                            'Cyrinex.Expertis.Application.ERP.Articulos.MntoTiposRuta');
SELECT standin.seed_program('Maestros', 'Artículos', 'CIACTPRECIOSUBC', 'Actualizar Precios de Subcontratación', 'Expertis.Application.ERP.Articulos',
                            'Cyrinex.Expertis.Application.ERP.Articulos.CIActPrecioEstandarSubcProv');
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('enumtrTipoOperacion', 'Interna', 0),
       ('enumtrTipoOperacion', 'Externa', 1),
       ('enumrControlProduccion', 'rNo', 0),
       ('enumrControlProduccion', 'rSi', 1),
       ('enumPrecioSubcProv', 'normal', 0),
       ('enumPrecioSubcProv', 'actJanto', 1),
       ('enumPrecioSubcProv', 'contable', 2),
       ('enumorTiempo', 'ortDias', 0),
       ('enumorTiempo', 'ortHoras', 1),
       ('enumorTiempo', 'ortMinutos', 2),
       ('enumorTiempo', 'ortSegundos', 3)
ON CONFLICT DO NOTHING;
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
SELECT e.nombenum, e.nombmiembro, 'a0000000-0000-0000-0000-000000000001', t.texto
  FROM (VALUES ('enumtrTipoOperacion', 'Interna', 'Interna'),
               ('enumtrTipoOperacion', 'Externa', 'Externa'),
               ('enumrControlProduccion', 'rNo', 'No'),
               ('enumrControlProduccion', 'rSi', 'Sí'),
               ('enumPrecioSubcProv', 'normal', 'Porcentaje'),
               ('enumPrecioSubcProv', 'actJanto', 'Nuevo Precio por Línea'),
               ('enumPrecioSubcProv', 'contable', 'Cuenta Contable'),
               ('enumorTiempo', 'ortDias', 'Días'),
               ('enumorTiempo', 'ortHoras', 'Horas'),
               ('enumorTiempo', 'ortMinutos', 'Minutos'),
               ('enumorTiempo', 'ortSegundos', 'Segundos'))
       AS t (nombenum, nombmiembro, texto)
  JOIN xenumerate e ON e.nombenum = t.nombenum AND e.nombmiembro = t.nombmiembro
ON CONFLICT DO NOTHING;
