-- 025 EMCS: the code lists the receipt dialog (frmEnvioCertificadoRecepcion) offers, from the
-- agency's EMCS code lists: the global conclusion of the receipt of an internal e-DA (code type 16,
-- IE118) and of an intra-community one (code type 116, IE818: also the exit results 21 to 23), and
-- the reasons of an unsatisfactory receipt of a line (code type 146).
INSERT INTO tbemcscodigos (idcodigo, tipocodigo, desccodigo) VALUES
 ('1', 16, 'Recepción aceptada y satisfactoria'),
 ('2', 16, 'Recepción aceptada aunque insatisfactoria'),
 ('3', 16, 'Recepción rechazada'),
 ('4', 16, 'Recepción rechazada parcialmente'),
 ('1', 116, 'Recepción aceptada y satisfactoria'),
 ('2', 116, 'Recepción aceptada aunque insatisfactoria'),
 ('3', 116, 'Recepción rechazada'),
 ('4', 116, 'Recepción rechazada parcialmente'),
 ('21', 116, 'Salida aceptada y satisfactoria'),
 ('22', 116, 'Salida aceptada aunque insatisfactoria'),
 ('23', 116, 'Salida rechazada'),
 ('0', 146, 'Otros'),
 ('1', 146, 'Exceso'),
 ('2', 146, 'Déficit'),
 ('3', 146, 'Mercancías dañadas'),
 ('4', 146, 'Precinto roto'),
 ('5', 146, 'Comunicado por el ECS (sistema de control de la exportación)'),
 ('6', 146, 'Al menos uno de los valores del e-DA no es coherente')
ON CONFLICT DO NOTHING;
