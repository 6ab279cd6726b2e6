-- 005 Bodega: the wine purchase contracts under Bodega > Vendimia, their entities and enumerations.
SELECT standin.seed_entity('BdgContrato', 'tbBdgContrato', 'Cyrinex.Expertis.Business.Bodega.BdgContrato', 'Expertis.Business.Bodega', 'NContrato', '{IDContrato}', '{NContrato,IDProveedor,Fecha}');
SELECT standin.seed_entity('BdgContratoLinea', 'tbBdgContratoLinea', 'Cyrinex.Expertis.Business.Bodega.BdgContratoLinea', 'Expertis.Business.Bodega', NULL, '{IDContratoLinea}', '{}');
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('TipoPrecioContrato', 'Medio', 0), ('EstadoLineaContrato', 'PteRecibir', 0)
ON CONFLICT DO NOTHING;
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
SELECT e.nombenum, e.nombmiembro, 'a0000000-0000-0000-0000-000000000001', t.texto
  FROM (VALUES ('TipoPrecioContrato', 'Medio', 'Medio'), ('EstadoLineaContrato', 'PteRecibir', 'Pendiente de recibir')) AS t (nombenum, nombmiembro, texto)
  JOIN xenumerate e ON e.nombenum = t.nombenum AND e.nombmiembro = t.nombmiembro
ON CONFLICT DO NOTHING;
SELECT standin.seed_program('Bodega', 'Vendimia', 'BDGCONTRATO', 'Contratos de Vino', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgContrato');
