-- 224 PuntoVerde: the packaging masters' entities (Negocio) and the screens under Ventas > Punto Verde:
-- the items' green-dot fee, the yearly declaration, the glass packages delivered and the masters.
SELECT standin.seed_entity('EcoTipoProducto', 'tbEcoTipoProducto', 'Cyrinex.Expertis.Business.Negocio.EcoTipoProducto',
                           'Expertis.Business.Negocio', 'DescTipoProducto', '{IDTipoProducto}', '{DescTipoProducto}');
SELECT standin.seed_entity('EcoTipoMaterial', 'tbEcoTipoMaterial', 'Cyrinex.Expertis.Business.Negocio.EcoTipoMaterial',
                           'Expertis.Business.Negocio', 'DescTipoMaterial', '{IDTipoMaterial}', '{DescTipoMaterial}');
SELECT standin.seed_entity('EcoTipoSubMaterial', 'tbEcoTipoSubMaterial', 'Cyrinex.Expertis.Business.Negocio.EcoTipoSubMaterial',
                           'Expertis.Business.Negocio', 'DescTipoSubMaterial', '{IDTipoSubMaterial}', '{DescTipoSubMaterial}');
SELECT standin.seed_entity('EcoTipoEnvase', 'tbEcoTipoEnvase', 'Cyrinex.Expertis.Business.Negocio.EcoTipoEnvase',
                           'Expertis.Business.Negocio', 'DescTipoEnvase', '{IDTipoEnvase}', '{DescTipoEnvase}');
SELECT standin.seed_entity('EcoComerIndus', 'tbEcoComerIndus', 'Cyrinex.Expertis.Business.Negocio.EcoComerIndus',
                           'Expertis.Business.Negocio', 'DescComerIndus', '{IDComerIndus}', '{DescComerIndus}');
SELECT standin.seed_program('Ventas', 'Punto Verde', 'PUNTOVERDE', 'Punto Verde de artículos', 'Expertis.Application.ERP.PuntoVerde',
                            'Cyrinex.Expertis.Application.ERP.PuntoVerde.MntoPuntoVerde');
SELECT standin.seed_program('Ventas', 'Punto Verde', 'DECLAPV', 'Declaración anual de Punto Verde', 'Expertis.Application.ERP.PuntoVerde',
                            'Cyrinex.Expertis.Application.ERP.PuntoVerde.CIDeclaracionAnual');
SELECT standin.seed_program('Ventas', 'Punto Verde', 'ECOVIDRIO', 'Envases de vidrio', 'Expertis.Application.ERP.PuntoVerde',
                            'Cyrinex.Expertis.Application.ERP.PuntoVerde.CIEcoVidrio');
SELECT standin.seed_program('Ventas', 'Punto Verde', 'ECOTIPOPROD', 'Tipos de producto', 'Expertis.Application.ERP.PuntoVerde',
                            'Cyrinex.Expertis.Application.ERP.PuntoVerde.MntoEcoTipoProducto');
SELECT standin.seed_program('Ventas', 'Punto Verde', 'ECOTIPOMAT', 'Tipos de material', 'Expertis.Application.ERP.PuntoVerde',
                            'Cyrinex.Expertis.Application.ERP.PuntoVerde.MntoEcoTipoMaterial');
SELECT standin.seed_program('Ventas', 'Punto Verde', 'ECOTIPOENV', 'Tipos de envase', 'Expertis.Application.ERP.PuntoVerde',
                            'Cyrinex.Expertis.Application.ERP.PuntoVerde.MntoEcoTipoEnvase');
SELECT standin.seed_program('Ventas', 'Punto Verde', 'ECOCOMIND', 'Comercial / Industrial', 'Expertis.Application.ERP.PuntoVerde',
                            'Cyrinex.Expertis.Application.ERP.PuntoVerde.MntoEcoComerIndus');
