-- 149 SituacionBancos: the bank extracts and the provisional journal, under Tesorería > Situación de Bancos.
SELECT standin.seed_program('Tesorería', 'Situación de Bancos', 'CIEXTRACTOS', 'Extractos Bancarios',
                            'Expertis.Application.ERP.SituacionBancos', 'Cyrinex.Expertis.Application.ERP.SituacionBancos.CIExtractos');
SELECT standin.seed_program('Tesorería', 'Situación de Bancos', 'CIDIARIOCONTPROV', 'Consulta del Diario Provisional',
                            'Expertis.Application.ERP.SituacionBancos', 'Cyrinex.Expertis.Application.ERP.SituacionBancos.CIDiarioContProvisional');
SELECT standin.seed_program('Tesorería', 'Situación de Bancos', 'MNTODIARIOPROV', 'Diario Contable Provisional',
                            'Expertis.Application.ERP.SituacionBancos', 'Cyrinex.Expertis.Application.ERP.SituacionBancos.MntoDiarioContableProvisional');
