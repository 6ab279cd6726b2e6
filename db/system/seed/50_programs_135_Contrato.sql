-- 135 Contrato: the purchase contracts screen (MntoContrato) under Maestros > Compras (the alias
-- the purchase screens open it by); its entities are 068's.
SELECT standin.seed_program('Maestros', 'Compras', 'MCONTRATO', 'Contratos de compra', 'Expertis.Application.ERP.Contrato',
                            'Cyrinex.Expertis.Application.ERP.Contrato.MntoContrato');
