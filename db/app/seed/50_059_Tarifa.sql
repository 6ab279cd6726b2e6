-- 059 Tarifa: two articles of a type and family of their own (VAT 21%), a general tariff pricing
-- both (one with a quantity scale), a tariff of maximum priority for 2025, the tariffs' states and
-- counter, the tariffs in course, two customers (one with the general tariff).
INSERT INTO tbmaestrotipoiva (idtipoiva, desctipoiva, factor) VALUES ('T21', 'General 21%', 21) ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrotipoarticulo (idtipo, desctipo) VALUES ('TT', 'Tipo de las tarifas') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrofamilia (idtipo, idfamilia, descfamilia) VALUES ('TT', 'TF1', 'Familia uno'), ('TT', 'TF2', 'Familia dos')
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, idtipo, idfamilia, idtipoiva, precioestandara, activo)
VALUES ('TAR-A1', 'Artículo de tarifa uno', 'TT', 'TF1', 'T21', 10, true),
       ('TAR-A2', 'Artículo de tarifa dos', 'TT', 'TF2', 'T21', 20, true),
       ('TAR-A3', 'Artículo de tarifa tres', 'TT', 'TF1', 'T21', 5, false)
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestromoneda (idmoneda, descmoneda, abreviatura, codigoiso, cambioa, cambiob, ndecimalesimp, ndecimalesprec)
VALUES ('EUR', 'Euro', '€', 'EUR', 1, 1, 2, 4) ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrotarifaestado (idestado, descestado) VALUES ('ACT', 'Activa'), ('BAJ', 'De baja');
INSERT INTO tbmaestrotarifa (idtarifa, desctarifa, idmoneda, fechadesde, fechahasta, tarifapvp, maxprioridad, idestado)
VALUES ('TGEN', 'Tarifa general', 'EUR', '2024-01-01', '2099-12-31', false, false, 'ACT'),
       ('TMAX', 'Tarifa de campaña', 'EUR', '2025-01-01', '2025-12-31', false, true, 'ACT')
ON CONFLICT DO NOTHING;
INSERT INTO tbtarifaarticulo (idtarifa, idarticulo, precio, pvp, udvaloracion, dto1, dto2, dto3)
VALUES ('TGEN', 'TAR-A1', 12, 14.52, 1, 5, 0, 0), ('TGEN', 'TAR-A2', 25, 30.25, 1, 0, 0, 0)
ON CONFLICT DO NOTHING;
INSERT INTO tbtarifaarticulolinea (idtarifa, idarticulo, qdesde, precio, pvp, dto1, dto2, dto3)
VALUES ('TGEN', 'TAR-A1', 100, 11, 13.31, 5, 0, 0) ON CONFLICT DO NOTHING;
INSERT INTO tbtarifaorden (idtarifa, orden) VALUES ('TGEN', 1);
INSERT INTO tbmaestrocontador (idcontador, desccontador, texto, contador, longitud, numerico)
VALUES ('TAR', 'Tarifas', 'T', 100, 3, false) ON CONFLICT DO NOTHING;
INSERT INTO tbentidadcontador (entidad, idcontador, predeterminado) VALUES ('Tarifa', 'TAR', true) ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocliente (idcliente, desccliente, idmoneda) VALUES ('TC01', 'Cliente de tarifas uno', 'EUR'), ('TC02', 'Cliente de tarifas dos', 'EUR')
ON CONFLICT DO NOTHING;
INSERT INTO tbclientetarifa (idcliente, idtarifa, orden) VALUES ('TC01', 'TGEN', 0) ON CONFLICT DO NOTHING;
