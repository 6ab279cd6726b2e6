-- 073 Financiero: the posting of the collections of the rental deposits (PrcContabilizacionFianzaAlquiler
-- and its entry, PrcCrearAsientoFianzaAlq, as 078 FianzaAlquiler.ContabilizacionFianza runs it from
-- 003 OBALQUILER "Contabilizar Fianza") and its undoing ("Descontabilizar Fianza").

-- The collections to post (by IDDocumento, or those marked for a run under its IDProcess): each
-- one's amount in currency A on its account (Cuenta), its own bank, its date and posting state.
CREATE OR REPLACE VIEW "SimulacionContableCobro" AS
SELECT k."IdProcess" AS "IDProcess", c."IDCobro", c."IDCobro" AS "IDDocumento", c."NFactura" AS "NDocumento", c."NFactura",
       c."IDCliente", c."CContable" AS "Cuenta", c."IDBancoPropio", c."FechaVencimiento" AS "Fecha", c."FechaVencimiento",
       c."ImpVencimientoA" AS "Importe", c."ImpVencimientoA", c."ImpVencimientoB", 0::double precision AS "ARepercutirA",
       false AS "ContabilidadEnVto", coalesce(c."Contabilizado", 0) AS "Contabilizado", c."Situacion"
  FROM "tbCobro" c
  LEFT JOIN "xNumericCheck" k ON k."IdEnlace" = c."IDCobro";

-- A posted collection of a rental deposit, to undo: its exercise and that one's tax exercise.
CREATE OR REPLACE VIEW "vNegDescontabilizarCobroFianza" AS
SELECT c."IDCobro", c."IDEjercicio", e."IDEjercicioTributario", coalesce(c."Contabilizado", 0) AS "Contabilizado", c."Situacion"
  FROM "tbCobro" c
  LEFT JOIN "tbMaestroEjercicio" e ON e."IDEjercicio" = c."IDEjercicio";
