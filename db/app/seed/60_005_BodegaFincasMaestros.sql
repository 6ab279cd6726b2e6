-- 005 Bodega: a soil and a zone (of the seeded holding) for the vineyards' masters.
INSERT INTO tbbdgsuelo (idsuelo, descsuelo) VALUES ('B005ARC', 'Arcilloso-calcáreo') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgzonafinca (idzonafinca, desczonafinca, idexplotacionfinca) VALUES ('B005ZAL', 'Zona Alta', 'B005EX1') ON CONFLICT DO NOTHING;
