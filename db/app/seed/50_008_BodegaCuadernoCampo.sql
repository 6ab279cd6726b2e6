-- 008 BodegaCuadernoCampo: the field notebook's masters, a vineyard with its SIGPAC parcel and its
-- zone, a work on it with labour and a treatment reported, the notebooks' counter and notebook CC008-1.
INSERT INTO tbbdgmaestrogestionplagas (clavedeclaracion, descgestionplagas) VALUES ('GIP', 'Gestión integrada de plagas'), ('ECO', 'Producción ecológica') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgmaestroairelibre (clavedeclaracion, descairelibre) VALUES ('AL', 'Aire libre'), ('PR', 'Protegido') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgriego (idriego, descriego, clavedeclaracion) VALUES ('SEC', 'Secano', 'SEC'), ('GOT', 'Goteo', 'GOT') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgmaestrousosigpac (idusosigpac, descusosigpac) VALUES ('VI', 'Viñedo') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgmaestroproblematicafitosanitaria (idproblematicafitosanitaria, descproblematicafitosanitaria) VALUES ('MILDIU', 'Mildiu'), ('OIDIO', 'Oídio') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgmaestroeficacia (ideficacia, desceficacia) VALUES ('B', 'Buena'), ('R', 'Regular') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgmaestromedidaintervencion (idmedidaintervencion, descmedidaintervencion) VALUES ('QUIM', 'Control químico') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgmaestrojustificacionfitosanitaria (idjustificacionfitosanitaria, descjustificacionfitosanitaria) VALUES ('UMBRAL', 'Umbral superado') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgmaestromaterialanalizado (idmaterialanalizado, descmaterialanalizado) VALUES ('HOJA', 'Hoja'), ('UVA', 'Uva') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgmaestrotipoabono (idtipoabono, desctipoabono) VALUES ('ORG', 'Orgánico') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgmaestrotipofertilizacion (idtipofertilizacion, desctipofertilizacion) VALUES ('FOND', 'Abonado de fondo') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgmaestrotipozonaespecifica (idtipozonaespecifica, desctipozonaespecifica) VALUES ('ZEPA', 'Zona de especial protección para las aves') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgmaestroprovinciasigpac (idprovinciasigpac, descprovinciasigpac) VALUES ('26', 'La Rioja') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgmaestromunicipiosigpac (idmunicipiosigpac, descmunicipiosigpac, idprovinciasigpac) VALUES ('26-102', 'Haro', '26') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgmaestroregistrofitosanitario (idregistrofitosanitario, descregistrofitosanitario) VALUES ('ES-00008', 'Azufre mojable 80') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgdeclaracionestado (iddeclaracionestado, descdeclaracionestado) VALUES ('ABIERTO', 'Abierto'), ('CERRADO', 'Cerrado') ON CONFLICT DO NOTHING;

INSERT INTO tbbdgfinca (idfinca, cfinca, descfinca) VALUES ('00800000-0000-0000-0000-0000000000f1', 'F008-1', 'Viña del Cerro') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgfincasigpac (idfincasigpac, idfinca, idprovinciasigpac, idmunicipiosigpac, poligono, parcela, recinto, idusosigpac, superficie)
VALUES ('00800000-0000-0000-0000-0000000000a1', '00800000-0000-0000-0000-0000000000f1', '26', '26-102', '5', '120', '1', 'VI', 2.5) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgmaestrozonaespecifica (idzonaespecifica, nzonaespecifica, desczonaespecifica, idtipozonaespecifica)
VALUES ('00800000-0000-0000-0000-0000000000e1', 'ZE008', 'Riberas del Ebro', 'ZEPA') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgfincazonaespecifica (idzonaespecifica, idfinca) VALUES ('00800000-0000-0000-0000-0000000000e1', '00800000-0000-0000-0000-0000000000f1') ON CONFLICT DO NOTHING;

INSERT INTO tbmaestrocontador (idcontador, desccontador, texto, contador, longitud, numerico)
VALUES ('CC008', 'Cuadernos de campo', 'CC008-', 2, 1, false) ON CONFLICT DO NOTHING;
INSERT INTO tbentidadcontador (entidad, idcontador, predeterminado) VALUES ('BdgCuadernoCampoEstatalCabecera', 'CC008', true) ON CONFLICT DO NOTHING;

INSERT INTO tbbdgcuadernocampoestatalcabecera (idcuaderno, ncuaderno, idcontador, desccuaderno, fechadesde, fechahasta, idcuadernoestado, sololectura,
    razonsocialexplotacion, cifexplotacion, aplicatratamientosemilla)
VALUES ('00800000-0000-0000-0000-0000000000c1', 'CC008-1', 'CC008', 'Cuaderno 2026 Viña del Cerro', '2026-01-01', '2026-12-31', 'ABIERTO', false,
    'Bodegas del Cerro', 'B00800001', false) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgcuadernocampoestatalparcelasagro (idlinea, idcuaderno, idfinca, idprovinciasigpac, idmunicipiosigpac, poligono, parcela, recinto, idusosigpac, superficie, clavegestionplagas)
VALUES ('00800000-0000-0000-0000-0000000000b1', '00800000-0000-0000-0000-0000000000c1', '00800000-0000-0000-0000-0000000000f1', '26', '26-102', '5', '120', '1', 'VI', 2.5, 'GIP') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgcuadernocampoestatalfitosanitario (idlinea, idcuaderno, idtiporegistro, fecha, idfinca, idarticulo, descarticulo, idregistrofitosanitario, cantidad, idproblematicafitosanitaria, ideficacia)
VALUES ('00800000-0000-0000-0000-0000000000b2', '00800000-0000-0000-0000-0000000000c1', 0, '2026-05-12', '00800000-0000-0000-0000-0000000000f1', 'FITO008', 'Azufre mojable', 'ES-00008', 12, 'OIDIO', 'B') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgcuadernocampoestatalcabecera (idcuaderno, ncuaderno, desccuaderno, fechadesde, fechahasta, sololectura)
VALUES ('00800000-0000-0000-0000-0000000000c2', 'CC008-CERRADO', 'Cuaderno 2025 (cerrado)', '2025-01-01', '2025-12-31', true) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgfinca (idfinca, cfinca, descfinca) VALUES ('00800000-0000-0000-0000-0000000000f2', 'F008-2', 'Viña del Llano') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrooperario (idoperario, descoperario) VALUES ('OP008', 'Aplicador de prueba') ON CONFLICT DO NOTHING;
UPDATE tbmaestrooperario SET numeroincripcionropo = 'ROPO-008', carnebasico = true, asesor = true, clavegestionplagas = 'GIP' WHERE idoperario = 'OP008';
INSERT INTO tbmaestrocentro (idcentro, desccentro) VALUES ('C008PULV', 'Pulverizador') ON CONFLICT DO NOTHING;
UPDATE tbmaestrocentro SET numeroincripcionroma = 'ROMA-008', fechaadquisicion = '2020-03-01' WHERE idcentro = 'C008PULV';
