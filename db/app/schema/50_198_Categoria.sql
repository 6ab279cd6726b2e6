-- 198 Categoria: the operators' professional categories (entity Categoria, 174 General) and their
-- hourly prices per hour type (entity HoraCategoria, 174 General); the tables are declared in
-- 50_075_Mnto.sql. Screen MntoCategoria, which also keeps the category's text.
ALTER TABLE "tbMaestroCategoria" ADD COLUMN IF NOT EXISTS "Texto" varchar(100);

-- The prices of the category shown, with the description of their hour type.
CREATE VIEW "VFrmHoraCategoria" AS
    SELECT hc."IDCategoria", hc."IDHora", h."DescHora", hc."FechaDesde", hc."PrecioHoraA", hc."PrecioVentaA",
           hc."FechaCreacionAudi", hc."FechaModificacionAudi", hc."UsuarioAudi"
    FROM "tbHoraCategoria" hc
    LEFT JOIN "tbMaestroHora" h ON h."IDHora" = hc."IDHora";
