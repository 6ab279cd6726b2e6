-- (51_: after the 50_ seeds of 104, 145 and 060, whose rows it completes.)
-- 056 SimulacionTesoreria: kinds of collection and payment, a monthly rent paid from BPTES1 (from
-- the start of this year) and a monthly fee collected at BPTES2; with 145's and 060's pending items
-- and the banks' balances they make the simulation of the next weeks.
INSERT INTO tbmaestrotipocobro (idtipocobro, desctipo) VALUES (1, 'Recibo'), (2, 'Transferencia') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrotipopago (idtipopago, desctipo) VALUES (1, 'Transferencia'), (2, 'Pagaré') ON CONFLICT DO NOTHING;
UPDATE tbcobro SET idtipocobro = 1 WHERE idcobro IN (1450101, 600001, 600002);
UPDATE tbpago SET idtipopago = 1 WHERE idpago IN (1450111, 600011);
INSERT INTO tbpagoperiodico (idpagoperiodico, idproveedor, descpagoperiodico, impvencimiento, fechainicio, periodicidad, idbancopropio)
VALUES (560001, 'TESPRV', 'Alquiler TES', 1000, date_trunc('year', now()) + interval '14 days', 1, 'BPTES1')
ON CONFLICT DO NOTHING;
INSERT INTO tbcobroperiodico (idcobroperiodico, idcliente, desccobroperiodico, impvencimiento, fechainicio, periodicidad, idbancopropio)
VALUES (560011, 'TES347', 'Cuota mantenimiento TES', 120, date_trunc('year', now()) + interval '19 days', 1, 'BPTES2')
ON CONFLICT DO NOTHING;
