-- 016 Clientes: the EMCS destination types (071's BdgCodigoTipoDestino) an address's "Datos EMCS"
-- (frmDatosEMCS) and the addresses' grid offer for tbClienteDireccion.CodigoTipoDestino.
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('BdgCodigoTipoDestino', 'DepositoFiscal', 1), ('BdgCodigoTipoDestino', 'DestinatarioRegistrado', 2),
       ('BdgCodigoTipoDestino', 'DestinatarioRegistradoOcasional', 3), ('BdgCodigoTipoDestino', 'EntregaDirectaAutorizada', 4),
       ('BdgCodigoTipoDestino', 'DestinatarioExento', 5), ('BdgCodigoTipoDestino', 'Exportacion', 6),
       ('BdgCodigoTipoDestino', 'DestinoDesconocido', 8)
ON CONFLICT DO NOTHING;
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
SELECT e.nombenum, e.nombmiembro, 'a0000000-0000-0000-0000-000000000001', t.texto
  FROM (VALUES ('DepositoFiscal', 'Depósito fiscal'), ('DestinatarioRegistrado', 'Destinatario registrado'),
               ('DestinatarioRegistradoOcasional', 'Destinatario registrado ocasional'),
               ('EntregaDirectaAutorizada', 'Entrega directa autorizada'), ('DestinatarioExento', 'Destinatario exento'),
               ('Exportacion', 'Exportación'), ('DestinoDesconocido', 'Destino desconocido')) AS t (nombmiembro, texto)
  JOIN xenumerate e ON e.nombenum = 'BdgCodigoTipoDestino' AND e.nombmiembro = t.nombmiembro
ON CONFLICT DO NOTHING;
