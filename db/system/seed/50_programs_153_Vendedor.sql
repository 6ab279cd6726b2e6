-- 153 Vendedor: the entity Vendedor and its screen MntoVendedor, under Maestros > Comercial.
-- (The alias VENDEDOR is 026's MntoVendedor, on the operators that sell.)
SELECT standin.seed_entity('Vendedor', 'tbMaestroVendedor', 'Cyrinex.Expertis.Business.Negocio.Vendedor',
                           'Expertis.Business.Negocio', 'DescVendedor', '{IDVendedor}', '{DescVendedor}');
SELECT standin.seed_program('Maestros', 'Comercial', 'MVENDEDOR', 'Vendedores', 'Expertis.Application.ERP.Vendedor',
                            'Cyrinex.Expertis.Application.ERP.Vendedor.MntoVendedor');
