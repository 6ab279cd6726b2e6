-- 071 EMCS: the addresses of the agency's internal e-DA services (tbEMCSCodigos, code type -1)
-- pointed at the local stand-in (stubs/AeatEmcs), and an internal e-DA (a movement inside the
-- country, TipoEnvioDAA 0) ready to be sent, with its item.
INSERT INTO tbemcscodigos (idcodigo, tipocodigo, desccodigo) VALUES
 ('Ie115VX', -1, 'http://localhost:18815/emcs/Ie115V1'),
 ('Ie115VXPruebas', -1, 'http://localhost:18815/emcs/Ie115V1'),
 ('Ie110VX', -1, 'http://localhost:18815/emcs/Ie110V1'),
 ('Ie110VXPruebas', -1, 'http://localhost:18815/emcs/Ie110V1'),
 ('Ie118VX', -1, 'http://localhost:18815/emcs/Ie118V1'),
 ('Ie118VXPruebas', -1, 'http://localhost:18815/emcs/Ie118V1')
ON CONFLICT DO NOTHING;

INSERT INTO tbdaacabecera (iddaa, ndaa, testemcs, emisormensaje, nombreemisormensaje, fechapreparacion,
  horapreparacion, tipoinformacion, lenguagruposdatos, tipodaa, tipoenviodaa, daarecepcion, regimenfiscal,
  cifexpedidor, synolorexpedidor, expedidor, direccionexpedidor, codpostalexpedidor, poblacionexpedidor,
  tipodestinointerno, nifdestinatario, synolordestinatario, destinatario, direcciondestinatario, codpostaldestinatario,
  poblaciondestinatario, codigoaduanadespacho, idmodotransporte, duraciontransporte, organizaciontransporte,
  numerodocumento, fechadocumento, fechadespacho, horadespacho)
VALUES ('e7100000-0000-0000-0000-000000000002', 'DAAI071-1', false, 'B00000071', 'Bodegas Prueba EMCS', '2026-12-01',
  '2026-12-01 09:00:00', '1', 'es', 0, 0, false, '1',
  'B00000071', 'ES00000000071E', 'Bodegas Prueba EMCS', 'Calle Mayor 1', '26001', 'Logroño',
  '01', 'B00000072', 'ES00000000072E', 'Distribuciones del Norte', 'Calle Real 3', '31001', 'Pamplona',
  'ES000260', '3', 'D01', '1',
  'FV071-2', '2026-12-01', '2026-12-02', '2026-12-02 08:00:00')
ON CONFLICT DO NOTHING;

INSERT INTO tbdaalinea (iddaalinea, iddaa, numeroregistro, codigoproductoimpuestos, codnc1, volumen_litros,
  pesobruto_kg, pesoneto_kg, grado, epigrafeproducto, categoriaproductovitivinicola, descripcion, nombremarca,
  tieneperdidasexcesos, qexcesofalta, qrechazada)
VALUES ('e7100000-0000-0000-0000-000000000102', 'e7100000-0000-0000-0000-000000000002', '1', 'W200', '22042138', 500,
  800, 700, 13.5, 'W200', '1', 'Vino tinto joven', 'Prueba', false, 0, 0)
ON CONFLICT DO NOTHING;
