-- 158 Centros: the centres (MntoCentro; MntoCentroBodega, the winery's centres with their unit) and
-- the centre's calendar (frmCalendarioCentro, also opened from the centre) under Empresa >
-- Organización; the entities of their grids and searches; the enumerations their boxes list.
SELECT standin.seed_entity('Centro', 'tbMaestroCentro', 'Cyrinex.Expertis.Business.Negocio.Centro', 'Expertis.Business.Negocio',
                           'DescCentro', '{IDCentro}', '{DescCentro}');
SELECT standin.seed_entity('CentroProveedor', 'tbCentroProveedor', 'Cyrinex.Expertis.Business.Negocio.CentroProveedor',
                           'Expertis.Business.Negocio', NULL, '{IDCentro,IDProveedor}');
SELECT standin.seed_entity('CentroTasa', 'tbCentroTasa', 'Cyrinex.Expertis.Business.Negocio.CentroTasa',
                           'Expertis.Business.Negocio', NULL, '{IDCentro,IDTasa}');
SELECT standin.seed_entity('Tasa', 'tbMaestroTasa', 'Cyrinex.Expertis.Business.Negocio.Tasa', 'Expertis.Business.Negocio',
                           'DescTasa', '{IDTasa}', '{DescTasa,TipoCosteFV,TipoCosteDI,ValorTasaA}');
SELECT standin.seed_entity('CalendarioCentro', 'tbCalendarioCentro', 'Cyrinex.Expertis.Business.General.CalendarioCentro',
                           'Expertis.Business.General', NULL, '{IDCentro,Fecha}', '{TipoDia,IDTipoTurno}');
SELECT standin.seed_entity('TipoTurno', 'tbTipoTurno', 'Cyrinex.Expertis.Business.General.TipoTurno',
                           'Expertis.Business.General', 'DescTipoTurno', '{IDTipoTurno}', '{DescTipoTurno}');
SELECT standin.seed_entity('TipoCaptura', 'tbMaestroTipoCaptura', 'Cyrinex.Expertis.Business.Produccion.TipoCaptura',
                           'Expertis.Business.Produccion', 'DescCaptura', '{IDCaptura}', '{DescCaptura}');
SELECT standin.seed_program('Empresa', 'Organización', 'CENTRO', 'Centros', 'Expertis.Application.ERP.Centros',
                            'Cyrinex.Expertis.Application.ERP.Centros.MntoCentro');
SELECT standin.seed_program('Empresa', 'Organización', 'CENTROBODEGA', 'Centros de bodega', 'Expertis.Application.ERP.Centros',
                            'Cyrinex.Expertis.Application.ERP.Centros.MntoCentroBodega');
SELECT standin.seed_program('Empresa', 'Organización', 'CALCENTRO', 'Calendario de centros', 'Expertis.Application.ERP.Centros',
                            'Cyrinex.Expertis.Application.ERP.Centros.frmCalendarioCentro');

-- A centre's kind (097 enumcentroTipoCentro: its own, or a subcontractor's), the unit of its times
-- (enumstdUdTiempo) and the kinds of cost of its rates: fixed or variable, direct or indirect.
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('enumCentroTipoCentro', 'centroInterno', 0), ('enumCentroTipoCentro', 'centroExterno', 1),
       ('enumstdUdTiempo', 'Dias', 0), ('enumstdUdTiempo', 'Horas', 1), ('enumstdUdTiempo', 'Minutos', 2),
       ('enumstdUdTiempo', 'Segundos', 3),
       ('enumtcfvTipoCoste', 'Fijo', 0), ('enumtcfvTipoCoste', 'Variable', 1),
       ('enumtcdiTipoCoste', 'Directo', 0), ('enumtcdiTipoCoste', 'Indirecto', 1)
ON CONFLICT DO NOTHING;
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
SELECT e.nombenum, e.nombmiembro, 'a0000000-0000-0000-0000-000000000001', t.texto
  FROM (VALUES ('enumCentroTipoCentro', 'centroInterno', 'Interno'), ('enumCentroTipoCentro', 'centroExterno', 'Subcontratista'),
               ('enumstdUdTiempo', 'Dias', 'Días'), ('enumstdUdTiempo', 'Horas', 'Horas'),
               ('enumstdUdTiempo', 'Minutos', 'Minutos'), ('enumstdUdTiempo', 'Segundos', 'Segundos'),
               ('enumtcfvTipoCoste', 'Fijo', 'Fijo'), ('enumtcfvTipoCoste', 'Variable', 'Variable'),
               ('enumtcdiTipoCoste', 'Directo', 'Directo'), ('enumtcdiTipoCoste', 'Indirecto', 'Indirecto'))
       AS t (nombenum, nombmiembro, texto)
  JOIN xenumerate e ON e.nombenum = t.nombenum AND e.nombmiembro = t.nombmiembro
ON CONFLICT DO NOTHING;
