-- 051 Prevision: the sales/production forecasts screen under Producción > Planificación, and the
-- forecast types its combo lists (enumtpTipoPrevision).
SELECT standin.seed_program('Producción', 'Planificación', 'MPREV', 'Previsiones', 'Expertis.Application.ERP.Prevision', 'Cyrinex.Expertis.Application.ERP.Prevision.MntoPrevision');
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('enumtpTipoPrevision', 'Articulo', 0), ('enumtpTipoPrevision', 'Cliente', 1), ('enumtpTipoPrevision', 'ArticuloCliente', 2),
       ('enumtpTipoPrevision', 'Zona', 3), ('enumtpTipoPrevision', 'ClienteTipoFamiliaSubFamilia', 4),
       ('enumtpTipoPrevision', 'ClienteTipoFamiliaSubFamiliaFormato', 5)
ON CONFLICT DO NOTHING;
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
SELECT e.nombenum, e.nombmiembro, 'a0000000-0000-0000-0000-000000000001', t.texto
  FROM (VALUES ('enumtpTipoPrevision', 'Articulo', 'Artículo'), ('enumtpTipoPrevision', 'Cliente', 'Cliente'),
               ('enumtpTipoPrevision', 'ArticuloCliente', 'Artículo - Cliente'), ('enumtpTipoPrevision', 'Zona', 'Zona'),
               ('enumtpTipoPrevision', 'ClienteTipoFamiliaSubFamilia', 'Cliente - Tipo - Familia - Subfamilia'),
               ('enumtpTipoPrevision', 'ClienteTipoFamiliaSubFamiliaFormato', 'Cliente - Tipo - Familia - Subfamilia - Formato')) AS t (nombenum, nombmiembro, texto)
  JOIN xenumerate e ON e.nombenum = t.nombenum AND e.nombmiembro = t.nombmiembro
ON CONFLICT DO NOTHING;
SELECT standin.seed_program('Producción', 'Planificación', 'MPREVISIONCTF', 'Previsiones por meses', 'Expertis.Application.ERP.Prevision', 'Cyrinex.Expertis.Application.ERP.Prevision.MntoPrevisionCTF');
