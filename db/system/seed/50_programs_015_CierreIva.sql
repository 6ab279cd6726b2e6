-- 015 CierreIva: the VAT close (CierreIva) under Contabilidad > IVA, and the VAT listings and books
-- it prints (purchases and sales, by VAT type and as books).
SELECT standin.seed_program('Contabilidad', 'IVA', 'CIERREIVA', 'Cierre de IVA',
                            'Expertis.Application.ERP.CierreIva', 'Cyrinex.Expertis.Application.ERP.CierreIva.CierreIva');
INSERT INTO xreport (idinforme, alias, descinforme, nombinforme, idtipoinforme)
SELECT md5('xreport:' || r.alias)::uuid, r.alias, r.descr, r.alias || '.rpt', 3
  FROM (VALUES ('IVACTI', 'Listado IVA soportado por tipo'),
               ('IVAVT', 'Listado IVA repercutido por tipo'),
               ('IVACL', 'Libro IVA soportado'),
               ('IVAVL', 'Libro IVA repercutido')) AS r (alias, descr)
 WHERE NOT EXISTS (SELECT 1 FROM xreport x WHERE lower(x.alias) = lower(r.alias));
SELECT standin.seed_entity('FacturaCompraBaseImponible', 'tbFacturaCompraBaseImponible', 'Cyrinex.Expertis.Business.Negocio.FacturaCompraBaseImponible',
                           'Expertis.Business.Negocio', NULL, '{IDFactura,IDTipoIva}');
SELECT standin.seed_entity('FacturaVentaBaseImponible', 'tbFacturaVentaBaseImponible', 'Cyrinex.Expertis.Business.Negocio.FacturaVentaBaseImponible',
                           'Expertis.Business.Negocio', NULL, '{IDFactura,IDTipoIva}');
