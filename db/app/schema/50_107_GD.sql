-- 107 GD (document management, business) and 033 GDProgramas (screens): document types, their
-- entity lines and properties, the documents (kept on a local path or in the repository), the
-- records they are linked to (Entidad, Campo1..5 = Valor1..5), their property values and the
-- documents related to one another.
CREATE TABLE "tbDcmTipoDocumento" (
    "IDTipoDocumento" integer NOT NULL PRIMARY KEY,
    "DescTipoDocuemnto" varchar(100),
    "IDContador" varchar(10),
    "URLOrigen" varchar(500),
    "URLDestino" varchar(500),
    "NombreComoDesc" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbDcmTipoDocumentoLinea" (
    "IDTipoDocumentoLinea" integer NOT NULL PRIMARY KEY,
    "IDTipoDocumento" integer,
    "Entidad" varchar(100),
    "Campo1" varchar(100), "Campo2" varchar(100), "Campo3" varchar(100), "Campo4" varchar(100), "Campo5" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbDcmTipoDocumentoLineaPred" (
    "IDTipoDocumento" integer NOT NULL,
    "Entidad" varchar(100) NOT NULL,
    "Predeterminado" boolean DEFAULT false,
    "NomDoc1" varchar(100), "NomDoc2" varchar(100), "NomDoc3" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDTipoDocumento", "Entidad")
);

CREATE TABLE "tbDcmPropiedad" (
    "IDPropiedad" integer NOT NULL PRIMARY KEY,
    "DescPropiedad" varchar(100),
    "IDTipoDocumento" integer,
    "IDContador" varchar(10),
    "URL" integer,
    "Categoria" integer,
    "IDPropiedadMadre" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbDcmPropiedadValor" (
    "IDPropiedadValor" integer NOT NULL PRIMARY KEY,
    "IDPropiedad" integer,
    "Valor" varchar(255),
    "ValorMadre" varchar(255),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbDcmMaestroDocumento" (
    "IDDocumento" integer NOT NULL PRIMARY KEY,
    "NDocumento" varchar(25),
    "IDContador" varchar(10),
    "DescDocumento" varchar(300),
    "Titulo" varchar(300),
    "IDTipoDocumento" integer,
    "URL" varchar(500),
    "URLDestino" varchar(500),
    "Estado" integer DEFAULT 0,
    "IDUsuario" uuid,
    "FechaAlta" timestamp,
    "FechaDocumento" timestamp,
    "Plantilla" boolean DEFAULT false,
    "Marca" boolean DEFAULT false,
    "SoloLectura" boolean DEFAULT false,
    "NombreComoDesc" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbDcmDocumentoEntidad" (
    "IDDocEntidad" integer NOT NULL PRIMARY KEY,
    "IDDocumento" integer,
    "Entidad" varchar(100),
    "Campo1" varchar(100), "Valor1" varchar(100),
    "Campo2" varchar(100), "Valor2" varchar(100),
    "Campo3" varchar(100), "Valor3" varchar(100),
    "Campo4" varchar(100), "Valor4" varchar(100),
    "Campo5" varchar(100), "Valor5" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbDcmDocumentoPropiedadValor" (
    "IDDocumento" integer NOT NULL,
    "IDPropiedad" integer NOT NULL,
    "Valor" varchar(255),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDDocumento", "IDPropiedad")
);

CREATE TABLE "tbDcmDocumentoRelacion" (
    "IDLineaDocumentoRelacion" integer NOT NULL PRIMARY KEY,
    "IDDocumento" integer,
    "IDDocumento2" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The documents screen's record (MntoDocumentos, FrmAltaDocumento).
CREATE VIEW "frmMntoMaestroDocumentos" AS
SELECT d.*, t."DescTipoDocuemnto"
  FROM "tbDcmMaestroDocumento" d
  LEFT JOIN "tbDcmTipoDocumento" t ON t."IDTipoDocumento" = d."IDTipoDocumento";

-- The documents query (CIDocumentos): one row per document and linked record; a document
-- linked to no record shows once with empty link columns.
CREATE VIEW "vCIDocumentos" AS
SELECT d."IDDocumento", d."NDocumento", d."DescDocumento", d."IDTipoDocumento", t."DescTipoDocuemnto",
       d."URL", d."URLDestino", d."Estado", d."IDUsuario", d."FechaAlta", d."FechaDocumento",
       e."IDDocEntidad", e."Entidad", e."Campo1", e."Valor1", e."Campo2", e."Valor2", e."Campo3", e."Valor3",
       e."Campo4", e."Valor4", e."Campo5", e."Valor5"
  FROM "tbDcmMaestroDocumento" d
  LEFT JOIN "tbDcmTipoDocumento" t ON t."IDTipoDocumento" = d."IDTipoDocumento"
  LEFT JOIN "tbDcmDocumentoEntidad" e ON e."IDDocumento" = d."IDDocumento";

-- The related documents dialog (FrmDocsRelacionados): documents linked to a record (some value
-- given) and documents linked to the entity as a whole (no value).
CREATE VIEW "vCIDocumentosConAlgunValor" AS
SELECT * FROM "vCIDocumentos"
 WHERE "Entidad" IS NOT NULL
   AND COALESCE("Valor1", "Valor2", "Valor3", "Valor4", "Valor5") IS NOT NULL;

CREATE VIEW "vCIDocumentosSinValor" AS
SELECT * FROM "vCIDocumentos"
 WHERE "Entidad" IS NOT NULL
   AND COALESCE("Valor1", "Valor2", "Valor3", "Valor4", "Valor5") IS NULL;

-- The documents search (CISearchDocu, CIGDImpAuto, UsrPanelPpal): one row per document.
CREATE VIEW "vFrmGDProgramasSearchDocus" AS
SELECT d."IDDocumento", d."NDocumento", d."DescDocumento", d."IDTipoDocumento", t."DescTipoDocuemnto",
       d."URL", d."URLDestino", d."Estado", d."IDUsuario", d."FechaAlta", d."FechaDocumento"
  FROM "tbDcmMaestroDocumento" d
  LEFT JOIN "tbDcmTipoDocumento" t ON t."IDTipoDocumento" = d."IDTipoDocumento";

-- The documents related to a document (both ways).
CREATE VIEW "vFrmGDProgramasSearchDocusRel" AS
SELECT r."IDLineaDocumentoRelacion", r."IDDocumento", r."IDDocumento2", d."NDocumento", d."DescDocumento",
       d."IDTipoDocumento", d."URL", d."URLDestino", d."Estado", d."FechaDocumento"
  FROM "tbDcmDocumentoRelacion" r
  JOIN "tbDcmMaestroDocumento" d ON d."IDDocumento" = r."IDDocumento2";

CREATE VIEW "vFrmMntoDocumentosRelacionados" AS
SELECT * FROM "vFrmGDProgramasSearchDocusRel";

-- A document's property values with their definitions.
CREATE VIEW "vFrmMntoDocumentosPropiedades" AS
SELECT v."IDDocumento", v."IDPropiedad", p."DescPropiedad", p."IDTipoDocumento", p."IDPropiedadMadre",
       p."URL", p."Categoria", v."Valor"
  FROM "tbDcmDocumentoPropiedadValor" v
  JOIN "tbDcmPropiedad" p ON p."IDPropiedad" = v."IDPropiedad";

CREATE VIEW "vFrmGDProgramasSearchDocusConPropiedad" AS
SELECT v.*, d."NDocumento", d."DescDocumento", d."URL" AS "URLDocumento", d."Estado"
  FROM "vFrmMntoDocumentosPropiedades" v
  JOIN "tbDcmMaestroDocumento" d ON d."IDDocumento" = v."IDDocumento";

-- A type's properties, to be filled in (no value yet).
CREATE VIEW "vfrmAltaDocPropiedades" AS
SELECT p."IDPropiedad", p."DescPropiedad", p."IDTipoDocumento", p."IDPropiedadMadre", p."URL", p."Categoria",
       CAST(NULL AS varchar(255)) AS "Valor"
  FROM "tbDcmPropiedad" p;

CREATE VIEW "vFrmGDSearchDocusPropiedades" AS
SELECT * FROM "vfrmAltaDocPropiedades";

CREATE VIEW "vFrmMntoProgramaPropiedades" AS
SELECT p.*, m."DescPropiedad" AS "DescPropiedadMadre"
  FROM "tbDcmPropiedad" p
  LEFT JOIN "tbDcmPropiedad" m ON m."IDPropiedad" = p."IDPropiedadMadre";

CREATE VIEW "vMntoPropiedadValor" AS
SELECT v."IDPropiedadValor", v."IDPropiedad", v."Valor", v."ValorMadre", p."DescPropiedad", p."IDPropiedadMadre"
  FROM "tbDcmPropiedadValor" v
  JOIN "tbDcmPropiedad" p ON p."IDPropiedad" = v."IDPropiedad";

-- A type's entity lines.
CREATE VIEW "vFrmMntoTipoDocumentoLineas" AS
SELECT l.*, p."Predeterminado", p."NomDoc1", p."NomDoc2", p."NomDoc3"
  FROM "tbDcmTipoDocumentoLinea" l
  LEFT JOIN "tbDcmTipoDocumentoLineaPred" p ON p."IDTipoDocumento" = l."IDTipoDocumento" AND p."Entidad" = l."Entidad";

-- The links of the documents of a type (DcmTipoDocumento.ObtenerEntidadTipoDoc).
CREATE VIEW "VFrmEntidadTipoDoc" AS
SELECT e.*, d."IDTipoDocumento", CAST(NULL AS varchar(100)) AS "Campo", CAST(NULL AS varchar(100)) AS "Valor"
  FROM "tbDcmDocumentoEntidad" e
  JOIN "tbDcmMaestroDocumento" d ON d."IDDocumento" = e."IDDocumento";

-- The documents of items (links of the entity Articulo by IDArticulo): the purchase order's
-- "Imprimir Documento" (046) prints those of its lines' items.
CREATE VIEW "vfrmPedidoCompraDocumentosAsociadosArticulo" AS
SELECT e."Valor1" AS "IDArticulo", d."IDDocumento", d."NDocumento", d."DescDocumento", d."IDTipoDocumento",
       d."URL", d."URLDestino", d."Estado", d."FechaDocumento"
  FROM "tbDcmDocumentoEntidad" e
  JOIN "tbDcmMaestroDocumento" d ON d."IDDocumento" = e."IDDocumento"
 WHERE e."Entidad" = 'Articulo' AND e."Campo1" = 'IDArticulo';
