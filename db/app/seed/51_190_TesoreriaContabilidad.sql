-- 190 TesoreriaContabilidad: the ledger accounts of the treasury's customer and supplier (TES347,
-- TESPRV, 50_104) and their pending items (145, 060) as the portfolio lists them.
UPDATE tbmaestrocliente SET cccliente = '430000001' WHERE idcliente = 'TES347';
UPDATE tbmaestroproveedor SET ccproveedor = '400000001' WHERE idproveedor = 'TESPRV';
UPDATE tbcobro SET ccontable = '430000001', titulo = 'Cliente Tesorería 347 SL' WHERE idcobro IN (1450101, 600001, 600002);
UPDATE tbpago SET ccontable = '400000001', titulo = 'Proveedor Tesorería SL' WHERE idpago IN (1450111, 600011);
UPDATE tbcobro SET fechafactura = date_trunc('year', now()) WHERE idcobro IN (1450101, 600001, 600002);
UPDATE tbpago SET fechafactura = date_trunc('year', now()) WHERE idpago IN (1450111, 600011);
