-- 148 ConsRiesgoClte: the customers' risk query (CIRiesgoClte). For each customer, in currency A:
-- what it has pending in orders, delivery notes and invoices not posted yet (vNegClienteRiesgo,
-- 33_commonclasses_finance.sql) and in collections not collected yet (tbCobro, the dues of its posted
-- invoices); the risk granted, the risk consumed (the four together) and what is left of it.
CREATE VIEW "VCtlCIRiesgoCliente" AS
    SELECT r."IDCliente", r."DescCliente", r."Riesgo",
           r."PdtePedidos" AS "ImportePedidos", r."PdteAlbaranes" AS "ImporteAlbaranes",
           r."PdteFacturas" AS "ImporteFacturas", r."ImporteCobros", r."RiesgoConcedido",
           r."PdtePedidos" + r."PdteAlbaranes" + r."PdteFacturas" + r."ImporteCobros" AS "RiesgoConsumido",
           r."RiesgoConcedido" - (r."PdtePedidos" + r."PdteAlbaranes" + r."PdteFacturas" + r."ImporteCobros") AS "RiesgoPendiente"
      FROM (SELECT v.*,
                   COALESCE((SELECT SUM(co."ImpVencimientoA") FROM "tbCobro" co
                              WHERE co."IDCliente" = v."IDCliente" AND co."FechaCobro" IS NULL), 0) AS "ImporteCobros"
              FROM "vNegClienteRiesgo" v) r;
