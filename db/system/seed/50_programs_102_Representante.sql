-- 102 Representante: the representatives, zones, customer, zone and type/family commissions and
-- their quantity tiers (077 Negocio), and the representatives screen under Maestros > Comercial.
SELECT standin.seed_entity('Representante', 'tbMaestroRepresentante', 'Cyrinex.Expertis.Business.Negocio.Representante',
                           'Expertis.Business.Negocio', 'DescRepresentante', '{IDRepresentante}', '{DescRepresentante}');
SELECT standin.seed_entity('Zona', 'tbMaestroZona', 'Cyrinex.Expertis.Business.Negocio.Zona',
                           'Expertis.Business.Negocio', 'DescZona', '{IDZona}', '{DescZona}');
SELECT standin.seed_entity('ClienteRepresentante', 'tbClienteRepresentante', 'Cyrinex.Expertis.Business.Negocio.ClienteRepresentante',
                           'Expertis.Business.Negocio', NULL, '{IDCliente,IDRepresentante,IDArticulo}', '{Porcentaje}');
SELECT standin.seed_entity('ZonaRepresentante', 'tbZonaRepresentante', 'Cyrinex.Expertis.Business.Negocio.ZonaRepresentante',
                           'Expertis.Business.Negocio', NULL, '{IDZonaRepresentante}', '{IDRepresentante,IDZona,Porcentaje}');
SELECT standin.seed_entity('ComisionRepresentante', 'tbComisionRepresentante', 'Cyrinex.Expertis.Business.Negocio.ComisionRepresentante',
                           'Expertis.Business.Negocio', NULL, '{IDComisionRepresentante}', '{IDRepresentante,IDTipo,IDFamilia,Porcentaje}');
SELECT standin.seed_entity('ComisionCantidad', 'tbComisionCantidad', 'Cyrinex.Expertis.Business.Negocio.ComisionCantidad',
                           'Expertis.Business.Negocio', NULL, '{IDComisionCantidad}', '{IDComisionRepresentante,QDesde,Comision}');
SELECT standin.seed_program('Maestros', 'Comercial', 'MREPRESENTANTE', 'Representantes', 'Expertis.Application.ERP.Representante',
                            'Cyrinex.Expertis.Application.ERP.Representante.MntoRepresentante');
