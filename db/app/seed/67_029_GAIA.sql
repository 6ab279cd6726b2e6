-- 029 FactElecCorreo, GAIA Net Exchange: the platform in use (GAIANETEX) and the password the
-- GAIA login offers for the company's Cif (GAIAPASS; empty: the user types it).
INSERT INTO tbparametro (idparametro, descparametro, valor)
VALUES ('GAIANETEX', 'Plataforma GAIA Net Exchange', '1'),
       ('GAIAPASS', 'Contraseña de la plataforma GAIA Net Exchange', '')
ON CONFLICT (idparametro) DO NOTHING;
