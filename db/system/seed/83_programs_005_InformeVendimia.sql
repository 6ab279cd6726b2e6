-- 005 BdgMntoInformeVendimia: the harvest reports under Bodega > Vendimia, the sales notes' reports
-- (MALB) it offers, and its annexes and destinations.
SELECT standin.seed_entity('BdgInformeVendimia', 'tbBdgMaestroInformeVendimia', 'Cyrinex.Expertis.Business.Bodega.BdgInformeVendimia', 'Expertis.Business.Bodega', 'DescInformeVendimia', '{IDInformeVendimia}', '{DescInformeVendimia,Informe,AnexoVendimia,Destino}');
SELECT standin.seed_program('Bodega', 'Vendimia', 'BDGINFVENDIMIA', 'Informes de Vendimia', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgMntoInformeVendimia');
INSERT INTO xprogramreport (idprograma, idinforme, predeterminado, "order")
SELECT md5('xprogram:MALB')::uuid, x.idinforme, false, r.orden
  FROM (VALUES ('AV', 1), ('AVNOVAL', 2)) AS r (alias, orden)
  JOIN xreport x ON lower(x.alias) = lower(r.alias)
ON CONFLICT DO NOTHING;
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('enumBdgAnexoVendimia', 'Uva', 0), ('enumBdgAnexoVendimia', 'Mosto', 1), ('enumBdgAnexoVendimia', 'Vino', 2),
       ('enumBdgDestinoAnexoVendimia', 'VinificacionDeclarante', 0), ('enumBdgDestinoAnexoVendimia', 'EntregadoCooperativa', 1),
       ('enumBdgDestinoAnexoVendimia', 'VentaVinificador', 2)
ON CONFLICT DO NOTHING;
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
SELECT e.nombenum, e.nombmiembro, 'a0000000-0000-0000-0000-000000000001', t.texto
  FROM (VALUES ('enumBdgAnexoVendimia', 'Uva', 'Uva'), ('enumBdgAnexoVendimia', 'Mosto', 'Mosto'), ('enumBdgAnexoVendimia', 'Vino', 'Vino'),
               ('enumBdgDestinoAnexoVendimia', 'VinificacionDeclarante', 'Vinificación propia'),
               ('enumBdgDestinoAnexoVendimia', 'EntregadoCooperativa', 'Entregado a cooperativa'),
               ('enumBdgDestinoAnexoVendimia', 'VentaVinificador', 'Venta a vinificador')) AS t (nombenum, nombmiembro, texto)
  JOIN xenumerate e ON e.nombenum = t.nombenum AND e.nombmiembro = t.nombmiembro
ON CONFLICT DO NOTHING;
