-- 071 EMCS: its parameters (test mode off, the folder of the message files relative to the
-- program's folder, the counter of received DAAs), the addresses of the agency's services
-- (tbEMCSCodigos, code type -1: the settings EMCSSettings reads) pointed at the local stand-in
-- (stubs/AeatEmcs, README's start command), and an intra-community e-DA ready to be sent.
INSERT INTO tbparametro (idparametro, descparametro, valor) VALUES
 ('EMCSPRUEBA', 'EMCS: modo pruebas (los mensajes van a los servicios de pruebas de la AEAT)', '0'),
 ('EMCSRUTPRO', 'EMCS: carpeta de los ficheros de mensajes procesados', 'EMCS'),
 ('EMCSCONTRC', 'EMCS: contador de los DAA recibidos', 'DAARC'),
 ('EMCSCERTSN', 'EMCS: número de serie del certificado de firma', '')
ON CONFLICT DO NOTHING;

INSERT INTO tbemcscodigos (idcodigo, tipocodigo, desccodigo) VALUES
 ('Ie815VX', -1, 'http://localhost:18815/emcs/Ie815V32'),
 ('Ie815VXPruebas', -1, 'http://localhost:18815/emcs/Ie815V32'),
 ('Ie810VX', -1, 'http://localhost:18815/emcs/Ie810V32'),
 ('Ie810VXPruebas', -1, 'http://localhost:18815/emcs/Ie810V32'),
 ('Ie818VX', -1, 'http://localhost:18815/emcs/Ie818V32'),
 ('Ie818VXPruebas', -1, 'http://localhost:18815/emcs/Ie818V32')
ON CONFLICT DO NOTHING;

INSERT INTO tbdaacabecera (iddaa, ndaa, testemcs, emisormensaje, nombreemisormensaje, fechapreparacion,
  horapreparacion, tipoinformacion, lenguagruposdatos, tipodaa, tipoenviodaa, daarecepcion,
  synolorexpedidor, expedidor, direccionexpedidor, codpostalexpedidor, poblacionexpedidor,
  synolorlugardespacho, lugardespacho, direccionlugardespacho, codpostallugardespacho, poblacionlugardespacho,
  synolordestinatario, destinatario, direcciondestinatario, codpostaldestinatario, poblaciondestinatario,
  idcaelugarentrega, razonsociallugarentrega, direccionlugarentrega, codpostallugarentrega, poblacionlugarentrega,
  codigoaduanadespacho, tipogarante, idmodotransporte, duraciontransporte, codigotipodestino, organizaciontransporte,
  numerodocumento, fechadocumento, fechadespacho, horadespacho)
VALUES ('e7100000-0000-0000-0000-000000000001', 'DAA071-1', false, 'B00000071', 'Bodegas Prueba EMCS', '2026-12-01',
  '2026-12-01 09:00:00', '1', 'es', 0, 1, false,
  'ES00000000071E', 'Bodegas Prueba EMCS', 'Calle Mayor 1', '26001', 'Logroño',
  'ES00000000071E', 'Bodegas Prueba EMCS', 'Calle Mayor 1', '26001', 'Logroño',
  'FR00000000071D', 'Caves de Bordeaux', 'Rue du Port 5', '33000', 'Bordeaux',
  'FR00000000071D', 'Caves de Bordeaux', 'Rue du Port 5', '33000', 'Bordeaux',
  'ES000260', '1', '3', 'D02', 1, '1',
  'FV071-1', '2026-12-01', '2026-12-02', '2026-12-02 08:00:00')
ON CONFLICT DO NOTHING;

INSERT INTO tbdaalinea (iddaalinea, iddaa, numeroregistro, codigoproductoimpuestos, codnc1, volumen_litros,
  pesobruto_kg, pesoneto_kg, grado, epigrafeproducto, categoriaproductovitivinicola, descripcion, nombremarca,
  tieneperdidasexcesos, qexcesofalta, qrechazada)
VALUES ('e7100000-0000-0000-0000-000000000101', 'e7100000-0000-0000-0000-000000000001', '1', 'W200', '22042138', 750,
  1200, 1000, 13.5, 'W200', '1', 'Vino tinto crianza', 'Prueba', false, 0, 0)
ON CONFLICT DO NOTHING;

-- A code of the list the EMCS code maintenance (025 MntoCodigosEMCS) keeps.
INSERT INTO tbemcscodigos (idcodigo, tipocodigo, desccodigo) VALUES ('GRIPE', 500, 'Gripe') ON CONFLICT DO NOTHING;
-- The company's excise number, on the consignors' list (code type 400) the DAA screen offers.
INSERT INTO tbemcscodigos (idcodigo, tipocodigo, desccodigo) VALUES ('ES00000000071E', 400, 'Bodegas Prueba EMCS') ON CONFLICT DO NOTHING;
