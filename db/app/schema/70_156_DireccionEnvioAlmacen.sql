-- 156 Expediciones: the delivery address of an order's line (frmDireccionEnvio, opened from the
-- IDDireccionEnvio cell of EXPEDICIONES and CONSUMOSDEP): its customer, the address's data and whether
-- it is the customer's default delivery address, and its warehouse with the warnings the dialog gives
-- (Empresa: a warehouse of the company's own; Activo, Bloqueado, Deposito).
CREATE VIEW "vFrmClienteDireccionEnvioAlmacen" AS
    SELECT d."IDDireccion", d."IDCliente", c."DescCliente", d."RazonSocial", d."Direccion", d."CodPostal", d."Poblacion",
           d."Provincia", d."Telefono", d."Fax", d."Email", coalesce(d."PredeterminadaEnvio", false) AS "Predeterminada",
           d."IDAlmacen", a."DescAlmacen", a."IDAlmacen" IS NOT NULL AS "Empresa", coalesce(a."Activo", false) AS "Activo",
           coalesce(a."Bloqueado", false) AS "Bloqueado", coalesce(a."Deposito", false) AS "Deposito"
      FROM "tbClienteDireccion" d
      LEFT JOIN "tbMaestroCliente" c ON c."IDCliente" = d."IDCliente"
      LEFT JOIN "tbMaestroAlmacen" a ON a."IDAlmacen" = d."IDAlmacen";
