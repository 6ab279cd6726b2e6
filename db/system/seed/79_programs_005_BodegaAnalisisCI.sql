-- 005 Bodega: the analyses' queries under Bodega > Análisis, and the enumerations their filters offer
-- (EsUltimoAnalisis: the last analysis of each deposit and article only, or all; enumDetalleEntradaUva:
-- the intakes by entry, by grower part or by vineyard).
SELECT standin.seed_program('Bodega', 'Análisis', 'BDGCIANALISISENTRADAUVA', 'Consulta de Análisis de Entradas de Uva', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgCIAnalisisEntradaUva');
SELECT standin.seed_program('Bodega', 'Análisis', 'BDGCIANALISISVINO', 'Consulta de Análisis de Vinos', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgCIAnalisisVino');
SELECT standin.seed_program('Bodega', 'Análisis', 'BDGCIANALISISVINODET', 'Análisis de Vinos por Variables', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgCIAnalisisVinoDetallada');
SELECT standin.seed_program('Bodega', 'Análisis', 'BDGCIANALISIVINODET', 'Análisis de Vinos Detallada', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgCIAnalisiVinoDetallada');
SELECT standin.seed_program('Bodega', 'Análisis', 'BDGCIRESULTANALISISFINCA', 'Resultados de Análisis de Fincas', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgCIResultAnalisisFinca');
SELECT standin.seed_program('Bodega', 'Análisis', 'BDGCIRESULTANALISISFINCADET', 'Análisis de Fincas Detallada', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgCIResultAnalisisFincaDetallada');
SELECT standin.seed_program('Bodega', 'Análisis', 'BDGCIANALISIENTRADAUVADET', 'Análisis de Entradas de Uva Detallada', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgCIAnalisiEntradaUvaDetallada');
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('EsUltimoAnalisis', 'No', 0), ('EsUltimoAnalisis', 'Si', 1),
       ('enumDetalleEntradaUva', 'PorEntrada', 0), ('enumDetalleEntradaUva', 'PartesCartillista', 1),
       ('enumDetalleEntradaUva', 'DeclaradoEnFinca', 2)
ON CONFLICT DO NOTHING;
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
SELECT e.nombenum, e.nombmiembro, 'a0000000-0000-0000-0000-000000000001', t.texto
  FROM (VALUES ('EsUltimoAnalisis', 'No', 'No'), ('EsUltimoAnalisis', 'Si', 'Sí'),
               ('enumDetalleEntradaUva', 'PorEntrada', 'Por Entrada'),
               ('enumDetalleEntradaUva', 'PartesCartillista', 'Partes de Cartillista'),
               ('enumDetalleEntradaUva', 'DeclaradoEnFinca', 'Declarado en Finca')) AS t (nombenum, nombmiembro, texto)
  JOIN xenumerate e ON e.nombenum = t.nombenum AND e.nombmiembro = t.nombmiembro
ON CONFLICT DO NOTHING;
