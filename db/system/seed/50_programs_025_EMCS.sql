-- 025 EMCS screens under Impuestos especiales > EMCS: the DAA maintenance (BDGDAA, the alias the
-- other screens open it by) and the EMCS code maintenance; the entity of the documents a DAA was
-- made from.
SELECT standin.seed_entity('BdgDAAOrigenes', 'tbDaaOrigenes', 'Cyrinex.Expertis.Business.EMCS.BdgDAAOrigenes', 'Expertis.Business.EMCS', NULL, '{IDDaaOrigen}', '{}');
SELECT standin.seed_program('Impuestos especiales', 'EMCS', 'BDGDAA', 'Documentos de acompañamiento (DAA)', 'Expertis.Application.ERP.EMCS', 'Cyrinex.Expertis.Application.ERP.EMCS.BdgMntoDAAS');
SELECT standin.seed_program('Impuestos especiales', 'EMCS', 'MCODIGOSEMCS', 'Códigos EMCS', 'Expertis.Application.ERP.EMCS', 'Cyrinex.Expertis.Application.ERP.EMCS.MntoCodigosEMCS');
