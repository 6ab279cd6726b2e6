-- 012 CentroGestion: the management centre's data the screen MntoCentroGestion shows and keeps (its
-- view frmMntoCentroGestion over tbMaestroCentroGestion, entity CentroGestion of 077), and its tab
-- grids: the centre's warehouses (vFrmMntoAlmacen), the warehouses that supply its internal
-- requests (entity CentroGestAlmSuminist), the point of sale's payment methods and PCs (entities
-- CentroGestionFormaPago and PCCentroGestion of 086 TPV).
ALTER TABLE "tbMaestroCentroGestion"
    ADD COLUMN IF NOT EXISTS "Direccion" varchar(100),
    ADD COLUMN IF NOT EXISTS "CodPostal" varchar(10),
    ADD COLUMN IF NOT EXISTS "Poblacion" varchar(100),
    ADD COLUMN IF NOT EXISTS "Provincia" varchar(100),
    ADD COLUMN IF NOT EXISTS "IDPais" varchar(10),
    ADD COLUMN IF NOT EXISTS "Telefono" varchar(25),
    ADD COLUMN IF NOT EXISTS "Fax" varchar(25),
    ADD COLUMN IF NOT EXISTS "Email" varchar(100),
    ADD COLUMN IF NOT EXISTS "SedeCentral" boolean DEFAULT false,
    ADD COLUMN IF NOT EXISTS "IdContadorFacturaCompra" varchar(10),
    ADD COLUMN IF NOT EXISTS "IdContadorAlbaranCompra" varchar(10),
    ADD COLUMN IF NOT EXISTS "IdContadorPedidoCompra" varchar(10),
    ADD COLUMN IF NOT EXISTS "IDBancoPropio" varchar(10),
    ADD COLUMN IF NOT EXISTS "IDContadorAvisos" varchar(10),
    ADD COLUMN IF NOT EXISTS "IDContadorFacturaVenta" varchar(10),
    ADD COLUMN IF NOT EXISTS "IDContadorAlbaranVenta" varchar(10),
    ADD COLUMN IF NOT EXISTS "IDContadorPedidoVenta" varchar(10),
    ADD COLUMN IF NOT EXISTS "IDConsignatario" varchar(25),
    ADD COLUMN IF NOT EXISTS "IDBuzonEDI" varchar(25),
    ADD COLUMN IF NOT EXISTS "IDContadorObraPresup" varchar(10),
    ADD COLUMN IF NOT EXISTS "IDContadorCodTrabajo" varchar(10),
    ADD COLUMN IF NOT EXISTS "IDContadorObra" varchar(10),
    ADD COLUMN IF NOT EXISTS "IDObraCalendario" integer,
    ADD COLUMN IF NOT EXISTS "GestionStock" boolean DEFAULT false,
    ADD COLUMN IF NOT EXISTS "SolicitOtroCentro" boolean DEFAULT false,
    ADD COLUMN IF NOT EXISTS "ModificarSolicit" boolean DEFAULT false,
    ADD COLUMN IF NOT EXISTS "ValidCantidad" boolean DEFAULT false,
    ADD COLUMN IF NOT EXISTS "CambiarEstado" boolean DEFAULT false,
    ADD COLUMN IF NOT EXISTS "PrepararExpedicion" boolean DEFAULT false,
    ADD COLUMN IF NOT EXISTS "LanzarExpedicion" boolean DEFAULT false,
    ADD COLUMN IF NOT EXISTS "LanzarPedidoCompra" boolean DEFAULT false,
    ADD COLUMN IF NOT EXISTS "LanzarOfertaCompra" boolean DEFAULT false,
    ADD COLUMN IF NOT EXISTS "RutaLogoTicket" varchar(300),
    ADD COLUMN IF NOT EXISTS "IDGrafico" integer,
    ADD COLUMN IF NOT EXISTS "IDContadorRecepcionTransf" varchar(10),
    ADD COLUMN IF NOT EXISTS "IDContadorSolicitudTransf" varchar(10),
    ADD COLUMN IF NOT EXISTS "IDContadorVale" varchar(10),
    ADD COLUMN IF NOT EXISTS "IDContadorAlbaranVentaTPV" varchar(10),
    ADD COLUMN IF NOT EXISTS "IDCliente" varchar(25),
    ADD COLUMN IF NOT EXISTS "IDTarifa" varchar(10),
    ADD COLUMN IF NOT EXISTS "IDCAE" varchar(25),
    ADD COLUMN IF NOT EXISTS "IDContadorBdgOperacionPlan" varchar(10),
    ADD COLUMN IF NOT EXISTS "IDContadorBdgOperacion" varchar(10),
    ADD COLUMN IF NOT EXISTS "NIDPB" varchar(25);

CREATE VIEW "frmMntoCentroGestion" AS SELECT * FROM "tbMaestroCentroGestion";

CREATE VIEW "vFrmMntoAlmacen" AS SELECT "IDAlmacen", "DescAlmacen", "IDCentroGestion" FROM "tbMaestroAlmacen";

CREATE TABLE "tbCentroGestAlmSuminist" (
    "IDCentroGestion" varchar(10) NOT NULL,
    "IDAlmacen" varchar(10) NOT NULL,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDCentroGestion", "IDAlmacen")
);
CREATE VIEW "vCtlMntoCentrosGestionAlmacenesSuminist" AS
    SELECT s."IDCentroGestion", s."IDAlmacen", a."DescAlmacen"
      FROM "tbCentroGestAlmSuminist" s LEFT JOIN "tbMaestroAlmacen" a ON a."IDAlmacen" = s."IDAlmacen";

-- The point of sale's tables belong to 086's entities: made here only if 086's file has not.
CREATE TABLE IF NOT EXISTS "tbCentroGestionFormaPago" (
    "IDCentroGestion" varchar(10) NOT NULL,
    "IDFormaPago" varchar(10) NOT NULL,
    "IDBancoPropio" varchar(10),
    "PredContado" boolean DEFAULT false,
    "PredTarjeta" boolean DEFAULT false,
    "PredVale" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDCentroGestion", "IDFormaPago")
);
CREATE VIEW "vFrmCentroGestFP" AS
    SELECT "IDCentroGestion", "IDFormaPago", "IDBancoPropio", "PredContado", "PredTarjeta", "PredVale"
      FROM "tbCentroGestionFormaPago";

CREATE TABLE IF NOT EXISTS "tbPCCentroGestion" (
    "IDCentroGestion" varchar(10) NOT NULL,
    "IDMaquina" uuid NOT NULL,
    "IDTPV" varchar(10),
    "IDContadorTicket" varchar(10),
    "IDContadorFactura" varchar(10),
    "IDContadorPedido" varchar(10),
    "IDArticuloAgrupacion" varchar(25),
    "Agrupar" boolean DEFAULT false,
    "ServidorLocalSinc" varchar(100),
    "BaseDatosLocalSinc" varchar(100),
    "SeguridadIntLocalSinc" boolean DEFAULT false,
    "UsuarioBDLocalSinc" varchar(50),
    "PasswordBDLocalSinc" varchar(50),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDCentroGestion", "IDMaquina")
);

-- The counters' search (the screen's counter fields look their description up in it): each
-- counter with the entities it is assigned to (none: a row with no entity).
CREATE VIEW "AdvEntidadContador" AS
    SELECT c."IDContador", c."DescContador", c."Texto", c."Contador", c."Longitud", c."Numerico",
           e."Entidad", coalesce(e."Predeterminado", false) AS "Predeterminado"
      FROM "tbMaestroContador" c LEFT JOIN "tbEntidadContador" e ON e."IDContador" = c."IDContador";

-- The masters the screen's other searches read (entities BancoPropio of 077, ObraCabecera of 078,
-- TPVGraficoRecurso of 086): made here only if their parts' files have not.
CREATE TABLE IF NOT EXISTS "tbMaestroBancoPropio" (
    "IDBancoPropio" varchar(10) NOT NULL PRIMARY KEY,
    "DescBancoPropio" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbObraCabecera" (
    "IDObra" integer NOT NULL PRIMARY KEY,
    "NObra" varchar(25),
    "DescObra" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbTPVGraficoRecurso" (
    "IDGrafico" integer NOT NULL PRIMARY KEY,
    "DescGrafico" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
