-- 067 Calidad: the ratings of a supplier's purchase delivery notes that PROVVALORACION's "Detalle" tab
-- shows as a tree (ProveedorValoracion.ObtenerProvDetalleValoracion): each note, each of its lines'
-- article and each criterion the line was rated by with its demerit, by the note's supplier and date;
-- in the note's and line's order, which the tree groups them by.
CREATE VIEW "vFrmProveedorDetalleValoracion" AS
    SELECT a."IDProveedor", a."IDAlbaran", a."NAlbaran", a."FechaAlbaran", l."IDLineaAlbaran", l."IDArticulo", l."DescArticulo",
           v."IDCriterio", c."DescCriterio", v."IDDemerito"
      FROM "tbAlbaranCompraValoracion" v
      JOIN "tbAlbaranCompraLinea" l ON l."IDLineaAlbaran" = v."IDLineaAlbaran"
      JOIN "tbAlbaranCompraCabecera" a ON a."IDAlbaran" = l."IDAlbaran"
      LEFT JOIN "tbMaestroCriterioValoracion" c ON c."IDCriterio" = v."IDCriterio"
     ORDER BY a."IDAlbaran", l."IDLineaAlbaran", v."IDCriterio";
