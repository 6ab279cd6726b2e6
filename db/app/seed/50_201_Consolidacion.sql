-- 201/182 Consolidacion: two companies' years of 2022 (CONA22, CONB22) with closed journal lines,
-- the consolidated year CONS22 (model CONS21), the group accounts (the intercompany ones flagged
-- for elimination) and the consolidation row of 2022.
INSERT INTO tbmaestroejercicio (idejercicio, descejercicio, fechadesde, fechahasta, digitosauxiliar, nasiento,
                                predeterminado, aiva, monedaa, monedab, ultimomescerrado)
VALUES ('CONA22', 'Empresa A 2022', '2022-01-01', '2022-12-31', 9, 3, false, true, 'EUR', 'EUR', 1),
       ('CONB22', 'Empresa B 2022', '2022-01-01', '2022-12-31', 9, 2, false, true, 'EUR', 'EUR', 1),
       ('CONS21', 'Consolidado 2021', '2021-01-01', '2021-12-31', 9, 1, false, true, 'EUR', 'EUR', 0),
       ('CONS22', 'Consolidado 2022', '2022-01-01', '2022-12-31', 9, 1, false, true, 'EUR', 'EUR', 0)
ON CONFLICT DO NOTHING;

INSERT INTO tbplancontable (idejercicio, idccontable, descccontable, auxiliar)
VALUES ('CONA22', '430000001', 'Cliente Empresa B', true),
       ('CONA22', '572000001', 'Banco', true),
       ('CONA22', '700000000', 'Ventas', true),
       ('CONB22', '400000001', 'Proveedor Empresa A', true),
       ('CONB22', '600000000', 'Compras', true),
       ('CONB22', '572000001', 'Banco', true),
       ('CONS21', '572000001', 'Banco', true)
ON CONFLICT DO NOTHING;

INSERT INTO tbdiariocontable (idapunte, idejercicio, nasiento, fechaapunte, idtipoapunte, idccontable, descapunte,
                              dh, impdebea, imphabera, impapuntea, mes, mescierre, ndocumento)
VALUES (920101, 'CONA22', 1, '2022-01-10', 0, '430000001', 'Venta a Empresa B', 'D', 1000, 0, 1000, 1, 1, 'FV1'),
       (920102, 'CONA22', 1, '2022-01-10', 0, '700000000', 'Venta a Empresa B', 'H', 0, 1000, -1000, 1, 1, 'FV1'),
       (920103, 'CONA22', 2, '2022-01-20', 0, '572000001', 'Cobro Empresa B', 'D', 400, 0, 400, 1, 1, 'FV1'),
       (920104, 'CONA22', 2, '2022-01-20', 0, '430000001', 'Cobro Empresa B', 'H', 0, 400, -400, 1, 1, 'FV1'),
       (920201, 'CONB22', 1, '2022-01-10', 0, '600000000', 'Compra a Empresa A', 'D', 1000, 0, 1000, 1, 1, 'FC1'),
       (920202, 'CONB22', 1, '2022-01-10', 0, '400000001', 'Compra a Empresa A', 'H', 0, 1000, -1000, 1, 1, 'FC1')
ON CONFLICT DO NOTHING;

INSERT INTO tbconsolidapgc (idpgc, descpgc, grupo, eliminacion)
VALUES ('430000001', 'Clientes empresas del grupo', true, true),
       ('400000001', 'Proveedores empresas del grupo', true, true),
       ('700000000', 'Ventas', false, false),
       ('600000000', 'Compras', false, false),
       ('572000001', 'Bancos', false, false)
ON CONFLICT DO NOTHING;

INSERT INTO tbconsolidaejercicio (año, idejercicio, idejercicioorigen, idmoneda, fechacambio, cambioaplicado)
VALUES (2022, 'CONS22', NULL, 'EUR', '2022-12-31', 1)
ON CONFLICT DO NOTHING;

INSERT INTO tbconsolidatipoapunte (tipoasiento, idtipoapunte) VALUES ('NORMAL', 0) ON CONFLICT DO NOTHING;
