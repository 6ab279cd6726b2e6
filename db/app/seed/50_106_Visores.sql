-- 106 Visores: the reports folder the Excel viewers' address names (|DIRINFORM|).
INSERT INTO tbparametro (idparametro, descparametro, valor) VALUES ('DIRINFORM', 'Carpeta de informes', 'Informes')
    ON CONFLICT (idparametro) DO NOTHING;
