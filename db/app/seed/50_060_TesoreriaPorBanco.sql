-- 060 TesoreriaPorBanco: beside the items of 145's seed (BPTES1: a collection of 300 and a payment of
-- 200 due yesterday), a payment of 150 and a remitted collection of 400 at BPTES1 and a collection of
-- 250 at BPTES2, due in the next days.
INSERT INTO tbpago (idpago, nfactura, idproveedor, idbancopropio, idmoneda, fechavencimiento, impvencimiento, impvencimientoa, impvencimientob, situacion)
VALUES (600011, 'TES-P2', 'TESPRV', 'BPTES1', 'EUR', date_trunc('day', now()) + interval '3 days', 150, 150, 150, 0)
ON CONFLICT DO NOTHING;
INSERT INTO tbcobro (idcobro, nfactura, idcliente, idbancopropio, idmoneda, idremesa, fechavencimiento, impvencimiento, impvencimientoa, impvencimientob, situacion)
VALUES (600001, 'TES-C2', 'TES347', 'BPTES1', 'EUR', 600101, date_trunc('day', now()) + interval '5 days', 400, 400, 400, 0),
       (600002, 'TES-C3', 'TES347', 'BPTES2', 'EUR', NULL, date_trunc('day', now()) + interval '3 days', 250, 250, 250, 0)
ON CONFLICT DO NOTHING;
INSERT INTO tbremesa (idremesa, fecharemesa, idbancopropio) VALUES (600101, date_trunc('day', now()), 'BPTES1') ON CONFLICT DO NOTHING;
