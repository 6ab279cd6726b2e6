-- 178 EstadisticaRetencion: a professional and a representative who invoice us with 15% withholding
-- in 2026 (FC178-1: base 1000 paid in two due dates, 60% and 40%; FC178-2: base 500, one payment),
-- an invoice without withholding, and a customer who withholds 15% of our invoice FV178-1 (base
-- 2000, one collection).
INSERT INTO tbmaestroproveedor (idproveedor, descproveedor, razonsocial, cifproveedor) VALUES
    ('P178PRO', 'Asesoría Retenciones', 'Asesoría Retenciones S.L.P.', 'B17800001'),
    ('P178REP', 'Luis Representante', 'Luis Representante', '17800002X'),
    ('P178SIN', 'Materiales sin retención', 'Materiales S.A.', 'A17800003')
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrorepresentante (idrepresentante, descrepresentante, idproveedor) VALUES ('R178', 'Luis Representante', 'P178REP')
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocliente (idcliente, desccliente, razonsocial, cifcliente, idmoneda) VALUES ('C178CLI', 'Ayuntamiento Retenedor', 'Ayuntamiento Retenedor', 'P17800004', 'EUR')
ON CONFLICT DO NOTHING;

INSERT INTO tbfacturacompracabecera (idfactura, nfactura, fechafactura, idproveedor, idmoneda, estado, retencionirpf, tiporetencion) VALUES
    (1780001, 'FC178-1', '2026-03-01', 'P178PRO', 'EUR', 1, 15, 0),
    (1780002, 'FC178-2', '2026-04-01', 'P178REP', 'EUR', 1, 15, 0),
    (1780003, 'FC178-3', '2026-04-15', 'P178SIN', 'EUR', 1, 0, NULL);
INSERT INTO tbfacturacomprabaseimponible (idfactura, idtipoiva, baseimponible, baseimponiblea, factor, impiva, impivaa) VALUES
    (1780001, 'G015', 1000, 1000, 21, 210, 210),
    (1780002, 'G015', 500, 500, 21, 105, 105),
    (1780003, 'G015', 800, 800, 21, 168, 168);
INSERT INTO tbpago (idpago, idfactura, nfactura, idproveedor, idmoneda, fechavencimiento, impvencimiento, impvencimientoa) VALUES
    (1780001, 1780001, 'FC178-1', 'P178PRO', 'EUR', '2026-04-01', 636, 636),
    (1780002, 1780001, 'FC178-1', 'P178PRO', 'EUR', '2026-05-01', 424, 424),
    (1780003, 1780002, 'FC178-2', 'P178REP', 'EUR', '2026-05-01', 530, 530),
    (1780004, 1780003, 'FC178-3', 'P178SIN', 'EUR', '2026-05-15', 968, 968);

INSERT INTO tbfacturaventacabecera (idfactura, nfactura, fechafactura, idcliente, idmoneda, estado, retencionirpf) VALUES
    (1780001, 'FV178-1', '2026-03-10', 'C178CLI', 'EUR', 1, 15);
INSERT INTO tbfacturaventabaseimponible (idfactura, idtipoiva, baseimponible, baseimponiblea, factor, impiva, impivaa) VALUES
    (1780001, 'G015', 2000, 2000, 21, 420, 420);
INSERT INTO tbcobro (idcobro, idfactura, nfactura, idcliente, idmoneda, fechavencimiento, impvencimiento, impvencimientoa) VALUES
    (1780001, 1780001, 'FV178-1', 'C178CLI', 'EUR', '2026-04-10', 2120, 2120);
