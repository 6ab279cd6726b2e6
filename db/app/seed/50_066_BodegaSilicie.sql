-- 066/010 BodegaSilicie: the SILICIE code lists (the list LC holds the agency's service addresses,
-- pointed at the local stand-in stubs/AeatSilicie on port 18466; the tests point them at theirs),
-- the SILICIE parameters, a warehouses' ledger model, a tax warehouse (SYNOLOR ES00001V1000A, of the
-- company's NIF A00000000) with
-- its stock movements, two pending entries, and one row of each master the SILICIE screens edit.
INSERT INTO tbbdgsilicielistacodigos (idlista, desclista, expertisenum) VALUES
    ('A1', 'Claves de producto', 1), ('A2', 'Tipos de movimiento', 2), ('A3', 'Diferencias de menos', 3),
    ('A4', 'Regímenes fiscales', 4), ('A5', 'Tipos de operación', 5), ('A6', 'Tipos de justificante', 6),
    ('A7', 'Tipos de documento identificativo', 7), ('A8', 'Unidades de medida', 8), ('A9', 'Tipos de envase', 9),
    ('A10', 'Motivos de anulación', 10), ('A11', 'Tipos de asiento', 11), ('A12', 'Claves de factura simplificada', 12),
    ('A13', 'Unidades de venta', 13), ('A14', 'Tipos de dirección', 14),
    ('LC', 'Servicios SILICIE (Agencia Estatal)', 100)
ON CONFLICT DO NOTHING;

INSERT INTO tbbdgsilicielistacodigoslinea (idlista, idcodigo, desccodigo) VALUES
    ('A1', 'V1', 'Vino tranquilo'), ('A1', 'V2', 'Vino espumoso'),
    ('A2', 'A00', 'Existencias iniciales'), ('A2', 'A01', 'Entrada de productos'), ('A2', 'A02', 'Salida de productos'),
    ('A3', 'D01', 'Pérdidas en almacenamiento'),
    ('A4', 'R01', 'Régimen suspensivo'),
    ('A5', 'T01', 'Mezcla'),
    ('A6', 'J01', 'Albarán'), ('A6', 'J02', 'e-DA'),
    ('A7', 'NIF', 'NIF'), ('A7', 'OTR', 'Otro documento'),
    ('A8', 'LTR', 'Litros'), ('A8', 'KGM', 'Kilogramos'),
    ('A9', 'BO', 'Botella'), ('A9', 'GR', 'Granel'),
    ('A10', 'M1', 'Error en los datos del asiento'), ('A10', 'M2', 'Asiento duplicado'),
    ('A11', 'A', 'Alta'), ('A11', 'B', 'Baja'),
    ('A12', 'F1', 'Factura simplificada'),
    ('A13', 'UN', 'Unidad'),
    ('A14', 'D1', 'Dirección del establecimiento'),
    ('LC', 'ImpuestosAlcoholSuministro', 'http://localhost:18466/silicie/IESA1V1'),
    ('LC', 'ImpuestosAlcoholConsulta', 'http://localhost:18466/silicie/IESA2V1'),
    ('LC', 'ImpuestosAlmacenesSuministro', 'http://localhost:18466/silicie/IESM1V1'),
    ('LC', 'ImpuestosAlmacenesConsulta', 'http://localhost:18466/silicie/IESM2V1'),
    ('LC', 'ImpuestosHidrocarburosSuministro', 'http://localhost:18466/silicie/IESH1V1'),
    ('LC', 'ImpuestosHidrocarburosConsulta', 'http://localhost:18466/silicie/IESH2V1'),
    ('LC', 'ImpuestosTabacoSuministro', 'http://localhost:18466/silicie/IEST1V1'),
    ('LC', 'ImpuestosTabacoConsulta', 'http://localhost:18466/silicie/IEST2V1'),
    ('LC', 'AnulacionAsiento', 'http://localhost:18466/silicie/IESX4V1'),
    ('LC', 'ConsultaExistencias', 'http://localhost:18466/silicie/IESX3V1'),
    ('LC', 'ImpuestosAlcoholSuministroPruebas', 'http://localhost:18466/silicie/IESA1V1'),
    ('LC', 'ImpuestosAlcoholConsultaPruebas', 'http://localhost:18466/silicie/IESA2V1'),
    ('LC', 'ImpuestosAlmacenesSuministroPruebas', 'http://localhost:18466/silicie/IESM1V1'),
    ('LC', 'ImpuestosAlmacenesConsultaPruebas', 'http://localhost:18466/silicie/IESM2V1'),
    ('LC', 'ImpuestosHidrocarburosSuministroPruebas', 'http://localhost:18466/silicie/IESH1V1'),
    ('LC', 'ImpuestosHidrocarburosConsultaPruebas', 'http://localhost:18466/silicie/IESH2V1'),
    ('LC', 'ImpuestosTabacoSuministroPruebas', 'http://localhost:18466/silicie/IEST1V1'),
    ('LC', 'ImpuestosTabacoConsultaPruebas', 'http://localhost:18466/silicie/IEST2V1'),
    ('LC', 'AnulacionAsientoPruebas', 'http://localhost:18466/silicie/IESX4V1'),
    ('LC', 'ConsultaExistenciasPruebas', 'http://localhost:18466/silicie/IESX3V1')
ON CONFLICT DO NOTHING;

INSERT INTO tbparametro (idparametro, descparametro, valor, idgrupo) VALUES
    ('SIL_HACIEN', 'SILICIE: hacienda a la que se presenta (0 estatal)', '0', 'SILICIE'),
    ('SIL_NUMREG', 'SILICIE: número máximo de asientos por envío', '100', 'SILICIE'),
    ('SIL_LOG', 'SILICIE: carpeta de los ficheros enviados y recibidos', 'SilicieLog', 'SILICIE'),
    ('SIL_NSCERT', 'SILICIE: número de serie del certificado', '', 'SILICIE'),
    ('SIL_SOCERT', 'SILICIE: solicitar el certificado en cada envío', '0', 'SILICIE'),
    ('SIL_MODPRU', 'SILICIE: entorno de pruebas', '0', 'SILICIE'),
    ('SIL_MODELO', 'SILICIE: modelo predeterminado', 'S066ALM', 'SILICIE'),
    ('SIL_BARRIC', 'SILICIE: separar el vino en barrica por tipo de depósito', '0', 'SILICIE'),
    ('SIL_TIPENV', 'SILICIE: tipo de envase por tipo de depósito', '0', 'SILICIE')
ON CONFLICT DO NOTHING;

INSERT INTO tbbdgmodelo (idmodelo, descmodelo, idclasificacionmodelo) VALUES
    ('S066ALM', 'SILICIE almacenes fiscales', 11), ('S066ALC', 'SILICIE productos alcohólicos', 10)
ON CONFLICT DO NOTHING;
INSERT INTO tbbdgmodelotipomovimiento (idmodelo, idmodelotipomovimiento, descmodelotipomovimiento, clasemovimiento) VALUES
    ('S066ALM', 'A00', 'Existencias iniciales', 2), ('S066ALM', 'A01', 'Entrada de productos', 0),
    ('S066ALM', 'A02', 'Salida de productos', 1)
ON CONFLICT DO NOTHING;

INSERT INTO tbmaestroudmedida (idudmedida, descudmedida, udmedidasilicie) VALUES ('S066L', 'Litro', 'LTR') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroalmacen (idalmacen, descalmacen, idcae) VALUES ('S066ALM', 'Depósito fiscal SILICIE', 'ES00001V1000A') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, activo, idudinterna, idudventa) VALUES ('S066-VINO', 'Vino tinto a granel', true, 'S066L', 'S066L') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrotipomovimiento (idtipomovimiento, codtipomovimiento, desctipomovimiento, tipomovimientosilicie, tipojustificantesilicie) VALUES
    (9661, 'S066E', 'Entrada a depósito fiscal', 'A01', 'J01'), (9662, 'S066S', 'Salida de depósito fiscal', 'A02', 'J01')
ON CONFLICT DO NOTHING;
INSERT INTO tbhistoricomovimiento (idlineamovimiento, idmovimiento, idarticulo, idalmacen, fechadocumento, idtipomovimiento, cantidad, documento) VALUES
    (966100, 9661, 'S066-VINO', 'S066ALM', '2026-04-01', 9661, 500, 'ENT-0401'),
    (966101, 9661, 'S066-VINO', 'S066ALM', '2026-05-10', 9661, 1000, 'ENT-0510'),
    (966102, 9662, 'S066-VINO', 'S066ALM', '2026-05-12', 9662, -300, 'SAL-0512')
ON CONFLICT DO NOTHING;

INSERT INTO tbbdgsilicieasiento (idasiento, idmodelo, idmodelotipomovimiento, nifes, synolores, numrefinterno, fechamovimiento,
                                 fecharegistrocontable, tipomovimiento, tipojustificante, numjustificante, epigrafe, codigoepigrafe,
                                 claveproducto, descripcionproducto, refproducto, unidadmedida, cantidad, idarticulo, esagregado, apertura) VALUES
    ('e0660000-0000-0000-0000-000000000001', 'S066ALM', 'A01', 'A00000000', 'ES00001V1000A', '0000000001', '2026-03-02', '2026-03-02',
     'A01', 'J01', 'ENT-0302', 'B1', 'V1', 'V1', 'Vino tinto a granel', 'S066-VINO', 'LTR', 250, 'S066-VINO', false, false),
    ('e0660000-0000-0000-0000-000000000002', 'S066ALM', 'A02', 'A00000000', 'ES00001V1000A', '0000000002', '2026-03-05', '2026-03-05',
     'A02', 'J01', 'SAL-0305', 'B1', 'V1', 'V1', 'Vino tinto a granel', 'S066-VINO', 'LTR', 120, 'S066-VINO', false, false)
ON CONFLICT DO NOTHING;

INSERT INTO tbmaestrotipocliente (idtipocliente, desctipocliente, tipodocumentoidentsilicie) VALUES ('S066TC', 'Distribuidor de bebidas', 'NIF') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocliente (idcliente, desccliente, cifcliente, idtipocliente, idcae) VALUES ('S066CLI', 'Bodegas del Norte', 'B00000067', 'S066TC', 'ES00002V1000B') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrotipoalbaran (idtipoalbaran, desctipoalbaran, tipojustificantesilicie) VALUES ('S066TA', 'Albarán con justificante SILICIE', 'J01') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrotipoarticulo (idtipo, desctipo, epigrafesilicie, claveproductosilicie) VALUES ('S066TP', 'Vinos a granel', 'B1', 'V1') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrotipoiva (idtipoiva, desctipoiva, regimensilicie) VALUES ('S066IV', 'IVA vinos SILICIE', 'R01') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrotipodocumento (idtipodocumento, desctipodocumento, tipodocumentosilicie, tipodireccionsilicie) VALUES ('S066TD', 'Documento de salida', 'NIF', 'D1') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgtipooperacion (idtipooperacion, desctipooperacion, tipooperacionsilicie, tipomovimientoorigensilicie, tipomovimientodestinosilicie) VALUES ('S066OP', 'Coupage SILICIE', 'T01', 'A02', 'A01') ON CONFLICT DO NOTHING;
