-- 023 Diario: the groups 8 and 9 regularisation, which the journal's action opens by this alias.
SELECT standin.seed_program('Contabilidad', 'Diario', 'REG89', 'Regularización Grupos 8 y 9', 'Expertis.Application.ERP.DiarioContable', 'Cyrinex.Expertis.Application.ERP.DiarioContable.Regularizacion8y9');
