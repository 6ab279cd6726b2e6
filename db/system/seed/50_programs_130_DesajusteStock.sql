-- 130 DesajusteStock: the stock mismatch query CIDesajusteStock, under Stocks > Inventario.
SELECT standin.seed_program('Stocks', 'Inventario', 'CIDESAJUSTESTOCK', 'Desajuste de Stock', 'Expertis.Application.ERP.DesajusteStock',
                            'Cyrinex.Expertis.Application.ERP.DesajusteStock.CIDesajusteStock');
