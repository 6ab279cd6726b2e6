-- The engine's own lists (095): the advanced search's operators (AdvancedSearchCtr.LoadOperatorTable,
-- 090 ASearchFilterOperator, the names its search control uses; MatchCase picks those of a field's type),
-- the print and mail dialogs' report formats (PromptUserDialog, ExportToMailDialog: Crystal's
-- ExportFormatType, the ones ReportExportFormatType exports, and NoFormat, which they refuse) and a grid's
-- totals (GridBase: Janus' AggregateFunction, set on the column; unticked, it goes back to None).
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('ASearchFilterOperator', 'Equal', 0), ('ASearchFilterOperator', 'LessThan', 1),
       ('ASearchFilterOperator', 'LessThanOrEqual', 2), ('ASearchFilterOperator', 'GreaterThan', 3),
       ('ASearchFilterOperator', 'GreaterThanOrEqual', 4), ('ASearchFilterOperator', 'NotEqual', 5),
       ('ASearchFilterOperator', 'BeginUserString', 6), ('ASearchFilterOperator', 'BeginUserString_NC', 7),
       ('ASearchFilterOperator', 'Range', 8), ('ASearchFilterOperator', 'Today', 9),
       ('ASearchFilterOperator', 'ThisWeek', 10), ('ASearchFilterOperator', 'ThisMonth', 11),
       ('ASearchFilterOperator', 'ThisYear', 12), ('ASearchFilterOperator', 'EndUserString', 13),
       ('ASearchFilterOperator', 'EndUserString_NC', 14), ('ASearchFilterOperator', 'MiddleUserString', 15),
       ('ASearchFilterOperator', 'MiddleUserString_NC', 18), ('ASearchFilterOperator', 'DateRange', 19),
       ('ASearchFilterOperator', 'BeginEndUserString', 20), ('ASearchFilterOperator', 'BeginEndUserString_NC', 21),
       ('ASearchFilterOperator', 'Or_BeginEndUserString', 22), ('ASearchFilterOperator', 'Or_BeginEndUserString_NC', 23),
       ('ASearchFilterOperator', 'IsNull', 24), ('ASearchFilterOperator', 'IsNullNot', 25),
       ('ExportFormatType', 'NoFormat', 0), ('ExportFormatType', 'CrystalReport', 1),
       ('ExportFormatType', 'RichText', 2), ('ExportFormatType', 'WordForWindows', 3), ('ExportFormatType', 'Excel', 4),
       ('ExportFormatType', 'PortableDocFormat', 5), ('ExportFormatType', 'HTML32', 6),
       ('ExportFormatType', 'HTML40', 7), ('ExportFormatType', 'ExcelRecord', 8),
       ('enumAggregateFunctions', 'Sum', 1), ('enumAggregateFunctions', 'Average', 2),
       ('enumAggregateFunctions', 'Count', 3), ('enumAggregateFunctions', 'Min', 4),
       ('enumAggregateFunctions', 'Max', 5), ('enumAggregateFunctions', 'ValueCount', 6),
       ('enumAggregateFunctions', 'StdDeviation', 7)
ON CONFLICT DO NOTHING;
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
SELECT e.nombenum, e.nombmiembro, 'a0000000-0000-0000-0000-000000000001', t.texto
  FROM (VALUES ('ASearchFilterOperator', 'Equal', 'Igual a'), ('ASearchFilterOperator', 'LessThan', 'Menor que'),
               ('ASearchFilterOperator', 'LessThanOrEqual', 'Menor o igual que'),
               ('ASearchFilterOperator', 'GreaterThan', 'Mayor que'),
               ('ASearchFilterOperator', 'GreaterThanOrEqual', 'Mayor o igual que'),
               ('ASearchFilterOperator', 'NotEqual', 'Distinto de'),
               ('ASearchFilterOperator', 'BeginUserString', 'Contiene'),
               ('ASearchFilterOperator', 'BeginUserString_NC', 'No contiene'),
               ('ASearchFilterOperator', 'Range', 'Entre'), ('ASearchFilterOperator', 'Today', 'Hoy'),
               ('ASearchFilterOperator', 'ThisWeek', 'Esta semana'), ('ASearchFilterOperator', 'ThisMonth', 'Este mes'),
               ('ASearchFilterOperator', 'ThisYear', 'Este año'),
               ('ASearchFilterOperator', 'EndUserString', 'Empieza por'),
               ('ASearchFilterOperator', 'EndUserString_NC', 'No empieza por'),
               ('ASearchFilterOperator', 'MiddleUserString', 'Termina en'),
               ('ASearchFilterOperator', 'MiddleUserString_NC', 'No termina en'),
               ('ASearchFilterOperator', 'DateRange', 'Periodo de fechas'),
               ('ASearchFilterOperator', 'BeginEndUserString', 'Empieza por ... y termina en ...'),
               ('ASearchFilterOperator', 'BeginEndUserString_NC', 'No empieza por ... y termina en ... a la vez'),
               ('ASearchFilterOperator', 'Or_BeginEndUserString', 'Empieza por ... y no termina en ...'),
               ('ASearchFilterOperator', 'Or_BeginEndUserString_NC', 'No empieza por ... y termina en ...'),
               ('ASearchFilterOperator', 'IsNull', 'Vacío'), ('ASearchFilterOperator', 'IsNullNot', 'No vacío'),
               ('ExportFormatType', 'NoFormat', 'Sin formato'),
               ('ExportFormatType', 'CrystalReport', 'Crystal Report (*.rpt)'),
               ('ExportFormatType', 'RichText', 'Texto enriquecido (*.rtf)'),
               ('ExportFormatType', 'WordForWindows', 'Microsoft Word (*.doc)'),
               ('ExportFormatType', 'Excel', 'Excel (*.xls)'), ('ExportFormatType', 'PortableDocFormat', 'PDF (*.pdf)'),
               ('ExportFormatType', 'HTML32', 'HTML 3.2 (*.html)'), ('ExportFormatType', 'HTML40', 'HTML 4.0 (*.html)'),
               ('ExportFormatType', 'ExcelRecord', 'Datos Excel (*.xls)'),
               ('enumAggregateFunctions', 'Sum', 'Suma'), ('enumAggregateFunctions', 'Average', 'Media'),
               ('enumAggregateFunctions', 'Count', 'Número de filas'), ('enumAggregateFunctions', 'Min', 'Mínimo'),
               ('enumAggregateFunctions', 'Max', 'Máximo'),
               ('enumAggregateFunctions', 'ValueCount', 'Número de valores'),
               ('enumAggregateFunctions', 'StdDeviation', 'Desviación típica'))
       AS t (nombenum, nombmiembro, texto)
  JOIN xenumerate e ON e.nombenum = t.nombenum AND e.nombmiembro = t.nombmiembro
ON CONFLICT DO NOTHING;
