-- 109 CentroCoste: three analytic levels (general parameter NIVANALIT, read by MntoCentroCoste),
-- the segments of two centres and the centres themselves.
INSERT INTO tbparametro (idparametro, descparametro, valor) VALUES ('NIVANALIT', 'Niveles de analítica', '3')
    ON CONFLICT (idparametro) DO NOTHING;
INSERT INTO tbanaliticanivel1 (idanalitica1, descanalitica1) VALUES ('ADM', 'Administración'), ('PRD', 'Producción')
    ON CONFLICT DO NOTHING;
INSERT INTO tbanaliticanivel2 (idanalitica2, descanalitica2) VALUES ('MAD', 'Madrid'), ('BCN', 'Barcelona')
    ON CONFLICT DO NOTHING;
INSERT INTO tbanaliticanivel3 (idanalitica3, descanalitica3) VALUES ('GEN', 'General')
    ON CONFLICT DO NOTHING;
INSERT INTO tbanaliticar12 (idanalitica1, idanalitica2) VALUES ('ADM', 'MAD'), ('PRD', 'BCN') ON CONFLICT DO NOTHING;
INSERT INTO tbanaliticar23 (idanalitica2, idanalitica3) VALUES ('MAD', 'GEN'), ('BCN', 'GEN') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocentrocosteanalitica (idcentrocoste, desccentrocoste, idanalitica1, idanalitica2, idanalitica3)
VALUES ('ADMMADGEN', 'Administración Madrid', 'ADM', 'MAD', 'GEN'),
       ('PRDBCNGEN', 'Producción Barcelona', 'PRD', 'BCN', 'GEN');
