-- 163 MKR: the publishing categories and their articles (077 Negocio) and the categories screen
-- under Maestros > Comercial.
SELECT standin.seed_entity('MKRCategoria', 'tbMKRMaestroCategoria', 'Cyrinex.Expertis.Business.Negocio.MKRCategoria',
                           'Expertis.Business.Negocio', 'DescCategoria', '{IDCategoria}', '{DescCategoria,IDPadre}');
SELECT standin.seed_entity('MKRArticuloCategoria', 'tbMKRArticuloCategoria', 'Cyrinex.Expertis.Business.Negocio.MKRArticuloCategoria',
                           'Expertis.Business.Negocio', NULL, '{IDCategoria,IDArticulo}', '{}');
SELECT standin.seed_program('Maestros', 'Comercial', 'MKRCATEGORIAS', 'Categorías de publicación', 'Expertis.Application.ERP.MKR',
                            'Cyrinex.Expertis.Application.ERP.MKR.MntoCategorias');
