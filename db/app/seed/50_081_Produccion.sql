-- 081 Produccion: the parameters a work order and its reports read: when material leaves and
-- finished goods enter when the article says nothing (CONTROLPRO: its first figure ParamMaterial,
-- its last ParamTerminado; 11, material with the first operation and goods with each report of the
-- last), whether an order whose made quantity reaches what it was to make closes by itself
-- (CIERREAUOF); the work orders' counter (OF, their default).
INSERT INTO tbparametro (idparametro, descparametro, valor) VALUES
    ('CONTROLPRO', 'Salida de material y entrada de producto terminado predeterminadas', '11'),
    ('CIERREAUOF', 'Cierre automático de la orden de fabricación', '1')
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocontador (idcontador, desccontador, texto, contador, longitud, numerico, contadorini, contadorfin)
VALUES ('OF', 'Órdenes de fabricación', 'OF', 1, 6, false, 1, 999999)
ON CONFLICT DO NOTHING;
INSERT INTO tbentidadcontador (entidad, idcontador, predeterminado) VALUES ('OrdenFabricacion', 'OF', true)
ON CONFLICT DO NOTHING;
