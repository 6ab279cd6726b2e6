-- 005 Bodega: the vineyard projects (OBRAFINCA, the alias the vineyards' diagram, the works' queries and the
-- vineyard projects' generation open it by); GESTFINCAS, the generation's other alias of it, without menu item.
SELECT standin.seed_program('Bodega', 'Fincas', 'OBRAFINCA', 'Obras de Fincas', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgObraFinca');
INSERT INTO xprogram (idprograma, alias, caption, formcaption, imagen, tipo, assembly, class, url, domain)
VALUES (md5('xprogram:GESTFINCAS')::uuid, 'GESTFINCAS', 'Obras de Fincas', 'Obras de Fincas', NULL, 0,
        'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgObraFinca', NULL, NULL);
INSERT INTO xgroupprogram (idgrupo, idprograma) VALUES ('90000000-0000-0000-0000-000000000001', md5('xprogram:GESTFINCAS')::uuid);
