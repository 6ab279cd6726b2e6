-- 005 Bodega: the winery's screens. The tables of the screens joined so far: the harvests and their
-- payment terms, grape varieties and species, vineyard types, planting frames, barrel woods and
-- toasts, wine colours and categories, grower groups and the grape tariffs they name.
CREATE TABLE IF NOT EXISTS "tbBdgVendimia" (
    "Vendimia" integer NOT NULL PRIMARY KEY,
    "RdtoxHaT" double precision DEFAULT 0,
    "RdtoxHaB" double precision DEFAULT 0,
    "RdtoT" double precision DEFAULT 100,
    "RdtoB" double precision DEFAULT 100,
    "IDArticuloT" varchar(25),
    "IDArticuloB" varchar(25),
    "IDTarifaT" varchar(10),
    "IDTarifaB" varchar(10),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgVendimiaVto" (
    "IDVendimiaVto" integer NOT NULL PRIMARY KEY,
    "Vendimia" integer NOT NULL,
    "Fecha" timestamp,
    "DescVto" varchar(100),
    "TipoVto" integer DEFAULT 0,
    "Facturado" boolean DEFAULT false,
    "TipoCalculo" integer DEFAULT 0,
    "PrecioKiloT" double precision DEFAULT 0,
    "PrecioKiloB" double precision DEFAULT 0,
    "IDTarifaT" varchar(10),
    "IDTarifaB" varchar(10),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgEspecie" (
    "IDEspecie" varchar(10) NOT NULL PRIMARY KEY,
    "DescEspecie" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgVariedad" (
    "IDVariedad" varchar(10) NOT NULL PRIMARY KEY,
    "DescVariedad" varchar(100),
    "TipoVariedad" integer DEFAULT 0,
    "IDEspecie" varchar(10),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgTipoViñedo" (
    "IDTipoViñedo" varchar(10) NOT NULL PRIMARY KEY,
    "DescTipoViñedo" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgMarco" (
    "IDMarco" varchar(10) NOT NULL PRIMARY KEY,
    "DescMarco" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgMadera" (
    "IDMadera" varchar(10) NOT NULL PRIMARY KEY,
    "DescMadera" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgTostado" (
    "IDTostado" varchar(10) NOT NULL PRIMARY KEY,
    "DescTostado" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgColorVino" (
    "IDColorVino" varchar(10) NOT NULL PRIMARY KEY,
    "DescColorVino" varchar(100),
    "TipoVariedad" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgCategoriaVino" (
    "IDCategoriaVino" varchar(10) NOT NULL PRIMARY KEY,
    "DescCategoriaVino" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgTarifa" (
    "IDTarifa" varchar(10) NOT NULL PRIMARY KEY,
    "DescTarifa" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgGrupo" (
    "IDGrupo" varchar(10) NOT NULL PRIMARY KEY,
    "DescGrupo" varchar(100),
    "IDTarifaT" varchar(10),
    "IDTarifaB" varchar(10),
    "PrecioOrigenT" double precision,
    "PrecioOrigenB" double precision,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The operation types (BdgTipoOperacion) with the materials, machines, labour and sundries they
-- propose and the split of their cost; the analyses, wine states and classifications they name.
CREATE TABLE IF NOT EXISTS "tbBdgAnalisis" (
    "IDAnalisis" varchar(10) NOT NULL PRIMARY KEY,
    "DescAnalisis" varchar(100),
    "IDMaterialAnalizado" varchar(25),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgEstadoVino" (
    "IDEstadoVino" varchar(10) NOT NULL PRIMARY KEY,
    "DescEstadoVino" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgClasificacionTipoOp" (
    "IdClasificacion" varchar(10) NOT NULL PRIMARY KEY,
    "DescClasificacion" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgTipoOperacion" (
    "IDTipoOperacion" varchar(10) NOT NULL PRIMARY KEY,
    "DescTipoOperacion" varchar(100),
    "IdClasificacion" varchar(10),
    "TipoMovimiento" integer,
    "TipoOrigen" integer,
    "TipoDestino" integer,
    "IDAnalisis" varchar(10),
    "IDEstadoVino" varchar(10),
    "IDTipoRuta" varchar(10),
    "RequiereOF" boolean DEFAULT false,
    "ProponerArticulo" boolean DEFAULT false,
    "PermitirMerma" boolean DEFAULT false,
    "PorcMermaMaxima" double precision DEFAULT 0,
    "DecimalesRepartoMerma" integer DEFAULT 0,
    "ImputacionPrevMaterial" boolean DEFAULT false,
    "ImputacionRealMaterial" boolean DEFAULT false,
    "ImputacionPrevCentro" boolean DEFAULT false,
    "ImputacionRealCentro" boolean DEFAULT false,
    "ImputacionPrevMod" boolean DEFAULT false,
    "ImputacionRealMod" boolean DEFAULT false,
    "ImputacionPrevVarios" boolean DEFAULT false,
    "ImputacionRealVarios" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgTipoOperacionMaterial" (
    "IDTipoOperacion" varchar(10) NOT NULL,
    "IDArticulo" varchar(25) NOT NULL,
    "Cantidad" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDTipoOperacion", "IDArticulo")
);

CREATE TABLE IF NOT EXISTS "tbBdgTipoOperacionCentro" (
    "IDTipoOperacion" varchar(10) NOT NULL,
    "IDCentro" varchar(25) NOT NULL,
    "Tiempo" double precision DEFAULT 0,
    "PorCantidad" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDTipoOperacion", "IDCentro")
);

CREATE TABLE IF NOT EXISTS "tbBdgTipoOperacionMod" (
    "IDTipoOperacion" varchar(10) NOT NULL,
    "IDOperario" varchar(10) NOT NULL,
    "Tiempo" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDTipoOperacion", "IDOperario")
);

CREATE TABLE IF NOT EXISTS "tbBdgTipoOperacionVarios" (
    "IDTipoOperacion" varchar(10) NOT NULL,
    "IDVarios" varchar(25) NOT NULL,
    "Cantidad" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDTipoOperacion", "IDVarios")
);

CREATE TABLE IF NOT EXISTS "tbBdgTipoOperacionRepartoCoste" (
    "IDRepartoCoste" integer NOT NULL PRIMARY KEY,
    "IDTipoOperacion" varchar(10) NOT NULL,
    "IDTipo" varchar(10),
    "IDFamilia" varchar(10),
    "Porcentaje" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Transport, picking and shrinkage kinds, and the bottling formats, containers and packagings.
CREATE TABLE IF NOT EXISTS "tbBdgTransporte" (
    "IDTransporte" varchar(10) NOT NULL PRIMARY KEY,
    "DescTransporte" varchar(100),
    "Matricula" varchar(25),
    "TipoTransporte" integer DEFAULT 0,
    "Tara" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgMaestroTipoRecogida" (
    "IDTipoRecogida" varchar(10) NOT NULL PRIMARY KEY,
    "DescTipoRecogida" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgTipoMermaVino" (
    "IDTipoMermaVino" varchar(10) NOT NULL PRIMARY KEY,
    "DescTipoMermaVino" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgFormato" (
    "IDFormato" varchar(10) NOT NULL PRIMARY KEY,
    "DescFormato" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgFormatoEnvase" (
    "IDFormatoEnvase" varchar(10) NOT NULL PRIMARY KEY,
    "DescFormatoEnvase" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgFormatoEmbalaje" (
    "IDFormatoEmbalaje" varchar(10) NOT NULL PRIMARY KEY,
    "DescFormatoEmbalaje" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgTipoEnvase" (
    "IDTipoEnvase" varchar(10) NOT NULL PRIMARY KEY,
    "DescTipoEnvase" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgTipoEmbalaje" (
    "IDTipoEmbalaje" varchar(10) NOT NULL PRIMARY KEY,
    "DescTipoEmbalaje" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Municipalities with their yields, the varieties' clones and the barrel structures.
CREATE TABLE IF NOT EXISTS "tbBdgMunicipio" (
    "IDMunicipio" varchar(10) NOT NULL PRIMARY KEY,
    "DescMunicipio" varchar(100),
    "CodPostal" varchar(10),
    "Provincia" varchar(50),
    "RdtoT" double precision DEFAULT 0,
    "RdtoB" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgClonVariedad" (
    "IDClonVariedad" varchar(10) NOT NULL PRIMARY KEY,
    "DescClonVariedad" varchar(100),
    "IDVariedad" varchar(10),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgEstructuraBarrica" (
    "IDEstructura" varchar(10) NOT NULL PRIMARY KEY,
    "DescEstructura" varchar(100),
    "Capacidad" integer DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The vineyards' farms and who works them, and the field work targets.
CREATE TABLE IF NOT EXISTS "tbBdgExplotacionFinca" (
    "IDExplotacionFinca" varchar(10) NOT NULL PRIMARY KEY,
    "DescExplotacionFinca" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgExplotadorFincas" (
    "IDExplotadorFincas" varchar(10) NOT NULL PRIMARY KEY,
    "DescExplotadorFincas" varchar(100),
    "IDProveedor" varchar(25),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgObjetivosCampo" (
    "IDObjetivoCampo" varchar(10) NOT NULL PRIMARY KEY,
    "DescObjetivoCampo" varchar(100),
    "ObjetivoDia" double precision DEFAULT 0,
    "PremioUnidad" double precision DEFAULT 0,
    "HorasJornada" double precision DEFAULT 0,
    "Vigencia" integer DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The barrels and their origins.
CREATE TABLE IF NOT EXISTS "tbBdgOrigenBarrica" (
    "IDOrigen" varchar(10) NOT NULL PRIMARY KEY,
    "DescOrigen" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgBarrica" (
    "IDBarrica" varchar(25) NOT NULL PRIMARY KEY,
    "DescBarrica" varchar(100),
    "Capacidad" double precision DEFAULT 0,
    "IDProveedor" varchar(25),
    "AñoCompra" integer,
    "IDMadera" varchar(10),
    "IDTostado" varchar(10),
    "IDOrigen" varchar(10),
    "IDEstructura" varchar(10),
    "Lote" varchar(25),
    "Utilizadas" integer DEFAULT 0,
    "Texto" text,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The values of the list variables (BdgVariable's values grid).
CREATE TABLE IF NOT EXISTS "tbBdgVariableValor" (
    "IDVariableValor" integer NOT NULL PRIMARY KEY,
    "IDVariable" varchar(10) NOT NULL,
    "Valor" varchar(100),
    "ValorNumerico" double precision,
    "Color" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The variables each analysis measures (BdgAnalisis' grid) and the materials analysed, as 008
-- declares them (its 50_ file comes after this one; the same declaration).
CREATE TABLE IF NOT EXISTS "tbBdgAnalisisVariable" (
    "IDAnalisis" varchar(10) NOT NULL,
    "IDVariable" varchar(10) NOT NULL,
    "Orden" integer,
    "Minimo" double precision DEFAULT 0,
    "Maximo" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDAnalisis", "IDVariable")
);

CREATE TABLE IF NOT EXISTS "tbBdgMaestroMaterialAnalizado" (
    "IDMaterialAnalizado" varchar(25) NOT NULL PRIMARY KEY,
    "DescMaterialAnalizado" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
