-- 005/007: the aliases the winery's screens open other screens by, where the screen is in the build
-- under another alias: a second program row for the same class (no menu item: the screen's own row
-- has one), for the administrators' group. Ids as standin.seed_program derives them.
--   BdgCartillista's links: BdgVari, BdgMuni, BdgVendi, BDGGESTEXP (its operator);
--   MNTODEPT (the deposit: BdgEntrada, BdgEntradaVino, BdgCheckOcupacionDeposito, 007 BdgAnalisisDeposito);
--   ENTRADAUVADEP (BdgOrigenVino's intakes of a wine); MBOBRA (BdgDgrmFinca's "Bonos de Trabajo");
--   BdgDeposito's asset actions: PREVLAN, MNTOESTPRE, CIActHora, MNTOGP (041's screens that take IDActivo).
INSERT INTO xprogram (idprograma, alias, caption, formcaption, imagen, tipo, assembly, class, url, domain)
SELECT md5('xprogram:' || a.alias)::uuid, a.alias, a.caption, a.caption, NULL, 0, a.assembly, a.class, NULL, NULL
  FROM (VALUES
    ('BdgVari', 'Variedades', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgVariedad'),
    ('BdgMuni', 'Municipios', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgMunicipio'),
    ('BdgVendi', 'Vendimias', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgVendimia'),
    ('BDGGESTEXP', 'Explotadores de Fincas', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgExplotadorFinca'),
    ('MNTODEPT', 'Depósitos', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgDeposito'),
    ('ENTRADAUVADEP', 'Entradas de Uva por Depósito', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgCIEntradasDeposito'),
    ('MBOBRA', 'Bonos de trabajo', 'Expertis.Application.ERP.Obras', 'Cyrinex.Expertis.Application.ERP.Obras.MntoBonosTrabajoSemana'),
    ('PREVLAN', 'Generación de O.T. de Preventivo', 'Expertis.Application.ERP.MntoMaestro', 'Cyrinex.Expertis.Application.ERP.MntoMaestro.MntoGeneraOT'),
    ('MNTOESTPRE', 'Previsto / Real', 'Expertis.Application.ERP.MntoMaestro', 'Cyrinex.Expertis.Application.ERP.MntoMaestro.CIPrevReal'),
    ('CIActHora', 'Gastos por Activo', 'Expertis.Application.ERP.MntoMaestro', 'Cyrinex.Expertis.Application.ERP.MntoMaestro.CIActivoHora'),
    ('MNTOGP', 'Gastos por Periodo', 'Expertis.Application.ERP.MntoMaestro', 'Cyrinex.Expertis.Application.ERP.MntoMaestro.CIOTGastosPeriodoAgrupada')
  ) AS a (alias, caption, assembly, class);

INSERT INTO xgroupprogram (idgrupo, idprograma)
SELECT '90000000-0000-0000-0000-000000000001', md5('xprogram:' || a)::uuid
  FROM unnest(ARRAY['BdgVari', 'BdgMuni', 'BdgVendi', 'BDGGESTEXP', 'MNTODEPT', 'ENTRADAUVADEP', 'MBOBRA',
                    'PREVLAN', 'MNTOESTPRE', 'CIActHora', 'MNTOGP']) AS a;
