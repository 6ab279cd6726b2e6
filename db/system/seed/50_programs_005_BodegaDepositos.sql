-- 005 Bodega: the deposits by building, and the barrel stacks' layouts and faces it shows.
SELECT standin.seed_program('Bodega', 'Depósitos', 'BDGCIDEPOSITOSNAVE', 'Depósitos por Nave', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgCIDepositosNave');
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('DiposicionBarrica', 'Vertical', 0), ('DiposicionBarrica', 'Horizontal', 1), ('DiposicionBarrica', 'Cuña', 2),
       ('DiposicionBarrica', 'Ladrillo', 3), ('DiposicionBarrica', 'Panal', 4),
       ('OrientacionBarrica', 'Frente', 0), ('OrientacionBarrica', 'Respaldo', 1)
ON CONFLICT DO NOTHING;
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
SELECT e.nombenum, e.nombmiembro, 'a0000000-0000-0000-0000-000000000001', t.texto
  FROM (VALUES ('DiposicionBarrica', 'Vertical', 'Vertical'), ('DiposicionBarrica', 'Horizontal', 'Horizontal'),
               ('DiposicionBarrica', 'Cuña', 'Cuña'), ('DiposicionBarrica', 'Ladrillo', 'Ladrillo'),
               ('DiposicionBarrica', 'Panal', 'Panal'),
               ('OrientacionBarrica', 'Frente', 'Frente'), ('OrientacionBarrica', 'Respaldo', 'Respaldo')) AS t (nombenum, nombmiembro, texto)
  JOIN xenumerate e ON e.nombenum = t.nombenum AND e.nombmiembro = t.nombmiembro
ON CONFLICT DO NOTHING;
