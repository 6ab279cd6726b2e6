-- 007 BodegaCampo: the grouped work reports' entities (064 ObraParteAgrupado and its lines), the crews,
-- the report's states and the crew hours' factor, and its screen under Bodega > Campo.
SELECT standin.seed_entity('ObraParteAgrupado', 'tbBdgObraParteAgrupado', 'Cyrinex.Expertis.Business.Bodega.ObraParteAgrupado', 'Expertis.Business.Bodega', 'NParteAgrupado', '{IDParteAgrupado}', '{NParteAgrupado}');
SELECT standin.seed_entity('ObraParteAgrupadoLinea', 'tbBdgObraParteAgrupadoLinea', 'Cyrinex.Expertis.Business.Bodega.ObraParteAgrupadoLinea', 'Expertis.Business.Bodega', NULL, '{IDParteAgrupadoLinea}', '{}');
SELECT standin.seed_entity('ObraParteAgrupadoObservatorio', 'tbBdgObraParteAgrupadoObservatorio', 'Cyrinex.Expertis.Business.Bodega.ObraParteAgrupadoObservatorio', 'Expertis.Business.Bodega', NULL, '{IDParteAgrupadoObservatorio}', '{}');
SELECT standin.seed_entity('ObraParteAgrupadoMaterial', 'tbBdgObraParteAgrupadoMaterial', 'Cyrinex.Expertis.Business.Bodega.ObraParteAgrupadoMaterial', 'Expertis.Business.Bodega', NULL, '{IDParteAgrupadoMat}', '{}');
SELECT standin.seed_entity('ObraParteAgrupadoMaterialLote', 'tbBdgObraParteAgrupadoMaterialLote', 'Cyrinex.Expertis.Business.Bodega.ObraParteAgrupadoMaterialLote', 'Expertis.Business.Bodega', NULL, '{IDParteAgrupadoMatLote}', '{}');
SELECT standin.seed_entity('ObraParteAgrupadoMod', 'tbBdgObraParteAgrupadoMod', 'Cyrinex.Expertis.Business.Bodega.ObraParteAgrupadoMod', 'Expertis.Business.Bodega', NULL, '{IDParteAgrupadoMod}', '{}');
SELECT standin.seed_entity('ObraParteAgrupadoCentro', 'tbBdgObraParteAgrupadoCentro', 'Cyrinex.Expertis.Business.Bodega.ObraParteAgrupadoCentro', 'Expertis.Business.Bodega', NULL, '{IDParteAgrupadoCentro}', '{}');
SELECT standin.seed_entity('ObraParteAgrupadoVarios', 'tbBdgObraParteAgrupadoVarios', 'Cyrinex.Expertis.Business.Bodega.ObraParteAgrupadoVarios', 'Expertis.Business.Bodega', NULL, '{IDParteAgrupadoVarios}', '{}');
SELECT standin.seed_entity('Grupo', 'tbMaestroGrupoOperario', 'Cyrinex.Expertis.Business.Bodega.GrupoOperario', 'Expertis.Business.Bodega', 'DescGrupo', '{IDGrupo}', '{DescGrupo}');
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('enumBdgEstadoParteAgrupado', 'Pendiente', 0), ('enumBdgEstadoParteAgrupado', 'Generado', 1),
       ('enumFactor', 'PorOperario', 0), ('enumFactor', 'Total', 1)
ON CONFLICT DO NOTHING;
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
SELECT e.nombenum, e.nombmiembro, 'a0000000-0000-0000-0000-000000000001', t.texto
  FROM (VALUES ('enumBdgEstadoParteAgrupado', 'Pendiente', 'Pendiente'), ('enumBdgEstadoParteAgrupado', 'Generado', 'Generado'),
               ('enumFactor', 'PorOperario', 'Por operario'), ('enumFactor', 'Total', 'Total a repartir')) AS t (nombenum, nombmiembro, texto)
  JOIN xenumerate e ON e.nombenum = t.nombenum AND e.nombmiembro = t.nombmiembro
ON CONFLICT DO NOTHING;
SELECT standin.seed_program('Bodega', 'Campo', 'OPARTRAGEN', 'Partes de Trabajo Agrupados', 'Expertis.Application.ERP.BodegaCampo', 'Cyrinex.Expertis.Application.ERP.BodegaCampo.BdgParteTrabajoAgrup');
