-- 114 Pais: two countries, the default one (parameter PAIS), provinces and towns of it.
INSERT INTO tbmaestropais (idpais, descpais, extranjero, cee, codigoiso) VALUES
    ('ES', 'España', false, true, 'ES'), ('FR', 'Francia', true, true, 'FR')
ON CONFLICT DO NOTHING;
INSERT INTO tbparametro (idparametro, descparametro, valor) VALUES ('PAIS', 'País predeterminado', 'ES')
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroprovincia (idpais, idprovincia, descprovincia) VALUES
    ('ES', '28', 'Madrid'), ('ES', '48', 'Bizkaia');
INSERT INTO tbmaestropoblacion (codpostal, descpoblacion, provincia, idpais, idprovincia) VALUES
    ('28001', 'Madrid', 'Madrid', 'ES', '28'), ('28801', 'Alcalá de Henares', 'Madrid', 'ES', '28'),
    ('48001', 'Bilbao', 'Bizkaia', 'ES', '48'), ('41001', 'Sevilla', 'Sevilla', 'ES', NULL)
ON CONFLICT DO NOTHING;
