-- 161 Graphics: the charts and the grid sources of the dashboards (entity Graficos of 174, the
-- chart list GridGrafico, the chart screens and the dashboard MntoCuadroMando), and the dashboards
-- with their controls (entities CuadroMando and CuadroMandoComponentes of 174).
--
-- A chart: its statement (Sentencia; TipoSentencia 0 MDX, 1 SQL), how it is drawn (TipoGrafico,
-- EstiloGrafico, UDMedidaNums), the entity or business area it belongs to (Entidad,
-- TipoAreaGrafico), the program that lists it (ProgramAlias), its kind (TipoRegistro: 0 a chart, 1
-- a grid source) and its filter field (CampoFiltro1 of type TipoCampoFiltro1, an entity's value from
-- EntidadFiltro1), whose condition SentenciaFiltro1 names the value typed as @Filtro1.
CREATE TABLE "tbGraficos" (
    "IDGrafico" integer NOT NULL PRIMARY KEY,
    "Descripcion" varchar(100),
    "Comentario" text,
    "Sentencia" text,
    "TipoSentencia" integer NOT NULL DEFAULT 1,
    "TipoGrafico" integer NOT NULL DEFAULT 3,
    "TipoAreaGrafico" integer,
    "TipoRegistro" integer NOT NULL DEFAULT 0,
    "UDMedidaNums" integer,
    "Entidad" varchar(50),
    "EstiloGrafico" varchar(50),
    "ProgramAlias" varchar(25),
    "CampoFiltro1" varchar(100),
    "EntidadFiltro1" varchar(50),
    "SentenciaFiltro1" text,
    "TipoCampoFiltro1" integer,
    "Predeterminado" boolean NOT NULL DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- A dashboard: its name, the business area it is offered in and the size of its table.
CREATE TABLE "tbCuadroMando" (
    "IDConfig" integer NOT NULL PRIMARY KEY,
    "DescConfig" varchar(100),
    "TipoAreaGrafico" integer,
    "Cols" integer NOT NULL DEFAULT 5,
    "Rows" integer NOT NULL DEFAULT 5,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- A control of a dashboard, one per cell (Col, Row) of its table: its span, its kind
-- (IDTipoControl: 0 a grid, 1 a chart, 2 a report service page) and its options (tagged text).
CREATE TABLE "tbCuadroMandoComponentes" (
    "IDConfig" integer NOT NULL,
    "Col" integer NOT NULL,
    "Row" integer NOT NULL,
    "ColSpan" integer NOT NULL DEFAULT 0,
    "RowSpan" integer NOT NULL DEFAULT 0,
    "IDTipoControl" integer NOT NULL,
    "Options" text,
    PRIMARY KEY ("IDConfig", "Col", "Row")
);
