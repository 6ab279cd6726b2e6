-- 126 Contador: the counter screen MntoContador (alias MCONT, which the counters-by-entity query
-- opens) and the query CIContadorEntidad, under Maestros > Generales; the entity TipoComprobante
-- its counters may name. The entities Contador and EntidadContador are in 21_entities_business.sql.
SELECT standin.seed_entity('Contador', 'tbMaestroContador', 'Cyrinex.Expertis.Business.General.Contador',
                           'Expertis.Business.General', 'DescContador', '{IDContador}', '{DescContador,Texto,Contador}');
SELECT standin.seed_entity('TipoComprobante', 'tbMaestroTipoComprobante', 'Cyrinex.Expertis.Business.Negocio.TipoComprobante',
                           'Expertis.Business.Negocio', 'DescTipoComprobante', '{IDTipoComprobante}', '{DescTipoComprobante}');
SELECT standin.seed_program('Maestros', 'Generales', 'MCONT', 'Contadores', 'Expertis.Application.ERP.Contador',
                            'Cyrinex.Expertis.Application.ERP.Contador.MntoContador');
SELECT standin.seed_program('Maestros', 'Generales', 'CICONTENT', 'Contadores por entidad', 'Expertis.Application.ERP.Contador',
                            'Cyrinex.Expertis.Application.ERP.Contador.CIContadorEntidad');
