-- 017 Configurador (business 140): the product configurator's screens. Formulas (tbCfgMaestroFormula)
-- are declared by 50_004_Articulos.sql; characteristics (tbMaestroCaracteristica) by 004 too.

-- A characteristic that inverts its parent's value (MntoCaracteristicaConfig's check box).
ALTER TABLE "tbMaestroCaracteristica" ADD COLUMN IF NOT EXISTS "CaracteristicaPadreInversa" boolean DEFAULT false;
-- The configurable item a configured item was generated from (140 RecuperarArticuloConfigurado).
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "IDArticuloConfigurado" varchar(25);
-- ... and the last of the numbers its configured items are coded with (ContRadical).
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "ContRadical" integer DEFAULT 0;
-- ... and the day an item was created (the configured ones, FechaAlta).
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "FechaAlta" timestamp;
-- A formula made from another one (140 CfgMaestroFormula.AsignarFormulaPadre).
ALTER TABLE "tbCfgMaestroFormula" ADD COLUMN IF NOT EXISTS "IDFormulaPadre" varchar(10);

-- The formula screen (MntoFormula).
CREATE VIEW "frmMntoFormulas" AS
    SELECT f.* FROM "tbCfgMaestroFormula" f;

-- Configuration families (MntoFamiliaConfig): their characteristics and the values offered.
CREATE TABLE "tbCfgMaestroFamiliaConfiguracion" (
    "IDFamiliaConfiguracion" varchar(10) NOT NULL PRIMARY KEY,
    "DescFamiliaConfiguracion" varchar(100),
    "Nota" text,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE "tbCfgFamiliaCaractConfig" (
    "IDFamiliaConfiguracion" varchar(10) NOT NULL,
    "IDCaracteristica" varchar(10) NOT NULL,
    "Obligatoria" boolean DEFAULT false,
    "OrdenAplicacion" integer DEFAULT 0,
    "ValorPredeterminado" varchar(50),
    "ValorMin" varchar(50),
    "ValorMax" varchar(50),
    "Nota" text,
    "SignificativaArticulo" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDFamiliaConfiguracion", "IDCaracteristica")
);
CREATE TABLE "tbCfgFamiliaCaracteristicaValor" (
    "IDFamiliaConfiguracion" varchar(10) NOT NULL,
    "IDCaracteristica" varchar(10) NOT NULL,
    "IDValor" varchar(50) NOT NULL,
    "DescValor" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDFamiliaConfiguracion", "IDCaracteristica", "IDValor")
);
CREATE VIEW "vfrmMntoFamiliaConfigCaracteristicas" AS
    SELECT f.*, c."DescCaracteristica", c."TipoCaracteristica", c."TipoDato", c."TipoValor", c."IDUdMedida"
      FROM "tbCfgFamiliaCaractConfig" f
      LEFT JOIN "tbMaestroCaracteristica" c ON c."IDCaracteristica" = f."IDCaracteristica";
CREATE VIEW "vfrmMntoFamiliaConfigCaracteristicasValor" AS
    SELECT v.* FROM "tbCfgFamiliaCaracteristicaValor" v;

-- Conditions, actions and characteristics of a configurable item's structure (MntoEstructuraConfig),
-- each on a component line (IDEstrComp) at a level below the configured item (IDPadre).
CREATE TABLE "tbCfgEstructuraCondicion" (
    "IDEstructuraCond" integer NOT NULL PRIMARY KEY,
    "IDPadre" varchar(25),
    "IDEstructura" varchar(10),
    "IDEstrComp" integer,
    "IDComponente" varchar(25),
    "Nivel" integer DEFAULT 0,
    "FormulaCondicion" varchar(10),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE "tbCfgEstructuraAccion" (
    "IDEstructuraAccion" integer NOT NULL PRIMARY KEY,
    "IDPadre" varchar(25),
    "IDEstructura" varchar(10),
    "IDEstrComp" integer,
    "IDComponente" varchar(25),
    "Nivel" integer DEFAULT 0,
    "Secuencia" integer DEFAULT 0,
    "TipoAccion" integer DEFAULT 0,
    "ObjetoCampo" varchar(50),
    "ObjetoCaracteristica" varchar(10),
    "TipoValor" integer DEFAULT 0,
    "Valor" varchar(100),
    "FormulaCondicion" varchar(10),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE "tbCfgEstructuraCaracteristica" (
    "IDEstrCaracteristica" integer NOT NULL PRIMARY KEY,
    "IDPadre" varchar(25),
    "IDArticulo" varchar(25),
    "IDEstructura" varchar(10),
    "IDEstrComp" integer,
    "IDComponente" varchar(25),
    "Nivel" integer DEFAULT 0,
    "IDCaracteristica" varchar(10),
    "IDCaracteristicaPadre" varchar(10),
    "CaracteristicaPadreInversa" boolean DEFAULT false,
    "TipoCaracteristica" integer DEFAULT 0,
    "TipoDato" integer DEFAULT 0,
    "TipoValor" integer DEFAULT 0,
    "TipoAccion" integer DEFAULT 0,
    "IDFormula" varchar(10),
    "ValorPredeterminado" varchar(50),
    "ValorMin" double precision,
    "ValorMax" double precision,
    "OrdenAplicacion" integer DEFAULT 0,
    "SignificativaArticulo" boolean DEFAULT false,
    "Actualizar" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE VIEW "vfrmMntoEstructuraConfigCondicion" AS
    SELECT c.*, f."Formula" FROM "tbCfgEstructuraCondicion" c
      LEFT JOIN "tbCfgMaestroFormula" f ON f."IDFormula" = c."FormulaCondicion";
CREATE VIEW "vfrmMntoEstructuraConfigAccion" AS
    SELECT a.*, f."Formula" AS "FormulaValor" FROM "tbCfgEstructuraAccion" a
      LEFT JOIN "tbCfgMaestroFormula" f ON f."IDFormula" = a."Valor";
CREATE VIEW "vfrmMntoEstructuraConfigCaracteristicas" AS
    SELECT c.*, m."DescCaracteristica" FROM "tbCfgEstructuraCaracteristica" c
      LEFT JOIN "tbMaestroCaracteristica" m ON m."IDCaracteristica" = c."IDCaracteristica";
-- The configurable items and their structures (the screen's record, its structure and its tree).
CREATE VIEW "frmMntoEstructuraConfig" AS
    SELECT a."IDArticulo", a."DescArticulo", a."IDTipo", a."IDFamilia", coalesce(a."Configurable", false) AS "Configurable"
      FROM "tbMaestroArticulo" a;
CREATE VIEW "frmEstructuraPrincipal" AS
    SELECT e."IDArticulo", e."IDEstructura" FROM "tbArticuloEstructura" e WHERE coalesce(e."Principal", false)
    UNION
    SELECT DISTINCT s."IDArticulo", s."IDEstructura" FROM "tbEstructura" s
     WHERE s."IDEstructura" IS NOT NULL
       AND NOT EXISTS (SELECT 1 FROM "tbArticuloEstructura" p WHERE p."IDArticulo" = s."IDArticulo" AND coalesce(p."Principal", false));
CREATE VIEW "vfrmMntoEstructuraConfigComponentesArticulo" AS
    SELECT s."IDEstrComp", s."IDArticulo", s."IDEstructura", s."IDComponente", s."Cantidad", s."Merma",
           p."DescArticulo", c."DescArticulo" AS "DescComponente", c."IDUDInterna" AS "IDUdInternaComponente",
           coalesce(c."Compra", false) AS "Compra", coalesce(c."Venta", false) AS "Venta", coalesce(c."Fabrica", false) AS "Fabrica",
           coalesce(c."Configurable", false) AS "Configurable", s."IDTipoEstructura", s."Secuencia", s."IDUdMedidaProduccion",
           s."Factor", s."CantidadProduccion", coalesce(c."PrecioEstandarA", 0) AS "Precio",
           (SELECT min(h."IDTipoEstructura") FROM "tbEstructura" h WHERE h."IDArticulo" = s."IDComponente") AS "IDTipoEstructuraComponente",
           (SELECT min(h."IDEstructura") FROM "tbEstructura" h WHERE h."IDArticulo" = s."IDComponente") AS "IDEstructuraComponente",
           EXISTS (SELECT 1 FROM "tbEstructura" h WHERE h."IDArticulo" = s."IDComponente") AS "TieneEstructura"
      FROM "tbEstructura" s
      LEFT JOIN "tbMaestroArticulo" p ON p."IDArticulo" = s."IDArticulo"
      LEFT JOIN "tbMaestroArticulo" c ON c."IDArticulo" = s."IDComponente";

-- Conditions, actions and characteristics of a configurable item's route operations (MntoRutaConfig).
CREATE TABLE "tbCfgRutaCondicion" (
    "IDRutaCondicion" integer NOT NULL PRIMARY KEY,
    "IDArticulo" varchar(25),
    "IDRuta" varchar(10),
    "IDRutaOp" integer,
    "IDOperacion" varchar(10),
    "IDEstructura" varchar(10),
    "IDEstrComp" integer,
    "IDComponente" varchar(25),
    "Nivel" integer DEFAULT 0,
    "FormulaCondicion" varchar(10),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE "tbCfgRutaAccion" (
    "IDRutaAccion" integer NOT NULL PRIMARY KEY,
    "IDArticulo" varchar(25),
    "IDRuta" varchar(10),
    "IDRutaOp" integer,
    "IDOperacion" varchar(10),
    "IDEstructura" varchar(10),
    "IDEstrComp" integer,
    "IDComponente" varchar(25),
    "Nivel" integer DEFAULT 0,
    "Secuencia" integer DEFAULT 0,
    "TipoAccion" integer DEFAULT 0,
    "ObjetoCampo" varchar(50),
    "ObjetoCaracteristica" varchar(10),
    "TipoValor" integer DEFAULT 0,
    "Valor" varchar(100),
    "FormulaCondicion" varchar(10),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE "tbCfgRutaCaracteristica" (
    "IDRutaCaracteristica" integer NOT NULL PRIMARY KEY,
    "IDArticulo" varchar(25),
    "IDRuta" varchar(10),
    "IDRutaOp" integer,
    "IDOperacion" varchar(10),
    "IDEstrComp" integer,
    "Nivel" integer DEFAULT 0,
    "IDCaracteristica" varchar(10),
    "TipoCaracteristica" integer DEFAULT 0,
    "TipoDato" integer DEFAULT 0,
    "TipoValor" integer DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE VIEW "vfrmMntoRutaConfigCondicion" AS
    SELECT c.*, f."Formula" FROM "tbCfgRutaCondicion" c
      LEFT JOIN "tbCfgMaestroFormula" f ON f."IDFormula" = c."FormulaCondicion";
CREATE VIEW "vfrmMntoRutaConfigAccion" AS
    SELECT a.*, f."Formula" AS "FormulaValor" FROM "tbCfgRutaAccion" a
      LEFT JOIN "tbCfgMaestroFormula" f ON f."IDFormula" = a."Valor";
CREATE VIEW "vfrmMntoRutaConfigCaracteristicas" AS
    SELECT c.*, m."DescCaracteristica" FROM "tbCfgRutaCaracteristica" c
      LEFT JOIN "tbMaestroCaracteristica" m ON m."IDCaracteristica" = c."IDCaracteristica";
-- The operations of the item's routes (the route screen's list, of the route chosen at the top level).
CREATE VIEW "vfrmMntoRutaConfigArticuloRuta" AS
    SELECT r."IDRutaOp", r."IDArticulo", r."IDRuta", r."Secuencia", r."IDOperacion", r."DescOperacion", r."IDCentro"
      FROM "tbRuta" r;
CREATE VIEW "frmMntoRutaConfig" AS
    SELECT a."IDArticulo", a."DescArticulo", a."IDTipo", a."IDFamilia", coalesce(a."Configurable", false) AS "Configurable"
      FROM "tbMaestroArticulo" a;
CREATE VIEW "frmRutaPrincipal" AS
    SELECT r."IDArticulo", r."IDRuta" FROM "tbArticuloRuta" r WHERE coalesce(r."Principal", false);

-- Evaluations of a configurable item (MntoEvaluador): the item configured from it, with the
-- characteristics' values, conditions and actions of its structure and route that
-- sp_EstructuraConfigurableCtr copies into it.
CREATE TABLE "tbcfgEvaluadorCabecera" (
    "IDEvaluador" integer NOT NULL PRIMARY KEY,
    "NEvaluador" varchar(25),
    "IDContador" varchar(10),
    "IDArticuloConfigurable" varchar(25),
    "IDArticuloAConfigurar" varchar(25),
    "IdArticuloConfigurado" varchar(25),
    "IDEstructura" varchar(10),
    "IDRuta" varchar(10),
    "ContRadical" integer DEFAULT 0,
    "Estado" integer DEFAULT 0,
    "FechaCreacion" timestamp,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE "tbCfgEvaluadorCaracteristica" (
    "IDEvaluadorCaracteristica" integer NOT NULL PRIMARY KEY,
    "IDEvaluador" integer NOT NULL,
    "IDArticuloConfigurable" varchar(25),
    "IDCaracteristica" varchar(10),
    "IDCaracteristicaPadre" varchar(10),
    "CaracteristicaPadreInversa" boolean DEFAULT false,
    "IDComponente" varchar(25),
    "IDComponentePadre" varchar(25),
    "IDEstrComp" integer,
    "Nivel" integer DEFAULT 0,
    "NivelTotal" integer DEFAULT 0,
    "TipoCaracteristica" integer DEFAULT 0,
    "TipoDato" integer DEFAULT 0,
    "TipoValor" integer DEFAULT 0,
    "IDFormula" varchar(10),
    "Valor" varchar(100),
    "ValorMin" double precision,
    "ValorMax" double precision,
    "OrdenAplicacion" integer DEFAULT 0,
    "Obligatoria" boolean DEFAULT false,
    "SignificativaArticulo" boolean DEFAULT false,
    "Modificar" boolean DEFAULT true,
    "Visible" boolean DEFAULT true,
    "Quitar" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE "tbCfgEvaluadorCondicion" (
    "IDEvaluadorCondicion" integer NOT NULL PRIMARY KEY,
    "IDEvaluador" integer NOT NULL,
    "IDArticuloConfigurable" varchar(25),
    "Tipo" integer DEFAULT 0,
    "IDEstructuraCond" integer,
    "IDRutaCondicion" integer,
    "IDArticulo" varchar(25),
    "IDComponente" varchar(25),
    "IDEstrComp" integer,
    "IDRutaOp" integer,
    "IDOperacion" varchar(10),
    "DescOperacion" varchar(100),
    "Nivel" integer DEFAULT 0,
    "NivelTotal" integer DEFAULT 0,
    "IDCaracteristica" varchar(10),
    "FormulaCondicion" varchar(10),
    "Valor" varchar(100),
    "Configurable" boolean DEFAULT false,
    "Quitar" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE "tbCfgEvaluadorAccion" (
    "IDEvaluadorAccion" integer NOT NULL PRIMARY KEY,
    "IDEvaluador" integer NOT NULL,
    "IDArticuloConfigurable" varchar(25),
    "Tipo" integer DEFAULT 0,
    "IDEstructuraAccion" integer,
    "IDRutaAccion" integer,
    "IDArticulo" varchar(25),
    "IDComponente" varchar(25),
    "IDEstrComp" integer,
    "IDRutaOp" integer,
    "IDOperacion" varchar(10),
    "DescOperacion" varchar(100),
    "Nivel" integer DEFAULT 0,
    "NivelTotal" integer DEFAULT 0,
    "IDCaracteristica" varchar(10),
    "Secuencia" integer DEFAULT 0,
    "TipoAccion" integer DEFAULT 0,
    "ObjetoCampo" varchar(50),
    "TipoValor" integer DEFAULT 0,
    "Valor" varchar(100),
    "FormulaCondicion" varchar(10),
    "Configurable" boolean DEFAULT false,
    "Quitar" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE VIEW "frmMntoEvaluadorCabecera" AS
    SELECT e.*, a."DescArticulo" FROM "tbcfgEvaluadorCabecera" e
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = e."IDArticuloConfigurable";
-- ValorPredeterminado: the default the item's structure gives the characteristic on that line (the
-- screen puts it back as the value of a row that a parent's value hides).
CREATE VIEW "frmMntoEvaluadorCaracteristicas" AS
    SELECT c.*, m."DescCaracteristica", m."IDUdMedida", m."Orden" AS "OrdenCaracteristica", f."Formula",
           (SELECT s."ValorPredeterminado" FROM "tbCfgEstructuraCaracteristica" s
             WHERE s."IDPadre" = c."IDArticuloConfigurable" AND s."IDEstrComp" IS NOT DISTINCT FROM c."IDEstrComp"
               AND s."IDCaracteristica" = c."IDCaracteristica"
             ORDER BY s."IDEstrCaracteristica" LIMIT 1) AS "ValorPredeterminado"
      FROM "tbCfgEvaluadorCaracteristica" c
      LEFT JOIN "tbMaestroCaracteristica" m ON m."IDCaracteristica" = c."IDCaracteristica"
      LEFT JOIN "tbCfgMaestroFormula" f ON f."IDFormula" = c."IDFormula";
CREATE VIEW "frmMntoEvaluadorCondiciones" AS
    SELECT c.*, f."Formula" FROM "tbCfgEvaluadorCondicion" c
      LEFT JOIN "tbCfgMaestroFormula" f ON f."IDFormula" = c."FormulaCondicion";
CREATE VIEW "frmMntoEvaluadorAcciones" AS
    SELECT a.*, f."Formula" FROM "tbCfgEvaluadorAccion" a
      LEFT JOIN "tbCfgMaestroFormula" f ON f."IDFormula" = a."FormulaCondicion";
CREATE VIEW "frmMntoFamiliaConfig" AS
    SELECT f.* FROM "tbCfgMaestroFamiliaConfiguracion" f;
-- Whether a name a formula uses is a characteristic or a formula (140 CaractFormulaInfo).
CREATE VIEW "NegCfgIdentificarID" AS
    SELECT c."IDCaracteristica" AS "ID", true AS "EsCaracteristica", false AS "EsFormula" FROM "tbMaestroCaracteristica" c
    UNION ALL
    SELECT f."IDFormula", false, true FROM "tbCfgMaestroFormula" f;
-- The characteristics the formula evaluator declares as functions (140 Evaluacion), with their formulas;
-- the validation of a formula reads them all alike.
CREATE VIEW "vNegMaestroCaracteristicas" AS
    SELECT c."IDCaracteristica", c."DescCaracteristica", c."TipoCaracteristica", c."TipoDato", c."TipoValor", c."IDFormula", f."Formula"
      FROM "tbMaestroCaracteristica" c
      LEFT JOIN "tbCfgMaestroFormula" f ON f."IDFormula" = c."IDFormula";
CREATE VIEW "vNegMaestroCaracteristicasValidar" AS
    SELECT v.* FROM "vNegMaestroCaracteristicas" v;
-- The operations of the configurable item's routes with the condition that keeps each one (140
-- cfgEvaluadorCabecera.AddRuta builds the final route from them).
CREATE VIEW "NegCfgRutaCondicion" AS
    SELECT r."IDRutaOp", r."IDArticulo", r."IDRuta", r."IDTipoRuta", r."Secuencia", r."TipoOperacion", r."IDOperacion",
           r."DescOperacion", r."Critica", r."IDCentro", r."FactorHombre", r."TiempoPrep", r."UdTiempoPrep",
           r."TiempoEjecUnit", r."UdTiempoEjec", r."CantidadTiempo", r."UdTiempo", r."IDUdProduccion",
           r."FactorProduccion", r."ControlProduccion", r."TiempoCiclo", r."UDTiempoCiclo" AS "UdTiempoCiclo",
           r."LoteCiclo", r."PlazoSub", r."UDTiempoPlazo" AS "UdTiempoPlazo", r."SolapePor", r."Ciclo", r."Rendimiento", r."IDCContable",
           r."IdDocumentoEspecificacion", r."CantidadTiempo100", c."IDEstrComp", c."FormulaCondicion",
           r."IDArticulo" AS "IdPadre", coalesce(c."Nivel", 0) AS "Nivel"
      FROM "tbRuta" r
      LEFT JOIN "tbCfgRutaCondicion" c ON c."IDRutaOp" = r."IDRutaOp";
-- The standard cost of a configured item names the route and structure it was costed with (140
-- cfgEvaluadorCabecera.AddArticuloCosteEstandar).
ALTER TABLE "tbArticuloCosteEstandar" ADD COLUMN IF NOT EXISTS "IDRuta" varchar(10);
ALTER TABLE "tbArticuloCosteEstandar" ADD COLUMN IF NOT EXISTS "IDTipoRuta" varchar(10);
ALTER TABLE "tbArticuloCosteEstandar" ADD COLUMN IF NOT EXISTS "IDEstructura" varchar(10);
ALTER TABLE "tbArticuloCosteEstandar" ADD COLUMN IF NOT EXISTS "IDTipoEstructura" varchar(10);
