-- The till's movement kinds (019 frmSalidaMovCaja, frmSalidaMovCajaTPV, CIControlCaja, CIArqueoCaja:
-- IDTipoMovimiento, 097 enumTipoMovimientoCaja) and a transfer request line's state (019
-- CIGenerarTransferencia, MntoSolicitudesTrans: EstadoLinea, 097 enumSTLEstadoLinea, with the collected
-- and removed lines the POS requests store, 086).
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('enumTipoMovimientoCaja', 'tmcSalida', 0), ('enumTipoMovimientoCaja', 'tmcEntrada', 1),
       ('enumSTLEstadoLinea', 'STLSolicitada', 0), ('enumSTLEstadoLinea', 'Recogida', 1),
       ('enumSTLEstadoLinea', 'STLRecibida', 2), ('enumSTLEstadoLinea', 'STLCerrada', 3),
       ('enumSTLEstadoLinea', 'Eliminada', 4)
ON CONFLICT DO NOTHING;
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
SELECT e.nombenum, e.nombmiembro, 'a0000000-0000-0000-0000-000000000001', t.texto
  FROM (VALUES ('enumTipoMovimientoCaja', 'tmcSalida', 'Salida'), ('enumTipoMovimientoCaja', 'tmcEntrada', 'Entrada'),
               ('enumSTLEstadoLinea', 'STLSolicitada', 'Solicitada'), ('enumSTLEstadoLinea', 'Recogida', 'Recogida'),
               ('enumSTLEstadoLinea', 'STLRecibida', 'Recibida'), ('enumSTLEstadoLinea', 'STLCerrada', 'Cerrada'),
               ('enumSTLEstadoLinea', 'Eliminada', 'Eliminada'))
       AS t (nombenum, nombmiembro, texto)
  JOIN xenumerate e ON e.nombenum = t.nombenum AND e.nombmiembro = t.nombmiembro
ON CONFLICT DO NOTHING;
