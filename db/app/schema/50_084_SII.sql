-- 084 SII: the code lists of the SII (tbSIIListaCodigos, found by ExpertisEnum = enumSIIListaCodigos;
-- its lines map an agency code to the value of the proxy's enum, SIIValorEnum) and the settings
-- lists LC..LC4 (one per agency: the addresses of its services, read by SIISettings.GetValue).
CREATE TABLE "tbSIIListaCodigos" (
    "IDLista" varchar(10) NOT NULL PRIMARY KEY,
    "DescLista" varchar(300),
    "ExpertisEnum" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE "tbSIIListaCodigosLinea" (
    "IDLista" varchar(10) NOT NULL,
    "IDCodigo" varchar(50) NOT NULL,
    "DescCodigo" varchar(1000),
    "SIIValorEnum" integer,
    "PredeterminadoPais" boolean NOT NULL DEFAULT false,
    "PredeterminadoPaisIntra" boolean NOT NULL DEFAULT false,
    "NoCensado" boolean NOT NULL DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDLista", "IDCodigo")
);
