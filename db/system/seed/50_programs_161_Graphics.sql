-- 161 Graphics: the entities of the charts and dashboards (174 General), the chart screens and the
-- dashboards under Empresa > Gráficos (the aliases the screens name: CIGRAPH the chart the list
-- opens, GRAPHCOMER/GRAPHCOMP/GRAPHCOMPVENTA/GRAPHFINAN the chart of one business area, MGR the
-- dashboard designer, DIAGCMD* the dashboards of one area), and the enums their boxes list.
SELECT standin.seed_entity('Graficos', 'tbGraficos', 'Cyrinex.Expertis.Business.General.Graficos',
                           'Expertis.Business.General', 'Descripcion', '{IDGrafico}', '{Descripcion}');
SELECT standin.seed_entity('CuadroMando', 'tbCuadroMando', 'Cyrinex.Expertis.Business.General.CuadroMando',
                           'Expertis.Business.General', 'DescConfig', '{IDConfig}', '{DescConfig}');
SELECT standin.seed_entity('CuadroMandoComponentes', 'tbCuadroMandoComponentes',
                           'Cyrinex.Expertis.Business.General.CuadroMandoComponentes', 'Expertis.Business.General', NULL,
                           '{IDConfig,Col,Row}');

SELECT standin.seed_program('Empresa', 'Gráficos', 'GRDGRAPH', 'Gráficos', 'Expertis.Application.ERP.Graphics',
                            'Cyrinex.Expertis.Application.ERP.Graphics.GridGrafico');
SELECT standin.seed_program('Empresa', 'Gráficos', 'CIGRAPH', 'Consulta de Gráficos', 'Expertis.Application.ERP.Graphics',
                            'Cyrinex.Expertis.Application.ERP.Graphics.CIGrafico');
SELECT standin.seed_program('Empresa', 'Gráficos', 'GRAPHCOMER', 'Gráficos Comerciales', 'Expertis.Application.ERP.Graphics',
                            'Cyrinex.Expertis.Application.ERP.Graphics.CIGrafico');
SELECT standin.seed_program('Empresa', 'Gráficos', 'GRAPHCOMP', 'Gráficos de Compras', 'Expertis.Application.ERP.Graphics',
                            'Cyrinex.Expertis.Application.ERP.Graphics.CIGrafico');
SELECT standin.seed_program('Empresa', 'Gráficos', 'GRAPHCOMPVENTA', 'Gráficos de Compra-Venta', 'Expertis.Application.ERP.Graphics',
                            'Cyrinex.Expertis.Application.ERP.Graphics.CIGrafico');
SELECT standin.seed_program('Empresa', 'Gráficos', 'GRAPHFINAN', 'Gráficos Financieros', 'Expertis.Application.ERP.Graphics',
                            'Cyrinex.Expertis.Application.ERP.Graphics.CIGrafico');
SELECT standin.seed_program('Empresa', 'Gráficos', 'MGR', 'Cuadro de Mando', 'Expertis.Application.ERP.Graphics',
                            'Cyrinex.Expertis.Application.ERP.Graphics.MntoCuadroMando');
SELECT standin.seed_program('Empresa', 'Gráficos', a.alias, a.caption, 'Expertis.Application.ERP.Graphics',
                            'Cyrinex.Expertis.Application.ERP.Graphics.MntoCuadroMando')
  FROM (VALUES ('DIAGCMDCLIE', 'Cuadro de Mando Comercial'), ('DIAGCMDPROV', 'Cuadro de Mando de Compras'),
               ('DIAGCMDCOBRO', 'Cuadro de Mando Financiero'), ('DIAGCMDCRM', 'Cuadro de Mando CRM'),
               ('DIAGCMDSTOCKS', 'Cuadro de Mando de Stocks'), ('DIAGCMDCALIDAD', 'Cuadro de Mando de Calidad'),
               ('DIAGCMDPROYECTOS', 'Cuadro de Mando de Proyectos'), ('DIAGCMDRRHH', 'Cuadro de Mando de RRHH'),
               ('DIAGCMDPROD', 'Cuadro de Mando de Producción'), ('DIAGCMDGMAO', 'Cuadro de Mando de Mantenimiento'),
               ('DIAGCMDTPV', 'Cuadro de Mando TPV')) AS a (alias, caption);
SELECT standin.seed_program('Empresa', 'Gráficos', 'CURVAEDAD', 'Gráfico de Curva de Edad', 'Expertis.Application.ERP.Graphics',
                            'Cyrinex.Expertis.Application.ERP.Graphics.CICurvaEdad');
SELECT standin.seed_program('Empresa', 'Gráficos', 'CIEVALGRAF', 'Evaluación del Desempeño', 'Expertis.Application.ERP.Graphics',
                            'Cyrinex.Expertis.Application.ERP.Graphics.CIEvaluacionDesempeno');
SELECT standin.seed_program('Empresa', 'Gráficos', 'GRAFRECURSO', 'Gráfico de Recursos', 'Expertis.Application.ERP.Graphics',
                            'Cyrinex.Expertis.Application.ERP.Graphics.FrmGraficoRecurso');
SELECT standin.seed_program('Empresa', 'Gráficos', 'FRMGRAFICO', 'Gráfico', 'Expertis.Application.ERP.Graphics',
                            'Cyrinex.Expertis.Application.ERP.Graphics.FrmGrafico');

INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('enumTipoGrafico', 'Pie', 0), ('enumTipoGrafico', 'Line', 1), ('enumTipoGrafico', 'Area', 2),
       ('enumTipoGrafico', 'Column', 3), ('enumTipoGrafico', 'Bar', 5), ('enumTipoGrafico', 'Doughnut', 6),
       ('enumTipoGrafico', 'Spline', 9), ('enumTipoGrafico', 'StackedColumn', 10),
       ('enumTipoGrafico', 'StackedBar', 11), ('enumTipoGrafico', 'StackedArea', 12),
       ('enumTipoAreaGrafico', 'Comercial', 0), ('enumTipoAreaGrafico', 'Compras', 1),
       ('enumTipoAreaGrafico', 'Financiero', 2), ('enumTipoAreaGrafico', 'CompraVenta', 3),
       ('enumTipoAreaGrafico', 'CRM', 4), ('enumTipoAreaGrafico', 'Stocks', 5), ('enumTipoAreaGrafico', 'Calidad', 6),
       ('enumTipoAreaGrafico', 'Proyectos', 7), ('enumTipoAreaGrafico', 'RRHH', 8),
       ('enumTipoAreaGrafico', 'Produccion', 9), ('enumTipoAreaGrafico', 'CorrectivoPreventivo', 10),
       ('enumTipoAreaGrafico', 'TPV', 11),
       ('enumTipoSentencia', 'SentenciaMDX', 0), ('enumTipoSentencia', 'SentenciaSQL', 1),
       ('enumTipoRegistro', 'TipoGrafico', 0), ('enumTipoRegistro', 'TipoGrid', 1),
       ('enumUDMedidaNums', 'Unidades', 1), ('enumUDMedidaNums', 'Millares', 1000),
       ('enumUDMedidaNums', 'Millones', 1000000)
ON CONFLICT DO NOTHING;
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
SELECT e.nombenum, e.nombmiembro, 'a0000000-0000-0000-0000-000000000001', t.texto
  FROM (VALUES ('enumTipoGrafico', 'Pie', 'Tarta'), ('enumTipoGrafico', 'Line', 'Líneas'),
               ('enumTipoGrafico', 'Area', 'Área'), ('enumTipoGrafico', 'Column', 'Columnas'),
               ('enumTipoGrafico', 'Bar', 'Barras'), ('enumTipoGrafico', 'Doughnut', 'Anillo'),
               ('enumTipoGrafico', 'Spline', 'Curvas'), ('enumTipoGrafico', 'StackedColumn', 'Columnas apiladas'),
               ('enumTipoGrafico', 'StackedBar', 'Barras apiladas'), ('enumTipoGrafico', 'StackedArea', 'Áreas apiladas'),
               ('enumTipoAreaGrafico', 'Comercial', 'Comercial'), ('enumTipoAreaGrafico', 'Compras', 'Compras'),
               ('enumTipoAreaGrafico', 'Financiero', 'Financiero'), ('enumTipoAreaGrafico', 'CompraVenta', 'Compra-Venta'),
               ('enumTipoAreaGrafico', 'CRM', 'CRM'), ('enumTipoAreaGrafico', 'Stocks', 'Stocks'),
               ('enumTipoAreaGrafico', 'Calidad', 'Calidad'), ('enumTipoAreaGrafico', 'Proyectos', 'Proyectos'),
               ('enumTipoAreaGrafico', 'RRHH', 'Recursos Humanos'), ('enumTipoAreaGrafico', 'Produccion', 'Producción'),
               ('enumTipoAreaGrafico', 'CorrectivoPreventivo', 'Correctivo y Preventivo'),
               ('enumTipoAreaGrafico', 'TPV', 'TPV'),
               ('enumTipoSentencia', 'SentenciaMDX', 'Instrucción MDX'), ('enumTipoSentencia', 'SentenciaSQL', 'Instrucción SQL'),
               ('enumTipoRegistro', 'TipoGrafico', 'Gráfico'), ('enumTipoRegistro', 'TipoGrid', 'Origen de Grid'),
               ('enumUDMedidaNums', 'Unidades', 'Unidades'), ('enumUDMedidaNums', 'Millares', 'Miles'),
               ('enumUDMedidaNums', 'Millones', 'Millones'))
       AS t (nombenum, nombmiembro, texto)
  JOIN xenumerate e ON e.nombenum = t.nombenum AND e.nombmiembro = t.nombmiembro
ON CONFLICT DO NOTHING;
