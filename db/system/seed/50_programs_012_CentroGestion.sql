-- 012 CentroGestion: the entities of the screen's grids not seeded elsewhere (CentroGestAlmSuminist
-- of 077; CentroGestionFormaPago and PCCentroGestion of 086 TPV) and the screen MntoCentroGestion
-- under Empresa > Organización.
SELECT standin.seed_entity('CentroGestAlmSuminist', 'tbCentroGestAlmSuminist',
                           'Cyrinex.Expertis.Business.Negocio.CentroGestAlmSuminist', 'Expertis.Business.Negocio', NULL,
                           '{IDCentroGestion,IDAlmacen}');
SELECT standin.seed_entity('CentroGestionFormaPago', 'tbCentroGestionFormaPago',
                           'Cyrinex.Expertis.Business.TPV.CentroGestionFormaPago', 'Expertis.Business.TPV', NULL,
                           '{IDCentroGestion,IDFormaPago}');
SELECT standin.seed_entity('PCCentroGestion', 'tbPCCentroGestion', 'Cyrinex.Expertis.Business.TPV.PCCentroGestion',
                           'Expertis.Business.TPV', NULL, '{IDCentroGestion,IDMaquina}');
SELECT standin.seed_program('Empresa', 'Organización', 'CENTROGESTION', 'Centros de gestión', 'Expertis.Application.ERP.CentroGestion',
                            'Cyrinex.Expertis.Application.ERP.CentroGestion.MntoCentroGestion');
-- The entities of the screen's searches not seeded elsewhere.
SELECT standin.seed_entity('BancoPropio', 'tbMaestroBancoPropio', 'Cyrinex.Expertis.Business.Negocio.BancoPropio',
                           'Expertis.Business.Negocio', 'DescBancoPropio', '{IDBancoPropio}', '{DescBancoPropio}');
SELECT standin.seed_entity('ObraCabecera', 'tbObraCabecera', 'Cyrinex.Expertis.Business.Obra.ObraCabecera',
                           'Expertis.Business.Obra', 'DescObra', '{IDObra}', '{NObra,DescObra}');
SELECT standin.seed_entity('TPVGraficoRecurso', 'tbTPVGraficoRecurso', 'Cyrinex.Expertis.Business.TPV.TPVGraficoRecurso',
                           'Expertis.Business.TPV', 'DescGrafico', '{IDGrafico}', '{DescGrafico}');
