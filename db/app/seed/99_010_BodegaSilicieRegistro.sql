-- 009/010: two headings of still wine, the first the one the seeded red wine (I038ART) has.
INSERT INTO tbmaestropartidaestadistica (idpartidaestadistica, descpartidaestadistica, codigonc)
VALUES ('22042109', 'Vino tinto en envases de hasta 2 l', '22042109'),
       ('22042138', 'Vino blanco en envases de hasta 2 l', '22042138') ON CONFLICT DO NOTHING;
