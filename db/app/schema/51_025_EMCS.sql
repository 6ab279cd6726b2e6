-- 025 EMCS screens: the DAA maintenance's grids (lines, packages, the orders and delivery notes
-- it was made from), the EMCS code maintenance, and the company's country code the screens add
-- to the customs offices.
CREATE OR REPLACE VIEW "vFrmMntoDaaLinea" AS
SELECT l.* FROM "tbDaaLinea" l;

CREATE OR REPLACE VIEW "vFrmMntoDaaLineaPaqueteExterno" AS
SELECT p.*, l."IDDaa" FROM "tbDaaLineaPaquete" p JOIN "tbDaaLinea" l ON l."IDDaaLinea" = p."IDDaaLinea";

CREATE OR REPLACE VIEW "vFrmMntoDaaLineaPaqueteInterno" AS
SELECT p.*, l."IDDaa" FROM "tbDaaLineaPaquete" p JOIN "tbDaaLinea" l ON l."IDDaaLinea" = p."IDDaaLinea";

CREATE OR REPLACE VIEW "vfrmMntoDaaOrigenesAlbaranes" AS
SELECT o."IDDaaOrigen", o."IDDAA", o."IDBaseDatos", o."IDAlbaran", a."NAlbaran", a."FechaAlbaran", a."IDCliente"
  FROM "tbDaaOrigenes" o JOIN "tbAlbaranVentaCabecera" a ON a."IDAlbaran" = o."IDAlbaran";

CREATE OR REPLACE VIEW "vfrmMntoDaaOrigenesPedidos" AS
SELECT o."IDDaaOrigen", o."IDDAA", o."IDBaseDatos", o."IDPedido", p."NPedido", p."FechaPedido", p."IDCliente"
  FROM "tbDaaOrigenes" o JOIN "tbPedidoVentaCabecera" p ON p."IDPedido" = o."IDPedido";

CREATE OR REPLACE VIEW "vEMCDfrmCodigos" AS
SELECT c."IDCodigo", c."TipoCodigo", c."DescCodigo" FROM "tbEMCSCodigos" c;

CREATE OR REPLACE VIEW "vDatosEmpresaPais" AS
SELECT d."IDPais", p."CodigoISO" FROM "tbDatosEmpresa" d LEFT JOIN "tbMaestroPais" p ON p."IDPais" = d."IDPais";
