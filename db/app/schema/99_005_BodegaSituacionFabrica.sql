-- 005 Bodega: the winery's factory situation (CISituacionFabrica, BDGSITFABRICA): each work order with
-- what is still to make; its article's type, family, state, activity and wine data (vintage, colour,
-- brand, category, format, company); the operation type of its route type (the RequiereOF type whose
-- IDTipoRuta is the order's) that GenerarOperacionDesdeOFs generates by default; its own lot and
-- deposit (the operation's destination); and its first material line whose component is a wine (an
-- item with wines in the cellar, tbBdgVino) with the lot and deposit marked on it (the origin).
-- The Marca columns are the grid's check fields: text ones, so the engine keeps them as text.
-- The Filtro view adds the sales order and customer the order came from, one row per origin.
CREATE OR REPLACE VIEW "vBdgCtlCISituacionFabrica" AS
    SELECT o."IDOrden", o."NOrden", o."Estado", o."IDArticulo" AS "IDArticuloDestino", a."DescArticulo" AS "DescArticuloDestino",
           o."IDAlmacen" AS "IDAlmacenDestino", o."IDCentroGestion", o."FechaInicio", o."FechaFin",
           o."QFabricar", o."QFabricada", coalesce(o."QFabricar", 0) - coalesce(o."QFabricada", 0) AS "QPendiente",
           o."IDTipoRuta", t."IDTipoOperacion", t."DescTipoOperacion",
           o."Lote" AS "LoteDestino", o."IDUbicacion" AS "UbicacionDestino",
           e."IDOrdenEstructura" AS "IDOrdenEstructuraOrigen", e."IDComponente" AS "IDArticuloOrigen",
           e."IDAlmacen" AS "IDAlmacenOrigen", e."Lote" AS "LoteOrigen", e."Ubicacion" AS "UbicacionOrigen",
           a."IDTipo", a."IDFamilia", a."IDSubfamilia" AS "IDSubFamilia", a."IDEstado", a."Activo",
           a."IDAnada", a."IDColorVino", a."IDMarcaComercial", a."IDCategoriaVino", a."IDFormato", a."IDEmpresa",
           CAST(NULL AS varchar(25)) AS "IDCliente", CAST(NULL AS varchar(100)) AS "DescCliente",
           CAST(NULL AS integer) AS "IDPedido", CAST(NULL AS timestamp) AS "FechaEntrega",
           CAST(NULL AS varchar(10)) AS "CantidadMarcaTexto1",
           CAST(NULL AS varchar(25)) AS "LoteDestinoMarca", CAST(NULL AS varchar(25)) AS "UbicacionDestinoMarca",
           CAST(NULL AS varchar(25)) AS "LoteOrigenMarca", CAST(NULL AS varchar(25)) AS "UbicacionOrigenMarca",
           CAST(NULL AS varchar(1000)) AS "Error", CAST(NULL AS varchar(10)) AS "BotonPropuestaReal"
      FROM "tbOrdenFabricacion" o
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = o."IDArticulo"
      LEFT JOIN LATERAL (SELECT x."IDTipoOperacion", x."DescTipoOperacion" FROM "tbBdgTipoOperacion" x
                          WHERE x."IDTipoRuta" = o."IDTipoRuta" AND x."RequiereOF" = true
                          ORDER BY x."IDTipoOperacion" LIMIT 1) t ON true
      LEFT JOIN LATERAL (SELECT y."IDOrdenEstructura", y."IDComponente", y."IDAlmacen", y."Lote", y."Ubicacion"
                           FROM "tbOrdenEstructura" y
                          WHERE y."IDOrden" = o."IDOrden"
                            AND EXISTS (SELECT 1 FROM "tbBdgVino" v WHERE v."IDArticulo" = y."IDComponente")
                          ORDER BY y."IDOrdenEstructura" LIMIT 1) e ON true;

CREATE OR REPLACE VIEW "vBdgCtlCISituacionFabricaFiltro" AS
    SELECT s."IDOrden", s."NOrden", s."Estado", s."IDArticuloDestino", s."DescArticuloDestino", s."IDAlmacenDestino",
           s."IDCentroGestion", s."FechaInicio", s."FechaFin", s."QFabricar", s."QFabricada", s."QPendiente",
           s."IDTipoRuta", s."IDTipoOperacion", s."DescTipoOperacion", s."LoteDestino", s."UbicacionDestino",
           s."IDOrdenEstructuraOrigen", s."IDArticuloOrigen", s."IDAlmacenOrigen", s."LoteOrigen", s."UbicacionOrigen",
           s."IDTipo", s."IDFamilia", s."IDSubFamilia", s."IDEstado", s."Activo",
           s."IDAnada", s."IDColorVino", s."IDMarcaComercial", s."IDCategoriaVino", s."IDFormato", s."IDEmpresa",
           p."IDCliente", c."DescCliente", p."IDPedido", p."FechaEntrega",
           s."CantidadMarcaTexto1", s."LoteDestinoMarca", s."UbicacionDestinoMarca", s."LoteOrigenMarca",
           s."UbicacionOrigenMarca", s."Error", s."BotonPropuestaReal"
      FROM "vBdgCtlCISituacionFabrica" s
      JOIN "tbOrdenFabricacionOrigen" g ON g."IDOrden" = s."IDOrden" AND g."TipoOrigen" = 0
      JOIN "tbPedidoVentaCabecera" p ON p."NPedido" = g."NOrigen"
      LEFT JOIN "tbMaestroCliente" c ON c."IDCliente" = p."IDCliente";
