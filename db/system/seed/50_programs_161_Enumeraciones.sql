-- The age curve's and the employee list's filters (161 CICurvaEdad, FrmListadoOperarios): no .NET enum.
-- Sex: tbMaestroOperario.Sexo (enumSexo) and -1 for all (Graphics.EjecutarCurvaEdad); disability: the
-- value whose tbRHTipoDiscapacidad.Estadistica is left out, -1 none.
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('enumRHSexo', 'Todos', -1), ('enumRHSexo', 'Hombre', 0), ('enumRHSexo', 'Mujer', 1),
       ('enumRHDiscapacidad', 'Todos', -1), ('enumRHDiscapacidad', 'ConDiscapacidad', 0),
       ('enumRHDiscapacidad', 'SinDiscapacidad', 1)
ON CONFLICT DO NOTHING;
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
SELECT e.nombenum, e.nombmiembro, 'a0000000-0000-0000-0000-000000000001', t.texto
  FROM (VALUES ('enumRHSexo', 'Todos', 'Todos'), ('enumRHSexo', 'Hombre', 'Hombre'), ('enumRHSexo', 'Mujer', 'Mujer'),
               ('enumRHDiscapacidad', 'Todos', 'Todos'), ('enumRHDiscapacidad', 'ConDiscapacidad', 'Con discapacidad'),
               ('enumRHDiscapacidad', 'SinDiscapacidad', 'Sin discapacidad'))
       AS t (nombenum, nombmiembro, texto)
  JOIN xenumerate e ON e.nombenum = t.nombenum AND e.nombmiembro = t.nombmiembro
ON CONFLICT DO NOTHING;
