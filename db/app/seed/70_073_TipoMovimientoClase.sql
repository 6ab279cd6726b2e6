-- 073 Financiero: the class of each seeded stock movement type (ClaseMovimiento, enumtpmTipoMovimiento:
-- 0 inventory and adjustments, 1 outputs and consumptions, 2 inputs), by which the posting of stock
-- movements (PrcContabilizacionMovtoStocks, CICONTAMOVTOS "Contabilizar Movimientos") chooses the
-- entry of each movement; the types 045 gives a class keep it.
UPDATE tbmaestrotipomovimiento SET clasemovimiento = 0 WHERE clasemovimiento IS NULL AND idtipomovimiento IN (0, 11, 14, 15, 32);
UPDATE tbmaestrotipomovimiento SET clasemovimiento = 1 WHERE clasemovimiento IS NULL AND idtipomovimiento IN (2, 4, 6, 10, 12, 13, 31, 34, 35, 36, 9662);
UPDATE tbmaestrotipomovimiento SET clasemovimiento = 2 WHERE clasemovimiento IS NULL AND idtipomovimiento IN (1, 3, 5, 9, 33, 9661);
