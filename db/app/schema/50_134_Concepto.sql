-- 134 Concepto: concepts (entity Concepto, 077 Negocio; screen MntoConcepto).
CREATE TABLE "tbMaestroConcepto" (
    "IDConcepto" varchar(25) NOT NULL PRIMARY KEY,
    "DescConcepto" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
