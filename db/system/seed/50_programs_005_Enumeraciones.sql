-- What a grower's quota is kept by (005 BdgCartillista, tbBdgCartillista.CupoCartillaPor: 064 BdgCupoCartillaPor).
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('BdgCupoCartillaPor', 'Vendimia', 0), ('BdgCupoCartillaPor', 'Fincas', 1),
       ('BdgCupoCartillaPor', 'Municipios', 2), ('BdgCupoCartillaPor', 'Variedades', 3),
       ('BdgCupoCartillaPor', 'Cartilla', 4)
ON CONFLICT DO NOTHING;
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
SELECT e.nombenum, e.nombmiembro, 'a0000000-0000-0000-0000-000000000001', t.texto
  FROM (VALUES ('BdgCupoCartillaPor', 'Vendimia', 'Vendimia'), ('BdgCupoCartillaPor', 'Fincas', 'Fincas'),
               ('BdgCupoCartillaPor', 'Municipios', 'Municipios'), ('BdgCupoCartillaPor', 'Variedades', 'Variedades'),
               ('BdgCupoCartillaPor', 'Cartilla', 'Cartilla'))
       AS t (nombenum, nombmiembro, texto)
  JOIN xenumerate e ON e.nombenum = t.nombenum AND e.nombmiembro = t.nombmiembro
ON CONFLICT DO NOTHING;
