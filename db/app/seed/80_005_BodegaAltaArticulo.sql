-- 005 BdgCIAltaArticulo (the vintages' articles copied to another vintage): wine items of type V080
-- coded by scheme C080 (code: family "-" vintage; description: the family's and the vintage). The
-- bottle B080-2024 holds the bulk wine G080-2024 and the cork T080, of no vintage; S080-2024's type
-- has no scheme.
INSERT INTO tbcodificacioncabecera (idcodigo, desccodigo) VALUES ('C080', 'Vinos por familia y añada') ON CONFLICT DO NOTHING;
INSERT INTO tbcodificaciondetalle (idcodificaciondetalle, idcodigo, tipocodigo, orden, longitud, separador, idcampo, tablarelacionada, campocodigorel, campodescrel) VALUES
    (800001, 'C080', true, 1, 0, '-', 'IDFamilia', NULL, NULL, NULL),
    (800002, 'C080', true, 2, 0, NULL, 'IDAnada', NULL, NULL, NULL),
    (800003, 'C080', false, 1, 0, ' ', 'IDFamilia', 'Familia', 'IDFamilia', 'DescFamilia'),
    (800004, 'C080', false, 2, 0, NULL, 'IDAnada', NULL, NULL, NULL)
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrotipoarticulo (idtipo, desctipo, idcodigo) VALUES ('V080', 'Vinos por añada', 'C080'), ('S080', 'Vinos sin codificación', NULL)
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrofamilia (idtipo, idfamilia, descfamilia) VALUES ('V080', 'B080', 'Botella'), ('V080', 'G080', 'Granel')
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, idtipo, idfamilia, idanada) VALUES
    ('B080-2024', 'Botella 2024', 'V080', 'B080', '2024'),
    ('G080-2024', 'Granel 2024', 'V080', 'G080', '2024'),
    ('T080', 'Tapón', NULL, NULL, NULL),
    ('S080-2024', 'Vino sin codificación 2024', 'S080', NULL, '2024')
ON CONFLICT DO NOTHING;
INSERT INTO tbarticuloestructura (idarticulo, idcomponente, cantidad) VALUES ('B080-2024', 'G080-2024', 0.75), ('B080-2024', 'T080', 1)
ON CONFLICT DO NOTHING;
