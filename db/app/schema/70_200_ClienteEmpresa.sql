-- 200 OfertaComercial: the customers a company (CRM) became (tbMaestroCliente.IDEmpresa, as 070
-- Empresa.ConvertirEmpresaEnCliente leaves it), which an offer of the company and of no customer takes
-- when OFERCON launches its sales or purchase order (LanzarPedidoInfo).
CREATE VIEW "vNegClienteEmpresa" AS
    SELECT c."IDEmpresa", c."IDCliente", c."DescCliente"
      FROM "tbMaestroCliente" c
     WHERE c."IDEmpresa" IS NOT NULL;
