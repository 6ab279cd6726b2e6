-- 115 AnalisisRiesgo: the customers' risk and block query (CIBloqueoCltes). Without rental
-- management it reads vCIClientesRiesgoBloqueoCltes (51_016); with it, the risk analysis its process
-- stores (tbClienteAnalisisRiesgo, 50_078) for each customer, stamped with the run's date. After
-- 51_016, whose customer columns (block text and operator) the views read.
ALTER TABLE "tbClienteAnalisisRiesgo" ADD COLUMN IF NOT EXISTS "FechaUltimaActualizacionProceso" timestamp;

-- The risk of each customer the rental invoicing's analysis starts from (078 CalculoFacturacion):
-- risk control, granted risk, what is pending in orders, delivery notes and invoices not posted
-- (vNegClienteRiesgo) and the live risk, its collections not collected yet.
CREATE VIEW "vCIClientesRiesgoAnalisis" AS
    SELECT v."IDCliente", v."DescCliente", v."Riesgo", v."RiesgoConcedido", v."PdtePedidos", v."PdteAlbaranes",
           v."PdteFacturas",
           COALESCE((SELECT SUM(co."ImpVencimientoA") FROM "tbCobro" co
                      WHERE co."IDCliente" = v."IDCliente" AND co."FechaCobro" IS NULL), 0) AS "RiesgoVivo"
      FROM "vNegClienteRiesgo" v;

-- With rental management: each customer with its block and its stored analysis (exceeded: 1).
CREATE VIEW "vCIClientesRiesgoBloqueoCltesConAlquiler" AS
    SELECT c."IDCliente", c."DescCliente", c."RazonSocial", c."CifCliente", c."Bloqueado", c."TextoBloqueo",
           c."IDOperarioBloqueo", o."DescOperario" AS "DescOperarioBloqueo", c."Riesgo", c."RiesgoConcedido",
           NULLIF(a."PdtePedidos", '')::double precision AS "PdtePedidos",
           NULLIF(a."PdteAlbaranes", '')::double precision AS "PdteAlbaranes",
           NULLIF(a."PdteFacturas", '')::double precision AS "PdteFacturas",
           NULLIF(a."PdteFacturarMatAlquilado", '')::double precision AS "PdteFacturarMatAlquilado",
           a."RiesgoVivo",
           NULLIF(a."PorAplicar", '')::double precision AS "PorAplicar",
           CASE WHEN COALESCE(a."Excedido", 0) <> 0 THEN 1 ELSE 0 END AS "Excedido",
           a."FechaUltimaActualizacionProceso"
      FROM "tbMaestroCliente" c
      LEFT JOIN "tbClienteAnalisisRiesgo" a ON a."IDCliente" = c."IDCliente"
      LEFT JOIN "tbMaestroOperario" o ON o."IDOperario" = c."IDOperarioBloqueo";
