-- 004 Articulos: the item masters and the item update screens (types with their families and
-- subfamilies, states, characteristics, coding schemes, structure types; standard price, customer
-- and supplier prices, lead times, order points, minimum lots, standard cost, item states, labels).
-- Business objects in 077 Negocio (Articulo, TipoArticulo, Familia, Subfamilia, ArticuloEstado, ...).

-- What the item screens keep on the item: purchase lead time and quality inspection days, its state,
-- whether it is packaging, the item it was copied from, the date of its standard price, and its
-- valuation criteria (taken from its type).
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "PlazoCompra" double precision DEFAULT 0;
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "DiasCalidad" double precision DEFAULT 0;
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "IDEstado" varchar(10);
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "Embalaje" boolean DEFAULT false;
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "IDArticuloPadre" varchar(25);
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "FechaPrecioEstandar" timestamp;
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "CriterioValoracion" integer;
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "RecalcularValoracion" integer;

-- Order point and minimum lot of an item in a warehouse.
ALTER TABLE "tbArticuloAlmacen" ADD COLUMN IF NOT EXISTS "PuntoPedido" double precision DEFAULT 0;
ALTER TABLE "tbArticuloAlmacen" ADD COLUMN IF NOT EXISTS "LoteMinimo" double precision DEFAULT 0;

-- An item type (MntoTipoArticulos): its coding scheme, abbreviation, flags of its items, valuation
-- criteria, colour (Win32 integer) and, for wine cellars, the stock class it uses.
ALTER TABLE "tbMaestroTipoArticulo" ADD COLUMN IF NOT EXISTS "IDCodigo" varchar(10);
ALTER TABLE "tbMaestroTipoArticulo" ADD COLUMN IF NOT EXISTS "IDConfig" varchar(10);
ALTER TABLE "tbMaestroTipoArticulo" ADD COLUMN IF NOT EXISTS "DescConfig" varchar(50);
ALTER TABLE "tbMaestroTipoArticulo" ADD COLUMN IF NOT EXISTS "Especial" boolean DEFAULT false;
ALTER TABLE "tbMaestroTipoArticulo" ADD COLUMN IF NOT EXISTS "Embalaje" boolean DEFAULT false;
ALTER TABLE "tbMaestroTipoArticulo" ADD COLUMN IF NOT EXISTS "Subcontratacion" boolean DEFAULT false;
ALTER TABLE "tbMaestroTipoArticulo" ADD COLUMN IF NOT EXISTS "Fantasma" boolean DEFAULT false;
ALTER TABLE "tbMaestroTipoArticulo" ADD COLUMN IF NOT EXISTS "Venta" boolean DEFAULT false;
ALTER TABLE "tbMaestroTipoArticulo" ADD COLUMN IF NOT EXISTS "Fabrica" boolean DEFAULT false;
ALTER TABLE "tbMaestroTipoArticulo" ADD COLUMN IF NOT EXISTS "Compra" boolean DEFAULT false;
ALTER TABLE "tbMaestroTipoArticulo" ADD COLUMN IF NOT EXISTS "Generico" boolean DEFAULT false;
ALTER TABLE "tbMaestroTipoArticulo" ADD COLUMN IF NOT EXISTS "GestionStock" boolean DEFAULT false;
ALTER TABLE "tbMaestroTipoArticulo" ADD COLUMN IF NOT EXISTS "Servicio" boolean DEFAULT false;
ALTER TABLE "tbMaestroTipoArticulo" ADD COLUMN IF NOT EXISTS "KitVenta" boolean DEFAULT false;
ALTER TABLE "tbMaestroTipoArticulo" ADD COLUMN IF NOT EXISTS "Utillaje" boolean DEFAULT false;
ALTER TABLE "tbMaestroTipoArticulo" ADD COLUMN IF NOT EXISTS "Subproducto" boolean DEFAULT false;
ALTER TABLE "tbMaestroTipoArticulo" ADD COLUMN IF NOT EXISTS "CriterioValoracion" integer;
ALTER TABLE "tbMaestroTipoArticulo" ADD COLUMN IF NOT EXISTS "RecalcularValoracion" integer;
ALTER TABLE "tbMaestroTipoArticulo" ADD COLUMN IF NOT EXISTS "Color" integer;
ALTER TABLE "tbMaestroTipoArticulo" ADD COLUMN IF NOT EXISTS "EnsambladoStock" varchar(100);
ALTER TABLE "tbMaestroTipoArticulo" ADD COLUMN IF NOT EXISTS "ClaseStock" varchar(100);

-- The families of a type (entity Familia): coding scheme, ledger accounts, supplier and discounts,
-- and which of the five characteristics its items use. (Also declared, with fewer columns, by 168.)
CREATE TABLE IF NOT EXISTS "tbMaestroFamilia" (
    "IDTipo" varchar(10) NOT NULL,
    "IDFamilia" varchar(10) NOT NULL,
    "DescFamilia" varchar(100),
    "IDCodigo" varchar(10),
    "CCCompra" varchar(25),
    "CCVenta" varchar(25),
    "CCExport" varchar(25),
    "CCImport" varchar(25),
    "CCStocks" varchar(25),
    "CCCompraGRUPO" varchar(25),
    "CCVentaGRUPO" varchar(25),
    "CCImportGRUPO" varchar(25),
    "CCGastoRegalo" varchar(25),
    "CCVentaRegalo" varchar(25),
    "IDProveedor" varchar(25),
    "Dto1" double precision DEFAULT 0,
    "Dto2" double precision DEFAULT 0,
    "Dto3" double precision DEFAULT 0,
    "NumCorrelativo" integer DEFAULT 0,
    "CaracteristicaArticulo1" boolean DEFAULT false,
    "CaracteristicaArticulo2" boolean DEFAULT false,
    "CaracteristicaArticulo3" boolean DEFAULT false,
    "CaracteristicaArticulo4" boolean DEFAULT false,
    "CaracteristicaArticulo5" boolean DEFAULT false,
    "Precinta" boolean DEFAULT false,
    "PorcMermaMaxima" double precision DEFAULT 0,
    "ConsejoRegulador" boolean DEFAULT false,
    "SeguimientoPrecinta" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDTipo", "IDFamilia")
);

-- The subfamilies of a family (entity Subfamilia; frmMntoSubfamilias).
CREATE TABLE IF NOT EXISTS "tbMaestroSubfamilia" (
    "IDTipo" varchar(10) NOT NULL,
    "IDFamilia" varchar(10) NOT NULL,
    "IDSubfamilia" varchar(10) NOT NULL,
    "DescSubfamilia" varchar(100),
    "IDCodigo" varchar(10),
    "Precinta" boolean DEFAULT false,
    "PorcMermaMaxima" double precision DEFAULT 0,
    "ConsejoRegulador" boolean DEFAULT false,
    "SeguimientoPrecinta" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDTipo", "IDFamilia", "IDSubfamilia")
);

-- The families of a type as MntoTipoArticulos lists them.
CREATE VIEW "vMntoTipoFamilia" AS
    SELECT f.* FROM "tbMaestroFamilia" f;

-- The discounts of a family (FrmFamiliaDescuento).
CREATE TABLE "tbFamiliaDescuentos" (
    "IDTipo" varchar(10) NOT NULL,
    "IDFamilia" varchar(10) NOT NULL,
    "Dto1" double precision DEFAULT 0,
    "Dto2" double precision DEFAULT 0,
    "Dto3" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDTipo", "IDFamilia")
);

-- States of an item (MntoArticuloEstado).
CREATE TABLE "tbMaestroArticuloEstado" (
    "IDEstado" varchar(10) NOT NULL PRIMARY KEY,
    "DescEstado" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Bar codes of an item (FrmMultCodBarras).
CREATE TABLE IF NOT EXISTS "tbArticuloCodigoBarras" (
    "IDArticulo" varchar(25) NOT NULL,
    "CodigoBarras" varchar(50) NOT NULL,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDArticulo", "CodigoBarras")
);

-- Revision levels of an item (frmNivelRevision).
CREATE TABLE "tbArticuloNivelRevision" (
    "IDArticulo" varchar(25) NOT NULL,
    "NivelRevision" varchar(10) NOT NULL,
    "FechaRevision" timestamp,
    "Descripcion" varchar(300),
    "Texto" text,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDArticulo", "NivelRevision")
);
CREATE VIEW "vFrmArticuloNivelRevision" AS
    SELECT n.* FROM "tbArticuloNivelRevision" n;

-- Coding schemes of items (MntoArticuloCodificacion) and their parts.
CREATE TABLE "tbCodificacionCabecera" (
    "IDCodigo" varchar(10) NOT NULL PRIMARY KEY,
    "DescCodigo" varchar(100),
    "IDContador" varchar(10),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE "tbCodificacionDetalle" (
    "IDCodificacionDetalle" integer NOT NULL PRIMARY KEY,
    "IDCodigo" varchar(10) NOT NULL,
    "TipoCodigo" boolean DEFAULT true,
    "Orden" integer DEFAULT 0,
    "Longitud" integer DEFAULT 0,
    "Separador" varchar(5),
    "IDCampo" varchar(100),
    "TablaRelacionada" varchar(100),
    "CampoCodigoRel" varchar(100),
    "CampoDescRel" varchar(100),
    "IDCaracteristica" varchar(10),
    "IDCaracteristicaCodigo" varchar(100),
    "IDCaracteristicaDescCodigo" varchar(100),
    "FiltroPrincipal" boolean DEFAULT false,
    "FiltroSecundario" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Characteristics (MntoCaracteristica), their values, variables and groups, and those of a family.
CREATE TABLE "tbMaestroCaracteristica" (
    "IDCaracteristica" varchar(10) NOT NULL PRIMARY KEY,
    "DescCaracteristica" varchar(100),
    "TipoDato" integer DEFAULT 0,
    "TipoCaracteristica" integer DEFAULT 0,
    "TipoValor" integer DEFAULT 0,
    "IDFormula" varchar(10),
    "IDUdMedida" varchar(10),
    "IdAgrupacion" varchar(10),
    "IDCaracteristicaPadre" varchar(10),
    "Variables" boolean DEFAULT false,
    "Orden" integer DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE "tbCaracteristicaValor" (
    "IDCaracteristica" varchar(10) NOT NULL,
    "Valor" varchar(50) NOT NULL,
    "DescValor" varchar(100),
    "Predeterminado" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDCaracteristica", "Valor")
);
CREATE TABLE "tbCaracteristicaVariable" (
    "IDCaracteristica" varchar(10) NOT NULL,
    "IDVariable" varchar(10) NOT NULL,
    "IDCaracteristicaVariable" varchar(10),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDCaracteristica", "IDVariable")
);
CREATE VIEW "vFrmMntoCaracteristicaVariable" AS
    SELECT v.*, c."DescCaracteristica" AS "DescCaracteristicaVariable"
      FROM "tbCaracteristicaVariable" v
      LEFT JOIN "tbMaestroCaracteristica" c ON c."IDCaracteristica" = v."IDCaracteristicaVariable";
CREATE TABLE "tbCaracteristicaAgrupacion" (
    "IdAgrupacion" varchar(10) NOT NULL PRIMARY KEY,
    "DescAgrupacion" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE "tbMaestroFamiliaCaracteristica" (
    "IDTipo" varchar(10) NOT NULL,
    "IDFamilia" varchar(10) NOT NULL,
    "IDCaracteristica" varchar(10) NOT NULL,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDTipo", "IDFamilia", "IDCaracteristica")
);

-- Types of structure (MntoTipoEstructuras).
CREATE TABLE "tbTipoEstructura" (
    "IDTipoEstructura" varchar(10) NOT NULL PRIMARY KEY,
    "DescTipoEstructura" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The update screens' views. Lines are ticked by their key ID (saved in xTextCheck).
CREATE VIEW "vFrmCIActualizarPrecioEstandar" AS
    SELECT a."IDArticulo", a."DescArticulo", a."IDTipo", a."IDFamilia", a."IDSubfamilia",
           a."PrecioEstandarA", a."PrecioEstandarB", a."FechaPrecioEstandar"
      FROM "tbMaestroArticulo" a;

CREATE VIEW "vCIActualizarPlazo" AS
    SELECT a."IDArticulo", a."DescArticulo", a."IDTipo", a."IDFamilia", a."IDSubfamilia",
           a."PlazoCompra", a."PlazoFabricacion", a."DiasCalidad", a."LoteMinimo", a."CapacidadDiaria"
      FROM "tbMaestroArticulo" a;

CREATE VIEW "vFrmCIActualizarPuntoPedido" AS
    SELECT aa."IDArticulo" || '|' || aa."IDAlmacen" AS "ID", aa."IDArticulo", a."DescArticulo", aa."IDAlmacen",
           a."IDTipo", a."IDFamilia", a."IDSubfamilia", aa."PuntoPedido", aa."StockFisico", a."Compra", a."Fabrica"
      FROM "tbArticuloAlmacen" aa
      JOIN "tbMaestroArticulo" a ON a."IDArticulo" = aa."IDArticulo";

CREATE VIEW "vFrmCIActualizarLoteMnimo" AS
    SELECT aa."IDArticulo" || '|' || aa."IDAlmacen" AS "ID", aa."IDArticulo", a."DescArticulo", aa."IDAlmacen",
           a."IDTipo", a."IDFamilia", a."IDSubfamilia", aa."LoteMinimo", aa."StockFisico", a."Compra", a."Fabrica"
      FROM "tbArticuloAlmacen" aa
      JOIN "tbMaestroArticulo" a ON a."IDArticulo" = aa."IDArticulo";

CREATE VIEW "vFrmCIActualizarPrecioProveedor" AS
    SELECT l."IDArticulo" || '|' || l."IDProveedor" || '|' || l."QDesde" AS "ID", l."IDArticulo", a."DescArticulo",
           a."IDTipo", a."IDFamilia", a."IDSubfamilia", l."IDProveedor", p."DescProveedor", l."QDesde",
           l."Precio", l."Dto1", l."Dto2", l."Dto3"
      FROM "tbArticuloProveedorLinea" l
      JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo"
      LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = l."IDProveedor";

-- The items a cost roll-up can update: the cost of their components (tbArticuloEstructura).
CREATE VIEW "frmMntoActualizarCosteEstandar" AS
    SELECT a."IDArticulo", a."DescArticulo", a."IDTipo", a."IDFamilia", a."PrecioEstandarA", a."FechaPrecioEstandar",
           (SELECT sum(coalesce(c."PrecioEstandarA", 0) * coalesce(e."Cantidad", 0))
              FROM "tbArticuloEstructura" e JOIN "tbMaestroArticulo" c ON c."IDArticulo" = e."IDComponente"
             WHERE e."IDArticulo" = a."IDArticulo") AS "CosteEstructura"
      FROM "tbMaestroArticulo" a
     WHERE EXISTS (SELECT 1 FROM "tbArticuloEstructura" e WHERE e."IDArticulo" = a."IDArticulo" AND e."IDComponente" <> '');

-- Items with their state and stock (CIEstadoArticulos; the wine cellar columns stay empty here).
CREATE VIEW "vFrmCIEstadoArticulos" AS
    SELECT a."IDArticulo", a."DescArticulo", a."IDTipo", a."IDFamilia", a."IDSubfamilia",
           a."IDEstado", e."DescEstado", a."Activo",
           (SELECT coalesce(sum(aa."StockFisico"), 0) FROM "tbArticuloAlmacen" aa WHERE aa."IDArticulo" = a."IDArticulo") AS "Stock",
           CAST(NULL AS varchar(10)) AS "IDAnada", CAST(NULL AS varchar(10)) AS "IDColorVino",
           CAST(NULL AS varchar(10)) AS "IDMarcaComercial", CAST(NULL AS varchar(10)) AS "IDCategoriaVino",
           CAST(NULL AS varchar(10)) AS "IDFormato", CAST(NULL AS varchar(10)) AS "IDEmpresa"
      FROM "tbMaestroArticulo" a
      LEFT JOIN "tbMaestroArticuloEstado" e ON e."IDEstado" = a."IDEstado";
CREATE VIEW "vFrmCIEstadoArticulosBodega" AS
    SELECT v.* FROM "vFrmCIEstadoArticulos" v;

-- Items whose labels are printed (CIEtiquetas).
CREATE VIEW "vArticuloEtiquetas" AS
    SELECT a."IDArticulo", a."DescArticulo", a."IDTipo", a."IDFamilia", a."PrecioEstandarA",
           (SELECT min(b."CodigoBarras") FROM "tbArticuloCodigoBarras" b WHERE b."IDArticulo" = a."IDArticulo") AS "CodigoBarras"
      FROM "tbMaestroArticulo" a;

-- A customer's price scales of an item (entity ArticuloClienteLinea, as 196 Comercial declares it).
CREATE TABLE IF NOT EXISTS "tbArticuloClienteLinea" (
    "IDArticulo" varchar(25) NOT NULL,
    "IDCliente" varchar(25) NOT NULL,
    "QDesde" double precision NOT NULL,
    "Precio" double precision DEFAULT 0,
    "PVP" double precision DEFAULT 0,
    "Dto1" double precision DEFAULT 0,
    "Dto2" double precision DEFAULT 0,
    "Dto3" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDArticulo", "IDCliente", "QDesde")
);
CREATE VIEW "vFrmCIActualizarPrecioCliente" AS
    SELECT l."IDArticulo" || '|' || l."IDCliente" || '|' || l."QDesde" AS "ID", l."IDArticulo", a."DescArticulo",
           a."IDTipo", a."IDFamilia", a."IDSubfamilia", l."IDCliente", c."DescCliente", l."QDesde",
           l."Precio", l."Dto1", l."Dto2", l."Dto3"
      FROM "tbArticuloClienteLinea" l
      JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo"
      LEFT JOIN "tbMaestroCliente" c ON c."IDCliente" = l."IDCliente";

-- The parts of a coding scheme, with the characteristic's description.
CREATE VIEW "vArticuloCodificacionDetalle" AS
    SELECT d.*, c."DescCaracteristica"
      FROM "tbCodificacionDetalle" d
      LEFT JOIN "tbMaestroCaracteristica" c ON c."IDCaracteristica" = d."IDCaracteristica";

-- Components of the structures of items, and of the templates of a structure type (entity Estructura).
CREATE TABLE "tbEstructura" (
    "IDEstrComp" integer NOT NULL PRIMARY KEY,
    "IDArticulo" varchar(25),
    "IDEstructura" varchar(10),
    "IDTipoEstructura" varchar(10),
    "IDComponente" varchar(25) NOT NULL,
    "Cantidad" double precision DEFAULT 1,
    "Merma" double precision DEFAULT 0,
    "Factor" double precision DEFAULT 1,
    "CantidadProduccion" double precision DEFAULT 1,
    "IDUdMedidaProduccion" varchar(10),
    "Secuencia" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE VIEW "vFrmArticuloEstructura" AS
    SELECT e.*, c."DescArticulo", c."IDTipo", c."IDUDInterna" AS "IDUdInterna"
      FROM "tbEstructura" e
      LEFT JOIN "tbMaestroArticulo" c ON c."IDArticulo" = e."IDComponente";

-- The item search of the label screen.
CREATE VIEW "AdvArticulo" AS
    SELECT a."IDArticulo", a."DescArticulo", a."IDTipo", a."IDFamilia", a."IDSubfamilia", a."Activo"
      FROM "tbMaestroArticulo" a;

-- Formulas of the configurator (140 Configurador, entity CfgMaestroFormula), which a formula
-- characteristic names (MntoCaracteristica).
CREATE TABLE IF NOT EXISTS "tbCfgMaestroFormula" (
    "IDFormula" varchar(10) NOT NULL PRIMARY KEY,
    "DescFormula" varchar(100),
    "Formula" text,
    "Validada" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
