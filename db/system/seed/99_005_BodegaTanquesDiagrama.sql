-- 005 Bodega: the deposits' diagram (BDGDIAGRAMA; no code opens it by an alias: one chosen beside BDGDGRMNAVE) under
-- Bodega > Depósitos, and its entities: the diagram and the deposits on it.
SELECT standin.seed_entity('BdgDiagrama', 'tbBdgDiagrama', 'Cyrinex.Expertis.Business.Bodega.BdgDiagrama', 'Expertis.Business.Bodega', 'DescDiagrama', '{IDDiagrama}', '{DescDiagrama}');
SELECT standin.seed_entity('BdgDiagramaDeposito', 'tbBdgDiagramaDeposito', 'Cyrinex.Expertis.Business.Bodega.BdgDiagramaDeposito', 'Expertis.Business.Bodega', NULL, '{IDDiagrama,IDDeposito}', '{X,Y,Ancho,Alto,Bloqueado}');
SELECT standin.seed_program('Bodega', 'Depósitos', 'BDGDIAGRAMA', 'Diagrama de Depósitos', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgDiagramaDeposito');
