-- 190 TesoreriaContabilidad: the comparison of the customers' and suppliers' portfolio (pending
-- collections and payments) with their ledger accounts (TesConta: CONSALDOC, CONSALDOP). 51_: after
-- 50_073_Financiero.sql (collections, payments, the masters' ledger accounts).

-- The document's holder as the portfolio lists it, whether it belongs to the special (B) books and
-- the invoice's date (DiarioContable.SaldoCartera, SaldoCarteraFecha).
ALTER TABLE "tbCobro" ADD COLUMN IF NOT EXISTS "Titulo" varchar(300), ADD COLUMN IF NOT EXISTS "Especial" boolean DEFAULT false,
    ADD COLUMN IF NOT EXISTS "FechaFactura" timestamp;
ALTER TABLE "tbPago" ADD COLUMN IF NOT EXISTS "Titulo" varchar(300), ADD COLUMN IF NOT EXISTS "Especial" boolean DEFAULT false,
    ADD COLUMN IF NOT EXISTS "FechaFactura" timestamp;

-- One row per customer (supplier) that has a ledger account, with its accounts and the figures the comparison fills:
-- its portfolio (SaldoCartera), its ledger balance (SaldoContable, from the accounts DiarioContable.
-- RecuperarSaldo reads: CCFantomas holds the customer's or supplier's own account), its bills'
-- (SaldoContableEfectos) and collection management's (SaldoContableGestionCobros) balances, their
-- total and the difference.
CREATE OR REPLACE VIEW "vCtlCIComparacionSaldoCobro" AS
    SELECT c."IDCliente" AS "IDClienteProveedor", c."DescCliente" AS "ClienteProveedor", c."CCCliente" AS "CCClienteProveedor",
           c."RazonSocial" AS "Titulo", c."CCCliente" AS "CCFantomas", NULL::varchar(25) AS "CCCDCExistencias",
           NULL::varchar(25) AS "CCCCCExistencias", NULL::varchar(25) AS "CCExistenciasTransitoria",
           c."CCEfectosCliente", c."CCEfectosGestionCobros",
           0::double precision AS "SaldoCartera", 0::double precision AS "SaldoContable", 0::double precision AS "SaldoContableEfectos",
           0::double precision AS "SaldoContableGestionCobros", 0::double precision AS "TotalContabilidad",
           0::double precision AS "DiferenciaCarteraConta"
      FROM "tbMaestroCliente" c
     WHERE c."CCCliente" IS NOT NULL;
CREATE OR REPLACE VIEW "vCtlCIComparacionSaldoPago" AS
    SELECT p."IDProveedor" AS "IDClienteProveedor", p."DescProveedor" AS "ClienteProveedor", p."CCProveedor" AS "CCClienteProveedor",
           p."RazonSocial" AS "Titulo", p."CCProveedor" AS "CCFantomas", NULL::varchar(25) AS "CCCDCExistencias",
           NULL::varchar(25) AS "CCCCCExistencias", NULL::varchar(25) AS "CCExistenciasTransitoria",
           p."CCEfectos" AS "CCEfectosCliente", NULL::varchar(25) AS "CCEfectosGestionCobros",
           0::double precision AS "SaldoCartera", 0::double precision AS "SaldoContable", 0::double precision AS "SaldoContableEfectos",
           0::double precision AS "SaldoContableGestionCobros", 0::double precision AS "TotalContabilidad",
           0::double precision AS "DiferenciaCarteraConta"
      FROM "tbMaestroProveedor" p
     WHERE p."CCProveedor" IS NOT NULL;

-- The years whose ledger balances the comparison reads by default (EjercicioContable.
-- GetEjerciciosSaldosContables): the default years of book A.
CREATE OR REPLACE VIEW "vfrmEjerciciosSaldosContables" AS
    SELECT e."IDEjercicio", e."DescEjercicio", e."FechaDesde", e."FechaHasta"
      FROM "tbMaestroEjercicio" e
     WHERE e."Predeterminado" = true AND e."AIva" = true;

-- The same comparison at a date (TesContaFecha: CONSALDOFC, CONSALDOFP; DiarioContable.
-- RecuperarSaldoFecha fills SaldoContable, SaldoCartera and Diferencia).
CREATE OR REPLACE VIEW "CtlCIComparacionSaldoCobroFecha" AS
    SELECT c."IDCliente" AS "IDClienteProveedor", c."DescCliente" AS "ClienteProveedor", c."CCCliente" AS "CCClienteProveedor",
           c."RazonSocial" AS "Titulo", 0::double precision AS "SaldoContable", 0::double precision AS "SaldoCartera",
           0::double precision AS "Diferencia"
      FROM "tbMaestroCliente" c
     WHERE c."CCCliente" IS NOT NULL;
CREATE OR REPLACE VIEW "CtlCIComparacionSaldoPagoFecha" AS
    SELECT p."IDProveedor" AS "IDClienteProveedor", p."DescProveedor" AS "ClienteProveedor", p."CCProveedor" AS "CCClienteProveedor",
           p."RazonSocial" AS "Titulo", 0::double precision AS "SaldoContable", 0::double precision AS "SaldoCartera",
           0::double precision AS "Diferencia"
      FROM "tbMaestroProveedor" p
     WHERE p."CCProveedor" IS NOT NULL;

-- The portfolio's items at a date, one by one (TesContaFechaDesglose: CONSALDOFDC, CONSALDOFDP):
-- the collections or payments of an invoice issued by then (FechaContabilizacionFactura) and not
-- collected or paid on that date (Fecha: when they were).
CREATE OR REPLACE VIEW "CtlCIComparacionSaldoCobroFechaDesglose" AS
    SELECT c."IDCobro", c."IDCliente" AS "IDClienteProveedor", c."CContable" AS "CCClienteProveedor", c."Titulo",
           c."IDFactura", c."NFactura", NULL::varchar(25) AS "SuFactura", c."FechaVencimiento", c."FechaCobro" AS "Fecha",
           c."FechaFactura" AS "FechaContabilizacionFactura", c."ImpVencimientoA", c."Especial", NULL::integer AS "IDPago"
      FROM "tbCobro" c;
CREATE OR REPLACE VIEW "CtlCIComparacionSaldoPagoFechaDesglose" AS
    SELECT p."IDPago", p."IDProveedor" AS "IDClienteProveedor", p."CContable" AS "CCClienteProveedor", p."Titulo",
           p."IDFactura", p."NFactura", NULL::varchar(25) AS "SuFactura", p."FechaVencimiento", p."FechaPago" AS "Fecha",
           p."FechaFactura" AS "FechaContabilizacionFactura", p."ImpVencimientoA", p."Especial"
      FROM "tbPago" p;
