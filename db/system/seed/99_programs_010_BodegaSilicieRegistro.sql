-- 009/010: the statistical headings (no business class, as an inherited entity: only searched and read).
SELECT standin.seed_entity('PartidaEstadistica', 'tbMaestroPartidaEstadistica', '', NULL, 'DescPartidaEstadistica', '{IDPartidaEstadistica}', '{DescPartidaEstadistica,CodigoNC}');
