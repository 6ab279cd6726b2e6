-- 073 Financiero: the posting of the collections of the rental deposits (PrcContabilizacionFianzaAlquiler
-- and its entry, PrcCrearAsientoFianzaAlq, as 078 FianzaAlquiler.ContabilizacionFianza runs it from
-- 003 OBALQUILER "Contabilizar Fianza") and its undoing ("Descontabilizar Fianza").

-- The collections it posts: SimulacionContableCobro (70_073_ContabilizacionTesoreria.sql), the same view as
-- the bank reconciliation's.

-- A posted collection of a rental deposit, to undo: its exercise and that one's tax exercise.
CREATE OR REPLACE VIEW "vNegDescontabilizarCobroFianza" AS
SELECT c."IDCobro", c."IDEjercicio", e."IDEjercicioTributario", coalesce(c."Contabilizado", 0) AS "Contabilizado", c."Situacion"
  FROM "tbCobro" c
  LEFT JOIN "tbMaestroEjercicio" e ON e."IDEjercicio" = c."IDEjercicio";
