-- 041 MntoMaestro: the views the maintenance screens read (their tables are 075 Mnto's,
-- db/app/schema/50_075_Mnto.sql). Each master and line view is its table with the descriptions
-- of the codes it holds.
-- The sales invoice a work order control line went into (CIFacturacion, MntoOT's "Abrir Factura
-- Venta") and the delivery date of a planned line (CIGeneraPedidoCompra); before the views over them.
ALTER TABLE "tbMntoOTControlLinea" ADD COLUMN IF NOT EXISTS "IDFacturaVenta" integer;
-- ... and the purchase invoice a material line was bought on (MntoOT's "Abrir Factura Compra").
ALTER TABLE "tbMntoOTControlLinea" ADD COLUMN IF NOT EXISTS "IDFacturaCompra" integer;
ALTER TABLE "tbMntoOTPrevLinea" ADD COLUMN IF NOT EXISTS "FechaEntrega" timestamp;

-- The masters of the assets' work orders, with their asset class.
CREATE VIEW "vFrmMntoAccionOT" AS
  SELECT t.*, c."DescClaseActivo" FROM "tbMntoAccionOT" t LEFT JOIN "tbMntoClaseActivo" c ON c."IDClaseActivo" = t."IDClaseActivo";
CREATE VIEW "vFrmMntoCaustaOT" AS
  SELECT t.*, c."DescClaseActivo" FROM "tbMntoCausaOT" t LEFT JOIN "tbMntoClaseActivo" c ON c."IDClaseActivo" = t."IDClaseActivo";
CREATE VIEW "vFrmMntoDefecto" AS
  SELECT t.*, c."DescClaseActivo" FROM "tbMntoDefecto" t LEFT JOIN "tbMntoClaseActivo" c ON c."IDClaseActivo" = t."IDClaseActivo";
CREATE VIEW "vFrmMntoPuntoAveria" AS
  SELECT t.*, c."DescClaseActivo" FROM "tbMntoPuntoAveria" t LEFT JOIN "tbMntoClaseActivo" c ON c."IDClaseActivo" = t."IDClaseActivo";
CREATE VIEW "vFrmMntoEstadoActivo" AS SELECT t.* FROM "tbMntoEstadoActivo" t;
CREATE VIEW "vMntoOTRuta" AS
  SELECT t.*, o."DescTipoOT" FROM "tbMntoOTRuta" t LEFT JOIN "tbMntoOTTipo" o ON o."IDTipoOT" = t."IDTipoOT";

-- The work order: its header with the description of its asset, state (and whether it closes the
-- order, Cierre), type and priority.
CREATE VIEW "frmMntoOT" AS
  SELECT t.*, a."DescActivo", e."DescEstadoOT", e."Cierre", o."DescTipoOT", p."DescPrioridad"
    FROM "tbMntoOT" t
    LEFT JOIN "tbMaestroActivo" a ON a."IDActivo" = t."IDActivo"
    LEFT JOIN "tbMntoOTEstado" e ON e."IDEstadoOT" = t."IDEstadoOT"
    LEFT JOIN "tbMntoOTTipo" o ON o."IDTipoOT" = t."IDTipoOT"
    LEFT JOIN "tbMntoOTPrioridad" p ON p."IDPrioridad" = t."IDPrioridad";

-- Its planned lines by type (0 labour, 1 material, 2 contract, 3 expense).
CREATE VIEW "vFrmMntoOTMod" AS SELECT t.* FROM "tbMntoOTPrevLinea" t WHERE t."Tipo" = 0;
CREATE VIEW "vFrmMntoOTMat" AS SELECT t.* FROM "tbMntoOTPrevLinea" t WHERE t."Tipo" = 1;
CREATE VIEW "vFrmMntoOTContrata" AS SELECT t.* FROM "tbMntoOTPrevLinea" t WHERE t."Tipo" = 2;
CREATE VIEW "vFRmMntoOTGastos" AS SELECT t.* FROM "tbMntoOTPrevLinea" t WHERE t."Tipo" = 3;

-- Its actual (control) lines by type, with whether the order is closed (Cierre) and, for the
-- materials, how their article keeps its stock (by lots, serial numbers).
CREATE VIEW "vFrmMntoOTModCtl" AS
  SELECT t.*, e."Cierre" FROM "tbMntoOTControlLinea" t
    JOIN "tbMntoOT" ot ON ot."IDOT" = t."IDOT" LEFT JOIN "tbMntoOTEstado" e ON e."IDEstadoOT" = ot."IDEstadoOT"
   WHERE t."Tipo" = 0;
CREATE VIEW "vFrmMntoOTMatCtl" AS
  SELECT t.*, e."Cierre", ar."GestionStockPorLotes", ar."NSerieObligatorio" FROM "tbMntoOTControlLinea" t
    JOIN "tbMntoOT" ot ON ot."IDOT" = t."IDOT" LEFT JOIN "tbMntoOTEstado" e ON e."IDEstadoOT" = ot."IDEstadoOT"
    LEFT JOIN "tbMaestroArticulo" ar ON ar."IDArticulo" = t."IDArticulo"
   WHERE t."Tipo" = 1;
CREATE VIEW "vFrmMntoOTContrataCtl" AS
  SELECT t.*, e."Cierre" FROM "tbMntoOTControlLinea" t
    JOIN "tbMntoOT" ot ON ot."IDOT" = t."IDOT" LEFT JOIN "tbMntoOTEstado" e ON e."IDEstadoOT" = ot."IDEstadoOT"
   WHERE t."Tipo" = 2;
CREATE VIEW "vFrmMntoOTGastosCtl" AS
  SELECT t.*, e."Cierre" FROM "tbMntoOTControlLinea" t
    JOIN "tbMntoOT" ot ON ot."IDOT" = t."IDOT" LEFT JOIN "tbMntoOTEstado" e ON e."IDEstadoOT" = ot."IDEstadoOT"
   WHERE t."Tipo" = 3;

-- Its actions, causes and defects.
CREATE VIEW "vCTLCIOTAccion" AS
  SELECT t.*, m."DescAccionOT" FROM "tbMntoOTAccionOT" t LEFT JOIN "tbMntoAccionOT" m ON m."IDAccionOT" = t."IDAccionOT";
CREATE VIEW "vCTLCIOTCausa" AS
  SELECT t.*, m."DescCausaOT" FROM "tbMntoOTCausaOT" t LEFT JOIN "tbMntoCausaOT" m ON m."IDCausaOT" = t."IDCausaOT";
CREATE VIEW "vCTLCIOTDefecto" AS
  SELECT t.*, m."DescDefecto" FROM "tbMntoOTDefectoOT" t LEFT JOIN "tbMntoDefecto" m ON m."IDDefecto" = t."IDDefecto";

-- The preventive plan, its assets and work lines.
CREATE VIEW "frmMntoPreventivo" AS
  SELECT t.*, r."DescRutaOT" FROM "tbPreventivoCabecera" t LEFT JOIN "tbMntoOTRuta" r ON r."IDRutaOT" = t."IDRutaOT";
CREATE VIEW "vFrmMntoPreventivoActivos" AS
  SELECT t.*, a."DescActivo", p."DescProveedor" FROM "tbPreventivoActivo" t
    LEFT JOIN "tbMaestroActivo" a ON a."IDActivo" = t."IDActivo"
    LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = t."IDProveedor";
CREATE VIEW "vFrmMntoPreventivoLineas" AS
  SELECT t.*, c."DescCategoria", o."DescOficio" FROM "tbPreventivoLinea" t
    LEFT JOIN "tbMaestroCategoria" c ON c."IDCategoria" = t."IDCategoria"
    LEFT JOIN "tbMaestroOficio" o ON o."IDOficio" = t."IDOficio";

-- The preventive orders the last planning found due, with the asset's zone, cost centre and class
-- the generation screen filters on.
CREATE VIEW "vMntoOTGeneraPreventivo" AS
  SELECT t.*, a."IDZona", a."IDCentroCoste", a."IDClaseActivo" FROM "tbMntoOTGeneraPreventivo" t
    LEFT JOIN "tbMaestroActivo" a ON a."IDActivo" = t."IDActivo";

-- The work orders as the queries list them: the header with its asset's zone, cost centre and class,
-- its state (closing or not), type (and its kind, Tipo, the index the queries choose: Indice) and
-- priority.
CREATE VIEW "vMntoOTConsulta" AS
  SELECT t.*, a."DescActivo", a."IDZona", a."IDCentroCoste", a."IDClaseActivo", e."DescEstadoOT", e."Cierre",
         o."DescTipoOT", o."Tipo", o."Tipo" AS "Indice", p."DescPrioridad"
    FROM "tbMntoOT" t
    LEFT JOIN "tbMaestroActivo" a ON a."IDActivo" = t."IDActivo"
    LEFT JOIN "tbMntoOTEstado" e ON e."IDEstadoOT" = t."IDEstadoOT"
    LEFT JOIN "tbMntoOTTipo" o ON o."IDTipoOT" = t."IDTipoOT"
    LEFT JOIN "tbMntoOTPrioridad" p ON p."IDPrioridad" = t."IDPrioridad";
CREATE VIEW "vCTLCIOTComentarios" AS SELECT * FROM "vMntoOTConsulta";
CREATE VIEW "vCTLCIOTCierre" AS SELECT * FROM "vMntoOTConsulta" WHERE "FechaCierre" IS NULL;
CREATE VIEW "vCTLCIOTImpresionAgrupada" AS SELECT * FROM "vMntoOTConsulta";

-- The actual lines of the orders by type, with the order's data the queries filter on: their date
-- (FechaControl), the hours worked and their amount; the stopped hours and their cost at the
-- order's stop cost; the contracts' materials and other costs; the material's family and type.
CREATE VIEW "vMntoOTCIControlMOD" AS
  SELECT l.*, l."Fecha" AS "FechaControl", l."TiempoOperario" AS "HorasOperario", 0::double precision AS "HorasParada",
         0::double precision AS "ImporteHoraParada",
         c."NROT", c."DescOT", c."IDContador", c."IDActivo", c."DescActivo", c."IDZona", c."IDCentroCoste", c."IDClaseActivo",
         c."IDEstadoOT", c."IDTipoOT", c."Indice", c."FechaSolicitud", c."FechaRealizacion", c."FechaCierre"
    FROM "tbMntoOTControlLinea" l JOIN "vMntoOTConsulta" c ON c."IDOT" = l."IDOT" WHERE l."Tipo" = 0;
CREATE VIEW "vMntoOTCIControlMat" AS
  SELECT l.*, l."Fecha" AS "FechaControl", ar."IDFamilia", ar."IDTipo",
         c."NROT", c."DescOT", c."IDContador", c."IDActivo", c."DescActivo", c."IDZona", c."IDCentroCoste", c."IDClaseActivo",
         c."IDEstadoOT", c."IDTipoOT", c."Indice", c."FechaSolicitud", c."FechaRealizacion", c."FechaCierre"
    FROM "tbMntoOTControlLinea" l JOIN "vMntoOTConsulta" c ON c."IDOT" = l."IDOT"
    LEFT JOIN "tbMaestroArticulo" ar ON ar."IDArticulo" = l."IDArticulo" WHERE l."Tipo" = 1;
CREATE VIEW "vMntoOTCIControlContrata" AS
  SELECT l.*, l."Fecha" AS "FechaControl", l."TiempoOperario" AS "HorasOperario", 0::double precision AS "HorasParada",
         0::double precision AS "ImporteHoraParada", l."PrecioMatA" AS "ImporteMateriales", l."TasaOtrosA" AS "ImporteOtros",
         c."NROT", c."DescOT", c."IDContador", c."IDActivo", c."DescActivo", c."IDZona", c."IDCentroCoste", c."IDClaseActivo",
         c."IDEstadoOT", c."IDTipoOT", c."Indice", c."FechaSolicitud", c."FechaRealizacion", c."FechaCierre"
    FROM "tbMntoOTControlLinea" l JOIN "vMntoOTConsulta" c ON c."IDOT" = l."IDOT" WHERE l."Tipo" = 2;

-- The operators' labour on the orders, by day.
CREATE VIEW "vCIOTRecursos" AS
  SELECT l."IDOperario", l."DescOperario", l."Fecha", l."IDOT", c."NROT", c."DescOT", c."IDActivo", l."TiempoOperario", l."UDTiempo", l."ImporteA"
    FROM "tbMntoOTControlLinea" l JOIN "vMntoOTConsulta" c ON c."IDOT" = l."IDOT" WHERE l."Tipo" = 0;

-- The preventive plans' assets, with their asset's zone, cost centre and class, and each of their
-- plan's work lines (its time and the time's unit).
CREATE VIEW "vMntoEstadisticaPreventivo" AS
  SELECT pa.*, pc."DescPreventivo", a."DescActivo", a."IDZona", a."IDCentroCoste", a."IDClaseActivo",
         l."IDLineaPreventivo", l."DescTrabajo", l."IDCategoria", l."IDOficio", l."QOperario", l."TiempoOperario",
         l."UdTiempo" AS "UDTiempo", l."TiempoParada"
    FROM "tbPreventivoActivo" pa JOIN "tbPreventivoCabecera" pc ON pc."IDPreventivo" = pa."IDPreventivo"
    LEFT JOIN "tbMaestroActivo" a ON a."IDActivo" = pa."IDActivo"
    LEFT JOIN "tbPreventivoLinea" l ON l."IDPreventivo" = pa."IDPreventivo";

-- The readings of the preventive counters, with their counter's description and reset mark and
-- the name of the worker who took them.
CREATE VIEW "vCIPreventivoContHist" AS
  SELECT h.*, c."DescContadorPrev", c."Resetear", o."DescOperario"
    FROM "tbPreventivoContadorHist" h
    LEFT JOIN "tbPreventivoContador" c ON c."IDContadorPrev" = h."IDContadorPrev"
    LEFT JOIN "tbMaestroOperario" o ON o."IDOperario" = h."IDOperario";

-- The assets planned by a counter: the counter's last reading, the reading of the asset's last
-- order of the plan (MedidaUltimaOT), the units run since (Diferencia) against the plan's interval,
-- and whether an order of the plan is open for the asset (TieneOTAbierta).
CREATE VIEW "vPrevAnalisisPorContadores" AS
  SELECT pa."IDLineaActivo", pa."IDPreventivo", pc."DescPreventivo", pa."IDActivo", a."DescActivo", pa."IDContadorPrev",
         c."DescContadorPrev", c."UltimaMedida", c."Fecha", pa."IntervaloContador",
         ult."MedidaContador" AS "MedidaUltimaOT",
         COALESCE(c."UltimaMedida", 0) - COALESCE(ult."MedidaContador", 0) AS "Diferencia",
         EXISTS (SELECT 1 FROM "tbMntoOT" o LEFT JOIN "tbMntoOTEstado" e ON e."IDEstadoOT" = o."IDEstadoOT"
                  WHERE o."IDActivo" = pa."IDActivo" AND o."IDPreventivo" = pa."IDPreventivo"
                    AND o."FechaCierre" IS NULL AND COALESCE(e."Cierre", false) = false) AS "TieneOTAbierta"
    FROM "tbPreventivoActivo" pa
    JOIN "tbPreventivoCabecera" pc ON pc."IDPreventivo" = pa."IDPreventivo"
    JOIN "tbPreventivoContador" c ON c."IDContadorPrev" = pa."IDContadorPrev"
    LEFT JOIN "tbMaestroActivo" a ON a."IDActivo" = pa."IDActivo"
    LEFT JOIN LATERAL (SELECT o."MedidaContador" FROM "tbMntoOT" o
                        WHERE o."IDActivo" = pa."IDActivo" AND o."IDPreventivo" = pa."IDPreventivo" AND o."MedidaContador" IS NOT NULL
                        ORDER BY o."FechaSolicitud" DESC, o."IDOT" DESC LIMIT 1) ult ON true
   WHERE COALESCE(pa."ContadorFecha", 1) <> 1;

-- Planned against actual, for the preventive orders: the orders with their planned and actual
-- amounts, and by labour (category, hour type, trade), material (article), contract (contractor,
-- category, hour type) and expense: planned time (in UDTiempoPrev) and amount against actual time
-- (in UDTiempoReal) and amount.
CREATE VIEW "VMntoEstadisticaPrevRealOT" AS
  SELECT c."IDOT", c."NROT", c."DescOT", c."IDActivo", c."DescActivo", c."IDPreventivo", c."DescPreventivo",
         c."IDClaseActivo", c."IDCentroCoste", c."IDZona", c."FechaSolicitud", c."FechaRealizacion", c."FechaCierre",
         COALESCE((SELECT sum(p."ImporteA") FROM "tbMntoOTPrevLinea" p WHERE p."IDOT" = c."IDOT"), 0) AS "ImportePrev",
         COALESCE((SELECT sum(r."ImporteA") FROM "tbMntoOTControlLinea" r WHERE r."IDOT" = c."IDOT"), 0) AS "ImporteReal"
    FROM "vMntoOTConsulta" c WHERE c."IDPreventivo" IS NOT NULL;

CREATE VIEW "VMntoEstadisticaPrevRealMOD" AS
  SELECT o."IDOT", o."NROT", o."IDActivo", o."IDPreventivo", o."IDClaseActivo", o."IDCentroCoste", o."IDZona",
         k."IDCategoria", k."IDHora", k."IDOficio",
         p."UDTiempo" AS "UDTiempoPrev", COALESCE(p."Tiempo", 0) AS "TiempoPrev", COALESCE(p."Importe", 0) AS "ImportePrev",
         r."UDTiempo" AS "UDTiempoReal", COALESCE(r."Tiempo", 0) AS "TiempoReal", COALESCE(r."Importe", 0) AS "ImporteReal"
    FROM (SELECT DISTINCT "IDOT", "IDCategoria", "IDHora", "IDOficio" FROM "tbMntoOTPrevLinea" WHERE "Tipo" = 0
          UNION SELECT DISTINCT "IDOT", "IDCategoria", "IDHora", "IDOficio" FROM "tbMntoOTControlLinea" WHERE "Tipo" = 0) k
    JOIN "VMntoEstadisticaPrevRealOT" o ON o."IDOT" = k."IDOT"
    LEFT JOIN (SELECT "IDOT", "IDCategoria", "IDHora", "IDOficio", max("UDTiempo") AS "UDTiempo", sum("QPrev" * "TiempoOperario") AS "Tiempo", sum("ImporteA") AS "Importe"
                 FROM "tbMntoOTPrevLinea" WHERE "Tipo" = 0 GROUP BY "IDOT", "IDCategoria", "IDHora", "IDOficio") p
      ON p."IDOT" = k."IDOT" AND p."IDCategoria" IS NOT DISTINCT FROM k."IDCategoria" AND p."IDHora" IS NOT DISTINCT FROM k."IDHora" AND p."IDOficio" IS NOT DISTINCT FROM k."IDOficio"
    LEFT JOIN (SELECT "IDOT", "IDCategoria", "IDHora", "IDOficio", max("UDTiempo") AS "UDTiempo", sum("TiempoOperario") AS "Tiempo", sum("ImporteA") AS "Importe"
                 FROM "tbMntoOTControlLinea" WHERE "Tipo" = 0 GROUP BY "IDOT", "IDCategoria", "IDHora", "IDOficio") r
      ON r."IDOT" = k."IDOT" AND r."IDCategoria" IS NOT DISTINCT FROM k."IDCategoria" AND r."IDHora" IS NOT DISTINCT FROM k."IDHora" AND r."IDOficio" IS NOT DISTINCT FROM k."IDOficio";

CREATE VIEW "VMntoEstadisticaPrevRealMateriales" AS
  SELECT o."IDOT", o."NROT", o."IDActivo", o."IDPreventivo", o."IDClaseActivo", o."IDCentroCoste", o."IDZona", k."IDArticulo",
         COALESCE(p."Cantidad", 0) AS "QPrev", COALESCE(p."Importe", 0) AS "ImportePrev",
         COALESCE(r."Cantidad", 0) AS "QReal", COALESCE(r."Importe", 0) AS "ImporteReal"
    FROM (SELECT DISTINCT "IDOT", "IDArticulo" FROM "tbMntoOTPrevLinea" WHERE "Tipo" = 1
          UNION SELECT DISTINCT "IDOT", "IDArticulo" FROM "tbMntoOTControlLinea" WHERE "Tipo" = 1) k
    JOIN "VMntoEstadisticaPrevRealOT" o ON o."IDOT" = k."IDOT"
    LEFT JOIN (SELECT "IDOT", "IDArticulo", sum("QPrev") AS "Cantidad", sum("ImporteA") AS "Importe" FROM "tbMntoOTPrevLinea" WHERE "Tipo" = 1 GROUP BY "IDOT", "IDArticulo") p
      ON p."IDOT" = k."IDOT" AND p."IDArticulo" IS NOT DISTINCT FROM k."IDArticulo"
    LEFT JOIN (SELECT "IDOT", "IDArticulo", sum("QConsumida") AS "Cantidad", sum("ImporteA") AS "Importe" FROM "tbMntoOTControlLinea" WHERE "Tipo" = 1 GROUP BY "IDOT", "IDArticulo") r
      ON r."IDOT" = k."IDOT" AND r."IDArticulo" IS NOT DISTINCT FROM k."IDArticulo";

CREATE VIEW "VMntoEstadisticaPrevRealContrata" AS
  SELECT o."IDOT", o."NROT", o."IDActivo", o."IDPreventivo", o."IDClaseActivo", o."IDCentroCoste", o."IDZona",
         k."IDContrata", k."IDCategoria", k."IDHora",
         p."UDTiempo" AS "UDTiempoPrev", COALESCE(p."Tiempo", 0) AS "TiempoPrev", COALESCE(p."Importe", 0) AS "ImportePrev",
         r."UDTiempo" AS "UDTiempoReal", COALESCE(r."Tiempo", 0) AS "TiempoReal", COALESCE(r."Importe", 0) AS "ImporteReal"
    FROM (SELECT DISTINCT "IDOT", "IDContrata", "IDCategoria", "IDHora" FROM "tbMntoOTPrevLinea" WHERE "Tipo" = 2
          UNION SELECT DISTINCT "IDOT", "IDContrata", "IDCategoria", "IDHora" FROM "tbMntoOTControlLinea" WHERE "Tipo" = 2) k
    JOIN "VMntoEstadisticaPrevRealOT" o ON o."IDOT" = k."IDOT"
    LEFT JOIN (SELECT "IDOT", "IDContrata", "IDCategoria", "IDHora", max("UDTiempo") AS "UDTiempo", sum("QPrev" * "TiempoOperario") AS "Tiempo", sum("ImporteA") AS "Importe"
                 FROM "tbMntoOTPrevLinea" WHERE "Tipo" = 2 GROUP BY "IDOT", "IDContrata", "IDCategoria", "IDHora") p
      ON p."IDOT" = k."IDOT" AND p."IDContrata" IS NOT DISTINCT FROM k."IDContrata" AND p."IDCategoria" IS NOT DISTINCT FROM k."IDCategoria" AND p."IDHora" IS NOT DISTINCT FROM k."IDHora"
    LEFT JOIN (SELECT "IDOT", "IDContrata", "IDCategoria", "IDHora", max("UDTiempo") AS "UDTiempo", sum("TiempoOperario") AS "Tiempo", sum("ImporteA") AS "Importe"
                 FROM "tbMntoOTControlLinea" WHERE "Tipo" = 2 GROUP BY "IDOT", "IDContrata", "IDCategoria", "IDHora") r
      ON r."IDOT" = k."IDOT" AND r."IDContrata" IS NOT DISTINCT FROM k."IDContrata" AND r."IDCategoria" IS NOT DISTINCT FROM k."IDCategoria" AND r."IDHora" IS NOT DISTINCT FROM k."IDHora";

CREATE VIEW "VMntoEstadisticaPrevRealGastos" AS
  SELECT o."IDOT", o."NROT", o."IDActivo", o."IDPreventivo", o."IDClaseActivo", o."IDCentroCoste", o."IDZona", k."IDGasto",
         COALESCE(p."Importe", 0) AS "ImportePrev", COALESCE(r."Importe", 0) AS "ImporteReal"
    FROM (SELECT DISTINCT "IDOT", "IDGasto" FROM "tbMntoOTPrevLinea" WHERE "Tipo" = 3
          UNION SELECT DISTINCT "IDOT", "IDGasto" FROM "tbMntoOTControlLinea" WHERE "Tipo" = 3) k
    JOIN "VMntoEstadisticaPrevRealOT" o ON o."IDOT" = k."IDOT"
    LEFT JOIN (SELECT "IDOT", "IDGasto", sum("ImporteA") AS "Importe" FROM "tbMntoOTPrevLinea" WHERE "Tipo" = 3 GROUP BY "IDOT", "IDGasto") p
      ON p."IDOT" = k."IDOT" AND p."IDGasto" IS NOT DISTINCT FROM k."IDGasto"
    LEFT JOIN (SELECT "IDOT", "IDGasto", sum("ImporteA") AS "Importe" FROM "tbMntoOTControlLinea" WHERE "Tipo" = 3 GROUP BY "IDOT", "IDGasto") r
      ON r."IDOT" = k."IDOT" AND r."IDGasto" IS NOT DISTINCT FROM k."IDGasto";

-- The project screen's budget: its state, the dates it was asked for and approved, and the budget's
-- description and amount (in currency A).
ALTER TABLE "tbMntoProyecto"
    ADD COLUMN IF NOT EXISTS "Estado" integer DEFAULT 0,
    ADD COLUMN IF NOT EXISTS "FechaPeticion" timestamp,
    ADD COLUMN IF NOT EXISTS "FechaAprobacion" timestamp,
    ADD COLUMN IF NOT EXISTS "DescPresup" varchar(300),
    ADD COLUMN IF NOT EXISTS "ImpPresupA" double precision DEFAULT 0;

-- The asset's warranty: an order requested before its end shows the asset is under warranty.
ALTER TABLE "tbMaestroActivo" ADD COLUMN IF NOT EXISTS "FechaGarantia" timestamp;

-- The work orders' invoicing (CIFacturacion, CIFacturacionVentaOT): the invoice a control line went
-- into; the lines of billable orders with a customer still to invoice, at their sale amount
-- (ImporteA: ImporteVentaA) and quantity (labour hours, material consumed, else 1).
CREATE VIEW "vCIFacturacionOT" AS
  SELECT l.*, o."NROT", o."DescOT", o."IDCliente", c."DescCliente", o."FechaCierre", o."Facturable",
         o."EstadoFactura", l."IDFacturaVenta" AS "IDFactura", f."NFactura"
    FROM "tbMntoOTControlLinea" l
    JOIN "tbMntoOT" o ON o."IDOT" = l."IDOT"
    LEFT JOIN "tbMaestroCliente" c ON c."IDCliente" = o."IDCliente"
    LEFT JOIN "tbFacturaVentaCabecera" f ON f."IDFactura" = l."IDFacturaVenta";
CREATE VIEW "vCIFacturacionVentaOT" AS
  SELECT l."IDMntoOTControl", l."IDOT", o."NROT", o."DescOT", o."IDCliente", c."DescCliente", l."Tipo", l."Fecha",
         l."IDArticulo", COALESCE(l."DescArticulo", l."DescCategoria", l."DescOficio", l."DescContrata", l."DescGasto") AS "Descripcion",
         CASE l."Tipo" WHEN 0 THEN l."TiempoOperario" WHEN 1 THEN l."QConsumida" ELSE 1 END AS "Cantidad",
         l."PrecioVentaA", l."ImporteVentaA" AS "ImporteA", l."ImporteA" AS "ImporteCosteA"
    FROM "tbMntoOTControlLinea" l
    JOIN "tbMntoOT" o ON o."IDOT" = l."IDOT"
    LEFT JOIN "tbMaestroCliente" c ON c."IDCliente" = o."IDCliente"
   WHERE o."Facturable" AND o."IDCliente" IS NOT NULL AND NOT COALESCE(l."Facturado", false);

-- The purchases of a work order's planned materials (CIGeneraPedidoCompra and 068's offers and
-- requests from maintenance): the delivery date of the planned line, the purchase order lines made
-- from it (IDMntoOTPrev, IDOT) and what is still to order (Pendiente: planned less ordered).
ALTER TABLE "tbPedidoCompraLinea" ADD COLUMN IF NOT EXISTS "IDMntoOTPrev" integer;
ALTER TABLE "tbPedidoCompraLinea" ADD COLUMN IF NOT EXISTS "IDOT" integer;
CREATE VIEW "vFrmMntoOTGeneraCompra" AS
  SELECT pl."IDMntoOTPrev", pl."IDOT", o."NROT", o."DescOT", o."FechaInicio", pl."IDArticulo", pl."DescArticulo",
         pl."IDProveedor", pl."DescProveedor", pl."IDUDMedida" AS "IDUDCompra", pl."QPrev",
         COALESCE(pc."QPedida", 0) AS "QPedida", COALESCE(pl."QPrev", 0) - COALESCE(pc."QPedida", 0) AS "Pendiente",
         pl."TasaPrevMatA" AS "PrecioPrevMatA", pl."Dto1", pl."Dto2", pl."Dto3", pl."UDValoracion", pl."FechaEntrega",
         pl."Texto" AS "Observaciones"
    FROM "tbMntoOTPrevLinea" pl
    JOIN "tbMntoOT" o ON o."IDOT" = pl."IDOT"
    LEFT JOIN (SELECT "IDMntoOTPrev", sum("QPedida") AS "QPedida" FROM "tbPedidoCompraLinea"
                WHERE "IDMntoOTPrev" IS NOT NULL GROUP BY "IDMntoOTPrev") pc ON pc."IDMntoOTPrev" = pl."IDMntoOTPrev"
   WHERE pl."Tipo" = 1 AND pl."IDArticulo" IS NOT NULL;

-- The year's work orders planned against done (CIPrevRealizado): each order of its year of request
-- (AñoOT) and month, its counter, type and kind (Indice), whether its state closes it (Realizada),
-- and its planned and actual amounts.
CREATE VIEW "vMntoAnalisisPrevRealizado" AS
  SELECT c."IDOT", c."NROT", c."IDContador", c."DescOT", c."IDActivo", c."DescActivo", c."IDPreventivo", c."DescPreventivo",
         c."IDTipoOT", c."DescTipoOT", c."Indice", c."IDEstadoOT", c."DescEstadoOT", COALESCE(c."Cierre", false) AS "Realizada",
         CAST(EXTRACT(YEAR FROM c."FechaSolicitud") AS integer) AS "AñoOT",
         CAST(EXTRACT(MONTH FROM c."FechaSolicitud") AS integer) AS "MesOT",
         c."FechaSolicitud", c."FechaRealizacion", c."FechaCierre",
         COALESCE((SELECT sum(p."ImporteA") FROM "tbMntoOTPrevLinea" p WHERE p."IDOT" = c."IDOT"), 0) AS "ImportePrev",
         COALESCE((SELECT sum(r."ImporteA") FROM "tbMntoOTControlLinea" r WHERE r."IDOT" = c."IDOT"), 0) AS "ImporteReal"
    FROM "vMntoOTConsulta" c;
