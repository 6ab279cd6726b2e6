-- 204 ActualizacionesDirectas: an import declaration (DUA) invoice and a supplier's invoice, each
-- with its payments, to link and unlink.
INSERT INTO tbfacturacompracabecera (idfactura, nfactura, fechafactura, idproveedor, idmoneda, cambioa, cambiob, estado,
                                     imptotal, idcondicionpago, vencimientosmanuales)
VALUES (20401, 'DUA-20401', '2024-03-01', 'A4PROV', 'EUR', 1, 1, 0, 300, 'CONT', false),
       (20402, 'FC-20402', '2024-03-01', 'A4PROV', 'EUR', 1, 1, 0, 1000, '3060', false);
INSERT INTO tbpago (idpago, idfactura, nfactura, idproveedor, idmoneda, cambioa, cambiob, fechavencimiento,
                    impvencimiento, impvencimientoa, impvencimientob, situacion)
VALUES (2040101, 20401, 'DUA-20401', 'A4PROV', 'EUR', 1, 1, '2024-03-01', 300, 300, 300, 0),
       (2040201, 20402, 'FC-20402', 'A4PROV', 'EUR', 1, 1, '2024-03-31', 500, 500, 500, 0),
       (2040202, 20402, 'FC-20402', 'A4PROV', 'EUR', 1, 1, '2024-04-30', 500, 500, 500, 0);
