-- 005 Bodega: the import of the vineyards' work reports and treatments from a sheet (CIImportacionPartesTrabajoFinca,
-- alias BDGIMPPARTESFINCA, chosen: no code opens it by another) under Bodega > Campo, and its template types
-- (064 ObraParteAgrupado.enumBdgOrigenParteAgrupado).
SELECT standin.seed_program('Bodega', 'Campo', 'BDGIMPPARTESFINCA', 'Importación de Partes de Trabajo de Fincas', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.CIImportacionPartesTrabajoFinca');
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('enumBdgOrigenParteAgrupado', 'Trabajo', 0), ('enumBdgOrigenParteAgrupado', 'Tratamiento', 1)
ON CONFLICT DO NOTHING;
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
SELECT e.nombenum, e.nombmiembro, 'a0000000-0000-0000-0000-000000000001', t.texto
  FROM (VALUES ('enumBdgOrigenParteAgrupado', 'Trabajo', 'Partes de Trabajo'), ('enumBdgOrigenParteAgrupado', 'Tratamiento', 'Tratamientos')) AS t (nombenum, nombmiembro, texto)
  JOIN xenumerate e ON e.nombenum = t.nombenum AND e.nombmiembro = t.nombmiembro
ON CONFLICT DO NOTHING;
