-- 037 Inmovilizado: a few fixed assets for its screens. Types: LIN10 (10 years, 10% each),
-- DEG4 (4 years: 40, 30, 20, 10). Element INM-EL1 (12000, bought 2024-01-01, LIN10 by months:
-- 100 a month) never posted; INM-EL2 (4800, DEG4) posted for January and February of the current
-- year (entry INM 901 of the current fiscal year); INM-EL3 written off; INM-SUB1 a grant.
INSERT INTO tbtipoamortizacioncabecera (idtipoamortizacion, desctipoamortizacion, vidautil, porcentajereposicion) VALUES
    ('LIN10', 'Lineal 10 años', 10, 0), ('DEG4', 'Degresiva 4 años', 4, 0) ON CONFLICT DO NOTHING;
INSERT INTO tbtipoamortizacionlinea (idlineatipoamortizacion, idtipoamortizacion, "naño", porcentajeamortizar) VALUES
    (370001, 'DEG4', 1, 40), (370002, 'DEG4', 2, 30), (370003, 'DEG4', 3, 20), (370004, 'DEG4', 4, 10) ON CONFLICT DO NOTHING;

INSERT INTO tbplancontable (idejercicio, idccontable, descccontable, auxiliar)
SELECT to_char(now(), 'YYYY'), c, d, true
  FROM (VALUES ('281300001', 'Amortización acumulada maquinaria'), ('681300001', 'Amortización maquinaria'),
               ('671000001', 'Pérdidas del inmovilizado')) v(c, d)
ON CONFLICT DO NOTHING;

INSERT INTO tbmaestrogrupoamortizacion (idgrupoamortiz, descgrupoamortiz, idtipoamortiz, ccfondoamortiz, ccgastoamortiz,
                                        ccperdidasinmov) VALUES
    ('MAQ', 'Maquinaria', 'LIN10', '281300001', '681300001', '671000001'),
    ('EQI', 'Equipos informáticos', 'DEG4', '281300001', '681300001', '671000001') ON CONFLICT DO NOTHING;

INSERT INTO tbmaestroestadoamortizacion (idestado, descestado, sujetoamortizacioncontable, sujetoamortizaciontecnica,
                                         sujetoamortizacionfiscal, amortizable) VALUES
    ('ACT', 'En uso', true, true, true, true), ('PAR', 'Parado', false, false, false, false) ON CONFLICT DO NOTHING;

INSERT INTO tbmaestrotipoelemento (idtipoelemento, desctipoelemento) VALUES ('MAT', 'Material') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrofamiliaelemento (idtipoelemento, idfamiliaelemento, descfamiliaelemento) VALUES
    ('MAT', 'MAQ', 'Maquinaria') ON CONFLICT DO NOTHING;

INSERT INTO tbmaestroinmovilizado (idinmovilizado, descinmovilizado, fechainmovilizado) VALUES
    ('INM01', 'Nave de producción', '2024-01-01') ON CONFLICT DO NOTHING;

INSERT INTO tbmaestroelementoamortizable (idelemento, descelemento, idinmovilizado, idgrupoamortizacion, idactivo, idestado,
    idtipoelemento, idfamiliaelemento, fechacompra, fechainiciocontabilizacion, pormeses, amortizacionautomatica, subvencion, baja,
    idcodigoamortizacioncontable, idcodigoamortizaciontecnica, idcodigoamortizacionfiscal, vidacontableelemento,
    dotacioncontableelementoa, porcentajeanualcontable,
    valortotalelementoa, valortotalelementob, valortotalrevalelementoa, valortotalrevalelementob, valorresiduala, valorresidualb,
    valoramortizadoelementoa, valoramortizadoelementob, valornetocontableelementoa, valornetocontableelementob,
    fechaultimacontabilizacion, mesultimocontabilizado, "añoultimocontabilizado", valorultimocontabilizadoa,
    valorultimocontabilizadob, idejercicio, nasiento, fechabaja) VALUES
    ('INM-EL1', 'Prensa hidráulica', 'INM01', 'MAQ', 'PRENSA1', 'ACT', 'MAT', 'MAQ', '2024-01-01', '2024-01-01', true, true, false, false,
     'LIN10', 'LIN10', 'LIN10', 10, 1200, 10,
     12000, 12000, 12000, 12000, 0, 0, 0, 0, 12000, 12000, NULL, NULL, NULL, 0, 0, NULL, NULL, NULL),
    ('INM-EL2', 'Servidor', 'INM01', 'EQI', NULL, 'ACT', 'MAT', NULL, date_trunc('year', now()), date_trunc('year', now()), true, true, false, false,
     'DEG4', 'DEG4', 'DEG4', 4, 1920, 40,
     4800, 4800, 4800, 4800, 0, 0, 320, 320, 4480, 4480,
     date_trunc('year', now()) + interval '2 month' - interval '1 day', 2, extract(year FROM now()), 160, 160,
     to_char(now(), 'YYYY'), 901, NULL),
    ('INM-EL3', 'Carretilla retirada', 'INM01', 'MAQ', NULL, 'PAR', 'MAT', NULL, '2020-01-01', '2020-01-01', true, true, false, true,
     'LIN10', 'LIN10', 'LIN10', 10, 500, 10,
     5000, 5000, 5000, 5000, 0, 0, 2000, 2000, 3000, 3000, NULL, NULL, NULL, 0, 0, NULL, NULL, '2024-01-01'),
    ('INM-SUB1', 'Subvención maquinaria', 'INM01', 'MAQ', NULL, 'ACT', NULL, NULL, '2024-01-01', '2024-01-01', true, true, true, false,
     'LIN10', 'LIN10', 'LIN10', 10, 300, 10,
     3000, 3000, 3000, 3000, 0, 0, 0, 0, 3000, 3000, NULL, NULL, NULL, 0, 0, NULL, NULL, NULL)
ON CONFLICT DO NOTHING;

-- INM-EL2's two runs, posted in one entry.
INSERT INTO tbamortizacionregistro (idamortizacionregistro, idelemento, idgrupoamortizacion, fechacontabilizacion,
    mescontabilizacion, "añocontabilizacion", valoramortizadoa, valoramortizadob, valoramortizadoplusvaliaa,
    valoramortizadoplusvaliab, idejercicio, nasiento) VALUES
    (370101, 'INM-EL2', 'EQI', date_trunc('year', now()) + interval '1 month' - interval '1 day', 1, extract(year FROM now()),
     160, 160, 0, 0, to_char(now(), 'YYYY'), 900),
    (370102, 'INM-EL2', 'EQI', date_trunc('year', now()) + interval '2 month' - interval '1 day', 2, extract(year FROM now()),
     160, 160, 0, 0, to_char(now(), 'YYYY'), 901)
ON CONFLICT DO NOTHING;
INSERT INTO tbdiariocontable (idapunte, idejercicio, nasiento, fechaapunte, fechavalor, idccontable, descapunte, dh,
                              impapuntea, impapunteb, impdebea, imphabera, impdebeb, imphaberb, idtipoapunte, ndocumento)
VALUES (370201, to_char(now(), 'YYYY'), 900, date_trunc('year', now()) + interval '1 month' - interval '1 day',
        date_trunc('year', now()) + interval '1 month' - interval '1 day', '681300001', 'Amortización INM-EL2', 'D',
        160, 160, 160, 0, 160, 0, 14, 'INM-EL2'),
       (370202, to_char(now(), 'YYYY'), 900, date_trunc('year', now()) + interval '1 month' - interval '1 day',
        date_trunc('year', now()) + interval '1 month' - interval '1 day', '281300001', 'Amortización INM-EL2', 'H',
        160, 160, 0, 160, 0, 160, 14, 'INM-EL2'),
       (370203, to_char(now(), 'YYYY'), 901, date_trunc('year', now()) + interval '2 month' - interval '1 day',
        date_trunc('year', now()) + interval '2 month' - interval '1 day', '681300001', 'Amortización INM-EL2', 'D',
        160, 160, 160, 0, 160, 0, 14, 'INM-EL2'),
       (370204, to_char(now(), 'YYYY'), 901, date_trunc('year', now()) + interval '2 month' - interval '1 day',
        date_trunc('year', now()) + interval '2 month' - interval '1 day', '281300001', 'Amortización INM-EL2', 'H',
        160, 160, 0, 160, 0, 160, 14, 'INM-EL2')
ON CONFLICT DO NOTHING;

INSERT INTO tbmaestroelementoamortizubicacion (idlineaubicacion, idelemento, fecha, idcentrogestion, cantidad, ubicacion) VALUES
    (370301, 'INM-EL1', '2024-01-01', 'CG01', 1, 'Nave 1') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroelementoamortizanalitica (idlineaanalitica, idelemento, idcentrogestion, porcentaje) VALUES
    (370401, 'INM-EL1', 'CG01', 100) ON CONFLICT DO NOTHING;
INSERT INTO tbelementosubvencion (idelementosubvencion, idelemento, idsubvencion, fechasubvencion, porcentaje) VALUES
    (370501, 'INM-EL1', 'INM-SUB1', '2024-01-01', 25) ON CONFLICT DO NOTHING;
INSERT INTO tbelementoplusvalia ("año", coeficiente, descripcion) VALUES (2024, 1.02, 'Coeficiente 2024') ON CONFLICT DO NOTHING;

-- The counter of the elements made from purchase invoices (InversionFacturaCompra, frmElementos).
INSERT INTO tbmaestrocontador (idcontador, desccontador, texto, contador, longitud, numerico)
VALUES ('INMEL', 'Elementos amortizables', 'EA', 1, 5, false) ON CONFLICT DO NOTHING;
INSERT INTO tbentidadcontador (entidad, idcontador, predeterminado) VALUES ('ElementoAmortizable', 'INMEL', true) ON CONFLICT DO NOTHING;

-- The templates of the depreciation entry (073 PrcCrearAsientoAmortizacion): the fund is credited
-- and the expense debited, each on the account of the element's group when it has one.
INSERT INTO tbplantillacontabilizacion (idplantilla, tipo, idmetodo, idccontable, dh, descapunte, seleccion) VALUES
    ('INM', 'Amortizacion', 'CuentaFondo', '281300001', 'H', ' Fondo', true),
    ('INM', 'Amortizacion', 'CuentaGasto', '681300001', 'D', ' Gasto', true),
    ('INM', 'Amortizacion', 'CuentaFondoPlusvalia', '281300001', 'H', ' Fondo plusvalía', true),
    ('INM', 'Amortizacion', 'CuentaGastoPlusvalia', '681300001', 'D', ' Gasto plusvalía', true)
ON CONFLICT DO NOTHING;

-- The closing periods of the current fiscal year, which the posting of a depreciation checks
-- (0 opening, 1..12 the months, 13 regularisation, 14 closing).
INSERT INTO tbmaestrocierre (idejercicio, idmescierre, descmescierre, fechadesde, fechahasta, secuencia)
SELECT to_char(now(), 'YYYY'), m, CASE m WHEN 0 THEN 'Apertura' WHEN 13 THEN 'Regularización' WHEN 14 THEN 'Cierre' ELSE 'Mes ' || m END,
       CASE WHEN m BETWEEN 1 AND 12 THEN date_trunc('year', now()) + (m - 1) * interval '1 month' END,
       CASE WHEN m BETWEEN 1 AND 12 THEN date_trunc('year', now()) + m * interval '1 month' - interval '1 day' END, m
  FROM generate_series(0, 14) m
ON CONFLICT DO NOTHING;

-- Elements made from invoices are numbered by a counter (1; 0 typed by hand).
INSERT INTO tbparametro (idparametro, descparametro, valor) VALUES ('INMOV_AUTO', 'Numeración automática de elementos amortizables', '1')
ON CONFLICT DO NOTHING;

-- A purchase invoice of two machine parts to invest in elements (InversionFacturaCompra).
INSERT INTO tbfacturacompracabecera (idfactura, nfactura, fechafactura, cambioa, cambiob, estado)
VALUES (370601, 'FC-INM-1', '2025-03-10', 1, 1, 0) ON CONFLICT DO NOTHING;
INSERT INTO tbfacturacompralinea (idlineafactura, idfactura, descarticulo, cantidad, precio, importe, importea, importeb) VALUES
    (370611, 370601, 'Fresadora', 1, 2400, 2400, 2400, 2400),
    (370612, 370601, 'Utillaje de la fresadora', 1, 600, 600, 600, 600)
ON CONFLICT DO NOTHING;

-- Two lathes bought on one invoice (FC-INM-2), each made an element from its line, to write off:
-- INM-EL4 whole ("Dar de Baja"; LIN10 since 2023, depreciated to the end of 2024: 2 years of 10%),
-- INM-EL5 in part ("Dar Baja parcial", which dates it on its last depreciation: LIN10 since two years
-- before this one, depreciated to the end of January of this year: 25 months of 40).
INSERT INTO tbfacturacompracabecera (idfactura, nfactura, fechafactura, cambioa, cambiob, estado)
VALUES (370602, 'FC-INM-2', '2023-01-01', 1, 1, 0) ON CONFLICT DO NOTHING;
INSERT INTO tbfacturacompralinea (idlineafactura, idfactura, descarticulo, cantidad, precio, importe, importea, importeb,
                                  idccontable, estadoinmovilizado) VALUES
    (370621, 370602, 'Torno', 1, 6000, 6000, 6000, 6000, '213000001', true),
    (370622, 370602, 'Torno pequeño', 1, 4800, 4800, 4800, 4800, '213000001', true)
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroelementoamortizable (idelemento, descelemento, idinmovilizado, idgrupoamortizacion, idestado,
    idtipoelemento, fechacompra, fechainiciocontabilizacion, pormeses, amortizacionautomatica, subvencion, baja,
    idcodigoamortizacioncontable, idcodigoamortizaciontecnica, idcodigoamortizacionfiscal, vidacontableelemento,
    dotacioncontableelementoa, porcentajeanualcontable,
    valortotalelementoa, valortotalelementob, valortotalrevalelementoa, valortotalrevalelementob, valorresiduala, valorresidualb,
    valoramortizadoelementoa, valoramortizadoelementob, valornetocontableelementoa, valornetocontableelementob,
    fechaultimacontabilizacion, mesultimocontabilizado, "añoultimocontabilizado", nfactura) VALUES
    ('INM-EL4', 'Torno', 'INM01', 'MAQ', 'ACT', 'MAT', '2023-01-01', '2023-01-01', true, true, false, false,
     'LIN10', 'LIN10', 'LIN10', 10, 600, 10, 6000, 6000, 6000, 6000, 0, 0, 1200, 1200, 4800, 4800, '2024-12-31', 12, 2024, 'FC-INM-2'),
    ('INM-EL5', 'Torno pequeño', 'INM01', 'MAQ', 'ACT', 'MAT', date_trunc('year', now()) - interval '2 year', date_trunc('year', now()) - interval '2 year',
     true, true, false, false, 'LIN10', 'LIN10', 'LIN10', 10, 480, 10, 4800, 4800, 4800, 4800, 0, 0, 1000, 1000, 3800, 3800,
     date_trunc('year', now()) + interval '1 month' - interval '1 day', 1, extract(year FROM now()), 'FC-INM-2')
ON CONFLICT DO NOTHING;
INSERT INTO tbelementoamortizablefcl (idelemento, idlineafactura, idfactura, importea, importeb) VALUES
    ('INM-EL4', 370621, 370602, 6000, 6000), ('INM-EL5', 370622, 370602, 4800, 4800) ON CONFLICT DO NOTHING;
-- INM-EL4's depreciation is split 60/40 between administration and production.
INSERT INTO tbmaestroelementoamortizanalitica (idlineaanalitica, idelemento, idcentrogestion, idcentrocoste, porcentaje) VALUES
    (370402, 'INM-EL4', 'CG01', 'ADMMADGEN', 60), (370403, 'INM-EL4', 'CG01', 'PRDBCNGEN', 40) ON CONFLICT DO NOTHING;

-- A compressor bought in 2024 (INM-EL6: 5000, LIN10, 1000 depreciated to the end of January of this
-- year) with its revaluation gain pending (CIPlusvalias): 2024's coefficient of 1.02 gives it 100 of
-- gain, 20 of it depreciated.
INSERT INTO tbmaestroelementoamortizable (idelemento, descelemento, idinmovilizado, idgrupoamortizacion, idestado,
    idtipoelemento, fechacompra, fechainiciocontabilizacion, pormeses, amortizacionautomatica, subvencion, baja,
    idcodigoamortizacioncontable, idcodigoamortizaciontecnica, idcodigoamortizacionfiscal, vidacontableelemento,
    dotacioncontableelementoa, porcentajeanualcontable,
    valortotalelementoa, valortotalelementob, valortotalrevalelementoa, valortotalrevalelementob, valorresiduala, valorresidualb,
    valoramortizadoelementoa, valoramortizadoelementob, valornetocontableelementoa, valornetocontableelementob,
    fechaultimacontabilizacion, mesultimocontabilizado, "añoultimocontabilizado") VALUES
    ('INM-EL6', 'Compresor', 'INM01', 'MAQ', 'ACT', 'MAT', '2024-01-01', '2024-01-01', true, true, false, false,
     'LIN10', 'LIN10', 'LIN10', 10, 500, 10, 5000, 5000, 5000, 5000, 0, 0, 1000, 1000, 4000, 4000,
     date_trunc('year', now()) + interval '1 month' - interval '1 day', 1, extract(year FROM now()))
ON CONFLICT DO NOTHING;
