-- 023 Diario: the bank statement files read in bulk (MLECCSB43, MntoLecturaMasivaCSB43): each
-- CSB43 header with its bank's name, how many movements it brought (NumMovimientos) and how many
-- of them are already posted (NumProcesados: the screen's "processed / not processed" filter).
CREATE OR REPLACE VIEW "CILecturaMasivaFicheroCSB43" AS
    SELECT c.*, b."DescBanco",
           (SELECT count(*) FROM "tbCSB43Movimientos" m WHERE m."IDCSB43" = c."IDCSB43") AS "NumMovimientos",
           (SELECT count(*) FROM "tbCSB43Movimientos" m WHERE m."IDCSB43" = c."IDCSB43" AND coalesce(m."Contabilizado", false)) AS "NumProcesados"
      FROM "tbCSB43Cabecera" c
      LEFT JOIN "tbMaestroBanco" b ON b."IDBanco" = c."IDBanco";

-- The bank reconciliation (MNTOCONBAN, MntoConciliacionBancaria) on the statements read (073
-- CSB43Cabecera): the header keeps the own bank's ledger account it was read for; each movement
-- keeps its debit/credit code, document and description, the years of its operation and value
-- dates, whether it is processed, and the candidate entries, collections, payments and
-- remittances (comma-separated ids) the automatic reconciliation found for it.
ALTER TABLE "tbCSB43Cabecera" ADD COLUMN IF NOT EXISTS "CContable" varchar(25);
ALTER TABLE "tbCSB43Movimientos" ADD COLUMN IF NOT EXISTS "CodigoSaldo" integer,
    ADD COLUMN IF NOT EXISTS "Documento" varchar(25),
    ADD COLUMN IF NOT EXISTS "Descripcion" varchar(500),
    ADD COLUMN IF NOT EXISTS "IDEjercicioValor" varchar(10),
    ADD COLUMN IF NOT EXISTS "IDEjercicioOperacion" varchar(10),
    ADD COLUMN IF NOT EXISTS "Procesado" boolean DEFAULT false,
    ADD COLUMN IF NOT EXISTS "IDApuntesDudosos" varchar(4000),
    ADD COLUMN IF NOT EXISTS "IDCobrosDudosos" varchar(4000),
    ADD COLUMN IF NOT EXISTS "IDPagosDudosos" varchar(4000),
    ADD COLUMN IF NOT EXISTS "IDRemesasDudosas" varchar(4000);

-- The movements to reconcile with their statement's bank account, own bank and ledger account;
-- Status: the cell whose icon and button show the movement's state (the screen works it out).
CREATE OR REPLACE VIEW "vCSB43Movimientos" AS
    SELECT m.*, c."IDBancoPropio", c."IDBanco", c."IDOficina", c."DigitoControl", c."Cuenta", c."CContable",
           c."NombreFichero", c."FechaInicial", c."FechaFinal", c."ClaveDivisa", CAST(NULL AS varchar(1)) AS "Status"
      FROM "tbCSB43Movimientos" m
      JOIN "tbCSB43Cabecera" c ON c."IDCSB43" = m."IDCSB43";
