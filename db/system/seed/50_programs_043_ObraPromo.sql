-- 043 ObraPromo: the real-estate promotions' screens, under Obras > Promociones (the promotion,
-- its unit models and sale cards, the classes of unit and of due date, the invoicing and collections
-- of the due dates, and the queries of sale cards, buyers and income/expenses). MOBPROMO, OBPROFMOD
-- and OBPROFICHA are the aliases the screens open each other by.
SELECT standin.seed_program('Obras', 'Promociones', 'MOBPROMO', 'Promociones',
                            'Expertis.Application.ERP.ObraPromo',
                            'Cyrinex.Expertis.Application.ERP.ObraPromo.MntoObraPromo');
SELECT standin.seed_program('Obras', 'Promociones', 'OBPROFMOD', 'Modelos de local',
                            'Expertis.Application.ERP.ObraPromo',
                            'Cyrinex.Expertis.Application.ERP.ObraPromo.MntoFichaModelo');
SELECT standin.seed_program('Obras', 'Promociones', 'OBPROFICHA', 'Fichas de venta',
                            'Expertis.Application.ERP.ObraPromo',
                            'Cyrinex.Expertis.Application.ERP.ObraPromo.MntoFichaVenta');
SELECT standin.seed_program('Obras', 'Promociones', 'OBPROCLASELOCAL', 'Clases de local',
                            'Expertis.Application.ERP.ObraPromo',
                            'Cyrinex.Expertis.Application.ERP.ObraPromo.MntoClaseLocal');
SELECT standin.seed_program('Obras', 'Promociones', 'OBPROCLASEVTO', 'Clases de vencimiento',
                            'Expertis.Application.ERP.ObraPromo',
                            'Cyrinex.Expertis.Application.ERP.ObraPromo.MntoClaseVencimiento');
SELECT standin.seed_program('Obras', 'Promociones', 'CIOBPROFACT', 'Facturación y cobros de promociones',
                            'Expertis.Application.ERP.ObraPromo',
                            'Cyrinex.Expertis.Application.ERP.ObraPromo.CIFacturacion');
SELECT standin.seed_program('Obras', 'Promociones', 'CIOBPROFICHA', 'Consulta de fichas de venta',
                            'Expertis.Application.ERP.ObraPromo',
                            'Cyrinex.Expertis.Application.ERP.ObraPromo.CIFichaVenta');
SELECT standin.seed_program('Obras', 'Promociones', 'CIOBPROCONTR', 'Ventas por contratante',
                            'Expertis.Application.ERP.ObraPromo',
                            'Cyrinex.Expertis.Application.ERP.ObraPromo.CIVentasContratante');
SELECT standin.seed_program('Obras', 'Promociones', 'CIOBPROINGGAS', 'Ingresos y gastos de promociones',
                            'Expertis.Application.ERP.ObraPromo',
                            'Cyrinex.Expertis.Application.ERP.ObraPromo.CIIngresosGastos');
-- The enums its screens list (combos and grid value lists).
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('enumoptvTipoFactura', 'Factura', 0), ('enumoptvTipoFactura', 'Anticipo', 1), ('enumoptvTipoFactura', 'Final', 2),
       ('enumTipoFacturacionPromociones', 'Por Local', 0), ('enumTipoFacturacionPromociones', 'Por Cliente', 1),
       ('enumTipoFacturacionPromociones', 'Sin Agrupar', 2),
       ('enumoOplvEstadoVto', 'No Facturado', 0), ('enumoOplvEstadoVto', 'Facturado', 1), ('enumoOplvEstadoVto', 'Todos', 2),
       ('enumocEstado', 'Proyectado', 0), ('enumocEstado', 'Comenzado', 1), ('enumocEstado', 'Terminado', 2),
       ('enumoplEstado', 'No Vendido', 0), ('enumoplEstado', 'Reservado', 1), ('enumoplEstado', 'Vendido', 2),
       ('enumoplEstado', 'Vinculado', 3),
       ('enumottfCadencia', 'Día', 0), ('enumottfCadencia', 'Semana', 1), ('enumottfCadencia', 'Mes', 2), ('enumottfCadencia', 'Año', 3),
       ('enumcvTipoVencimiento', 'Firma', 1), ('enumcvTipoVencimiento', 'Recibo', 2), ('enumcvTipoVencimiento', 'Llaves', 3),
       ('enumcvTipoVencimiento', 'Anulación', 4), ('enumcvTipoVencimiento', 'Trabajos', 5), ('enumcvTipoVencimiento', 'Retenido', 6),
       ('opccEstadoCivil', 'Soltero', 0), ('opccEstadoCivil', 'Soltera', 1), ('opccEstadoCivil', 'Casado', 2),
       ('opccEstadoCivil', 'Casada', 3), ('opccEstadoCivil', 'Separado', 4), ('opccEstadoCivil', 'Separada', 5),
       ('opccEstadoCivil', 'Divorciado', 6), ('opccEstadoCivil', 'Divorciada', 7), ('opccEstadoCivil', 'Viudo', 8),
       ('opccEstadoCivil', 'Viuda', 9), ('opccEstadoCivil', 'Otros', 10)
ON CONFLICT DO NOTHING;
