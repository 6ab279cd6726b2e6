-- 035 GestionEDI: the queries the EDI invoice file's model (FVEDI) loops over, for one invoice:
-- its header segment (FAC: number, date, the customer's consignee and the total) and one segment
-- per line (LIN: article, the customer's reference, quantity, price and amount).
CREATE OR REPLACE FUNCTION xedifacturacabecera(p_idfactura integer)
RETURNS TABLE ("Segmento" varchar, "NFactura" varchar, "FechaFactura" timestamp, "IDConsignatario" varchar, "ImpTotal" double precision)
LANGUAGE sql AS $$
    SELECT 'FAC'::varchar, f.nfactura, f.fechafactura, c.idconsignatario, COALESCE(f.imptotal, 0)
      FROM tbfacturaventacabecera f JOIN tbmaestrocliente c ON c.idcliente = f.idcliente
     WHERE f.idfactura = p_idfactura
$$;

CREATE OR REPLACE FUNCTION xedifacturalineas(p_idfactura integer)
RETURNS TABLE ("Segmento" varchar, "IDArticulo" varchar, "RefCliente" varchar, "Cantidad" double precision, "Precio" double precision, "Importe" double precision)
LANGUAGE sql AS $$
    SELECT 'LIN'::varchar, l.idarticulo,
           (SELECT MIN(ac.refcliente) FROM tbarticulocliente ac WHERE ac.idarticulo = l.idarticulo AND ac.idcliente = f.idcliente),
           COALESCE(l.cantidad, 0), COALESCE(l.precio, 0), COALESCE(l.importe, 0)
      FROM tbfacturaventalinea l JOIN tbfacturaventacabecera f ON f.idfactura = l.idfactura
     WHERE l.idfactura = p_idfactura
     ORDER BY l.idlineafactura
$$;
