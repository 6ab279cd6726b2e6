-- 014 CierreInventario: the inventory closings (list, closing screen) and the stock regularisation
-- that posts a closing, under Stocks > Cierre de Inventario; the closing's lines (entity).
SELECT standin.seed_entity('CierreInventarioDetalle', 'tbCierreInventarioDetalle', 'Cyrinex.Expertis.Business.Negocio.CierreInventarioDetalle',
                           'Expertis.Business.Negocio', NULL, '{IDDetalle}', '{IDEjercicio,IDMesCierre,IDArticulo,IDAlmacen}');
SELECT standin.seed_program('Stocks', 'Cierre de Inventario', 'MCIERREINV', 'Cierres de Inventario',
                            'Expertis.Application.ERP.CierreInventario', 'Cyrinex.Expertis.Application.ERP.CierreInventario.MntoCierreInv');
SELECT standin.seed_program('Stocks', 'Cierre de Inventario', 'CINV', 'Cierre de Inventario',
                            'Expertis.Application.ERP.CierreInventario', 'Cyrinex.Expertis.Application.ERP.CierreInventario.CICierreInv');
SELECT standin.seed_program('Stocks', 'Cierre de Inventario', 'REGEX', 'Regularización de Existencias',
                            'Expertis.Application.ERP.CierreInventario', 'Cyrinex.Expertis.Application.ERP.CierreInventario.RegEx');
-- The detail views the closing's movement dialog offers (EnumData enumtaValoracionDetalle).
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
SELECT 'enumtaValoracionDetalle', v.n, v.x FROM (VALUES ('FIFOFecha', 0), ('FIFOMvto', 1), ('PrecioMedio', 2), ('Inventario', 3)) v(n, x)
WHERE NOT EXISTS (SELECT 1 FROM xenumerate WHERE nombenum = 'enumtaValoracionDetalle');
SELECT standin.seed_program('Stocks', 'Cierre de Inventario', 'REGEXPARAM', 'Cuentas de Regularización de Existencias',
                            'Expertis.Application.ERP.CierreInventario', 'Cyrinex.Expertis.Application.ERP.CierreInventario.RegExParam');
