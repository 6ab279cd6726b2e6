-- The order the packing list is generated in (002 frmPackingList: FuncionesEtiqueta.PackingOrdenGeneracionEnum).
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('PackingOrdenGeneracionEnum', 'PacIDArticulo', 0), ('PackingOrdenGeneracionEnum', 'PacIDLineaAlbaran', 1),
       ('PackingOrdenGeneracionEnum', 'PacIDOrdenLinea', 2)
ON CONFLICT DO NOTHING;
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
SELECT e.nombenum, e.nombmiembro, 'a0000000-0000-0000-0000-000000000001', t.texto
  FROM (VALUES ('PackingOrdenGeneracionEnum', 'PacIDArticulo', 'Artículo'),
               ('PackingOrdenGeneracionEnum', 'PacIDLineaAlbaran', 'Línea de albarán'),
               ('PackingOrdenGeneracionEnum', 'PacIDOrdenLinea', 'Orden de la línea'))
       AS t (nombenum, nombmiembro, texto)
  JOIN xenumerate e ON e.nombenum = t.nombenum AND e.nombmiembro = t.nombmiembro
ON CONFLICT DO NOTHING;
