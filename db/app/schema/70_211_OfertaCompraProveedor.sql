-- 211 OfertaCompra: the suppliers the offer's lines (MNTOOFCOMP's grid of suppliers) are asked of, the
-- search of their IDProveedor column: each supplier with its currency and how to reach it (the new
-- line takes its name, currency, fax, e-mail and telephone).
CREATE VIEW "vProveedorMoneda" AS
    SELECT p."IDProveedor", p."DescProveedor", p."RazonSocial", p."IDMoneda", m."DescMoneda", p."Telefono", p."Fax", p."Email"
      FROM "tbMaestroProveedor" p
      LEFT JOIN "tbMaestroMoneda" m ON m."IDMoneda" = p."IDMoneda";
