-- 005 Bodega, the wines' analyses screen (BdgVinoAnalisis, BDGVA): an analysis of a wine with the wine's
-- deposit, article, lot, state and filling date, and its values with their variables' settings; its number
-- is its counter's (IDContador, the counter box of the screen).
ALTER TABLE "tbBdgVinoAnalisis" ADD COLUMN IF NOT EXISTS "CodigoFoss" varchar(25);
ALTER TABLE "tbBdgVinoAnalisis" ADD COLUMN IF NOT EXISTS "IDFactura" integer;
ALTER TABLE "tbBdgVinoAnalisis" ADD COLUMN IF NOT EXISTS "IDContador" varchar(10);

CREATE OR REPLACE VIEW "frmBdgVinoAnalisis" AS
SELECT a.*, v."IDDeposito", d."DescDeposito", v."IDArticulo", ar."DescArticulo", v."Lote", v."Fecha" AS "FechaVino",
       e."DescEstadoVino"
FROM "tbBdgVinoAnalisis" a
LEFT JOIN "tbBdgVino" v ON v."IDVino" = a."IDVino"
LEFT JOIN "tbBdgDeposito" d ON d."IDDeposito" = v."IDDeposito"
LEFT JOIN "tbMaestroArticulo" ar ON ar."IDArticulo" = v."IDArticulo"
LEFT JOIN "tbBdgEstadoVino" e ON e."IDEstadoVino" = v."IDEstadoVino";

CREATE OR REPLACE VIEW "frmBdgVinoAnalisisVariable" AS
SELECT l.*, v."DescVariable", v."Abreviatura", v."TipoVariable", v."UdMedida", v."Maximo", v."Minimo", v."Lista",
       v."ColorMaximo", v."ColorMinimo", v."NDecimales", av."Orden"
FROM "tbBdgVinoVariable" l
JOIN "tbBdgVinoAnalisis" a ON a."IDVinoAnalisis" = l."IDVinoAnalisis"
LEFT JOIN "tbBdgVariable" v ON v."IDVariable" = l."IDVariable"
LEFT JOIN "tbBdgAnalisisVariable" av ON av."IDAnalisis" = a."IDAnalisis" AND av."IDVariable" = l."IDVariable";
