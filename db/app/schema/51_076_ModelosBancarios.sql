-- 076 ModelosBancarios: what the bank file builders read. A charge's bank account (IDClienteBanco:
-- the customer's account it is charged to), its expenses passed on to the customer (ARepercutirA) and
-- the charge a grouped charge gathers (IDCobroAgrupado); the remittance's charges as the file
-- (Norma 19, Fichero58) writes them.
ALTER TABLE "tbCobro" ADD COLUMN IF NOT EXISTS "IDClienteBanco" integer;
ALTER TABLE "tbCobro" ADD COLUMN IF NOT EXISTS "ARepercutirA" double precision DEFAULT 0;
ALTER TABLE "tbCobro" ADD COLUMN IF NOT EXISTS "IDCobroAgrupado" integer;

-- One row per charge of a remittance: the debtor (customer) with its address and the account the
-- charge goes to (the charge's own, else the customer's default one).
CREATE OR REPLACE VIEW "vfrmRemesaDefinitivaGenFichero" AS
SELECT c."IDRemesa", c."IDCobro", c."NFactura", c."IDCliente", cl."RazonSocial", cl."CifCliente",
       cb."IDBanco", cb."Sucursal", cb."DigitoControl", cb."NCuenta",
       c."ImpVencimientoA", coalesce(c."ARepercutirA", 0) AS "ARepercutirA", c."FechaVencimiento",
       cl."Direccion" AS "DomicilioDeudor", cl."Poblacion", cl."CodPostal"
  FROM "tbCobro" c
  LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente"
  LEFT JOIN "tbClienteBanco" cb ON cb."IDClienteBanco" = coalesce(c."IDClienteBanco",
        (SELECT d."IDClienteBanco" FROM "tbClienteBanco" d
          WHERE d."IDCliente" = c."IDCliente" ORDER BY coalesce(d."Predeterminado", false) DESC, d."IDClienteBanco" LIMIT 1))
 WHERE c."IDRemesa" IS NOT NULL;
