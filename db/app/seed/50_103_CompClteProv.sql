-- 103 CompClteProv: a supplier and the customer linked to it, two pending collections of the
-- customer and a pending payment to the supplier of the same amount as one of them.
INSERT INTO tbmaestroproveedor (idproveedor, descproveedor, idmoneda) VALUES ('P103', 'Suministros Cruzados S.L.', 'EUR') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocliente (idcliente, desccliente, idmoneda, idproveedorasociado)
VALUES ('C103', 'Suministros Cruzados S.L.', 'EUR', 'P103') ON CONFLICT DO NOTHING;
INSERT INTO tbcobro (idcobro, nfactura, idcliente, idformapago, idmoneda, cambioa, cambiob, fechavencimiento,
                     impvencimiento, impvencimientoa, impvencimientob, situacion, contabilizado, ccontable)
VALUES (1030001, 'FV-C103-1', 'C103', 'TRF', 'EUR', 1, 1, '2026-07-31', 300, 300, 300, 0, 0, '430000103'),
       (1030002, 'FV-C103-2', 'C103', 'TRF', 'EUR', 1, 1, '2026-08-31', 500, 500, 500, 0, 0, '430000103')
ON CONFLICT DO NOTHING;
INSERT INTO tbpago (idpago, nfactura, idproveedor, idformapago, idmoneda, cambioa, cambiob, fechavencimiento,
                    impvencimiento, impvencimientoa, impvencimientob, situacion, contabilizado, ccontable)
VALUES (1030001, 'FC-P103-1', 'P103', 'TRF', 'EUR', 1, 1, '2026-07-15', 300, 300, 300, 0, 0, '400000103')
ON CONFLICT DO NOTHING;
