-- 136 BodegaImportacionDatos: wine items of type V136 and family TIN136 are coded by scheme C136:
-- code = family "-" vintage, description = the family's description and the vintage; scheme C136K
-- codes by counter C136 (K + 4 digits) with the vintage. A trade mark.
INSERT INTO tbmaestromarcacomercial (idmarcacomercial, descmarcacomercial) VALUES ('M136', 'Viña Alta') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocontador (idcontador, desccontador, texto, contador, longitud, numerico) VALUES ('C136', 'Vinos importados', 'K', 7, 4, false)
ON CONFLICT DO NOTHING;
INSERT INTO tbcodificacioncabecera (idcodigo, desccodigo, idcontador) VALUES ('C136', 'Vinos por familia y añada', NULL), ('C136K', 'Vinos por contador', 'C136')
ON CONFLICT DO NOTHING;
INSERT INTO tbcodificaciondetalle (idcodificaciondetalle, idcodigo, tipocodigo, orden, longitud, separador, idcampo, tablarelacionada, campocodigorel, campodescrel) VALUES
    (1360001, 'C136', true, 1, 0, '-', 'IDFamilia', NULL, NULL, NULL),
    (1360002, 'C136', true, 2, 4, NULL, 'IDAnada', NULL, NULL, NULL),
    (1360003, 'C136', false, 1, 0, ' ', 'IDFamilia', 'Familia', 'IDFamilia', 'DescFamilia'),
    (1360004, 'C136', false, 2, 0, NULL, 'IDAnada', NULL, NULL, NULL),
    (1360005, 'C136K', true, 1, 0, '/', NULL, NULL, NULL, NULL),
    (1360006, 'C136K', true, 2, 4, NULL, 'IDAnada', NULL, NULL, NULL)
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrotipoarticulo (idtipo, desctipo) VALUES ('V136', 'Vinos') ON CONFLICT DO NOTHING;
UPDATE tbmaestrotipoarticulo SET idcodigo = 'C136' WHERE idtipo = 'V136';
INSERT INTO tbmaestrofamilia (idtipo, idfamilia, descfamilia) VALUES ('V136', 'TIN136', 'Tinto') ON CONFLICT DO NOTHING;
