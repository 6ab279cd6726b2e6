-- 064 Bodega: two vintages.
INSERT INTO tbbdgmaestroanada (idanada, descanada) VALUES ('2024', 'Añada 2024'), ('2025', 'Añada 2025')
ON CONFLICT DO NOTHING;
