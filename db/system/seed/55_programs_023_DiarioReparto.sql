-- 023 Diario: the units of the distributed entry's period (097 enumUnidadPerioricidadReparto), which
-- the journal's "Asiento de Reparto" dialog (frmAsientoReparto) lists and requires.
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('enumUnidadPerioricidadReparto', 'Dia', 0), ('enumUnidadPerioricidadReparto', 'Semana', 1),
       ('enumUnidadPerioricidadReparto', 'Mes', 2), ('enumUnidadPerioricidadReparto', 'Año', 3)
ON CONFLICT DO NOTHING;
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
SELECT e.nombenum, e.nombmiembro, 'a0000000-0000-0000-0000-000000000001', t.texto
  FROM (VALUES ('Dia', 'Día'), ('Semana', 'Semana'), ('Mes', 'Mes'), ('Año', 'Año')) AS t (nombmiembro, texto)
  JOIN xenumerate e ON e.nombenum = 'enumUnidadPerioricidadReparto' AND e.nombmiembro = t.nombmiembro
ON CONFLICT DO NOTHING;
