-- A purchase request line's state (057 CIGestionDeSolicitud, MntoSolicitudCompra: Estado, 097 enumscEstado;
-- scNinguno, -1, is the query's 'every state', TODOS).
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('enumscEstado', 'scNinguno', -1), ('enumscEstado', 'scSolicitado', 0), ('enumscEstado', 'scSolicitaOferta', 1),
       ('enumscEstado', 'scPedido', 2), ('enumscEstado', 'scDenegada', 3), ('enumscEstado', 'scCerrada', 4)
ON CONFLICT DO NOTHING;
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
SELECT e.nombenum, e.nombmiembro, 'a0000000-0000-0000-0000-000000000001', t.texto
  FROM (VALUES ('enumscEstado', 'scNinguno', 'Todos'), ('enumscEstado', 'scSolicitado', 'Solicitada'),
               ('enumscEstado', 'scSolicitaOferta', 'Oferta solicitada'), ('enumscEstado', 'scPedido', 'Pedida'),
               ('enumscEstado', 'scDenegada', 'Denegada'), ('enumscEstado', 'scCerrada', 'Cerrada'))
       AS t (nombenum, nombmiembro, texto)
  JOIN xenumerate e ON e.nombenum = t.nombenum AND e.nombmiembro = t.nombmiembro
ON CONFLICT DO NOTHING;
