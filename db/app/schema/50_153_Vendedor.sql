-- 153 Vendedor: sellers (entity Vendedor, 077 Negocio; screen MntoVendedor).
CREATE TABLE "tbMaestroVendedor" (
    "IDVendedor" varchar(10) NOT NULL PRIMARY KEY,
    "DescVendedor" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
