-- 145 BancosPropios: two banks and two own banks; BPTES1's account 572000001 in the default year
-- (the calendar year of today, 50_102) with its entries, a pending collection and payment domiciled
-- at it, its interest from the start of the year (3.65 %), a credit policy, a guarantee line with a
-- guarantee and a fee bracket, a supplier's guarantee, its financial methods, file models, bank statement
-- concepts and the kinds of journal entry they generate.
INSERT INTO tbmaestrotipoapunte (idtipoapunte, desctipoapunte, sistema)
VALUES (0, 'Manual', false), (1, 'Factura Venta', true), (2, 'Cobro', true), (3, 'Pago', true), (4, 'Remesa', true),
       (6, 'Efectos', true), (8, 'Cierre', true), (9, 'Regularización', true)
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrobanco (idbanco, descbanco) VALUES ('0049', 'Banco Tesorería'), ('2100', 'Caja Tesorería')
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrobancopropio (idbancopropio, descbancopropio, idbanco, sucursal, digitocontrol, ncuenta, idmoneda,
                                  ccontable, limitepoliza, interespoliza, domicilio, telefono)
VALUES ('BPTES1', 'Banco Propio TES 1', '0049', '0001', '12', '0123456789', 'EUR', '572000001', 1000, 5, 'Calle Mayor 1', '910000001'),
       ('BPTES2', 'Banco Propio TES 2', '2100', '0002', '34', '9876543210', 'EUR', '572000002', 0, 0, 'Calle Menor 2', '910000002')
ON CONFLICT DO NOTHING;
INSERT INTO tbplancontable (idejercicio, idccontable, descccontable, auxiliar)
VALUES (to_char(now(), 'YYYY'), '572000001', 'Banco Propio TES 1', true), (to_char(now(), 'YYYY'), '572000002', 'Banco Propio TES 2', true)
ON CONFLICT DO NOTHING;
INSERT INTO tbdiariocontable (idapunte, idejercicio, nasiento, fechaapunte, fechavalor, idccontable, descapunte, dh,
                              impapuntea, impapunteb, impdebea, imphabera, impdebeb, imphaberb)
VALUES (1450001, to_char(now(), 'YYYY'), 14501, date_trunc('year', now()), date_trunc('year', now()), '572000001', 'Saldo inicial TES 1', 'D', 2000, 2000, 2000, 0, 2000, 0),
       (1450002, to_char(now(), 'YYYY'), 14502, date_trunc('year', now()) + interval '10 days', date_trunc('year', now()) + interval '10 days', '572000001', 'Pago TES 1', 'H', -500, -500, 0, 500, 0, 500),
       (1450003, to_char(now(), 'YYYY'), 14503, date_trunc('year', now()), date_trunc('year', now()), '572000002', 'Saldo inicial TES 2', 'D', 700, 700, 700, 0, 700, 0)
ON CONFLICT DO NOTHING;
INSERT INTO tbcobro (idcobro, nfactura, idcliente, idbancopropio, fechavencimiento, impvencimiento, impvencimientoa, impvencimientob, situacion)
VALUES (1450101, 'TES-C1', 'TES347', 'BPTES1', date_trunc('day', now()) - interval '1 day', 300, 300, 300, 0)
ON CONFLICT DO NOTHING;
INSERT INTO tbpago (idpago, nfactura, idproveedor, idbancopropio, fechavencimiento, impvencimiento, impvencimientoa, impvencimientob, situacion)
VALUES (1450111, 'TES-P1', 'TESPRV', 'BPTES1', date_trunc('day', now()) - interval '1 day', 200, 200, 200, 0)
ON CONFLICT DO NOTHING;
INSERT INTO tbbancopropiorendimiento (idbancopropio, fechadesde, interes)
VALUES ('BPTES1', date_trunc('year', now()), 3.65)
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestropolizacredito (idpolizacredito, idbancopropio, limitepoliza, interespoliza, fechaapertura, fechafinalizacion, texto)
VALUES (1450201, 'BPTES1', 5000, 4.5, date_trunc('year', now()), date_trunc('year', now()) + interval '2 years', 'Póliza TES')
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroavalclase (idavalclase, descavalclase) VALUES ('PROV', 'Provisional'), ('DEF', 'Definitivo') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroavalestado (idavalestado, descavalestado) VALUES ('VIG', 'Vigente'), ('CAN', 'Cancelado') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrolineaavalcabecera (idlineaaval, idbanco, numaval, impaval, fechaapertura, fechafinalizacion)
VALUES (1450301, 'BPTES1', 'AV-TES-1', 10000, date_trunc('year', now()), date_trunc('year', now()) + interval '1 year')
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrolineaavallinea (idlineaavallinea, idlineaaval, idavalclase, impaval, idavalestado, texto)
VALUES (1450311, 1450301, 'PROV', 2500, 'VIG', 'Aval de licitación')
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrolineaavalintereses (idlineaavalinteres, idlineaaval, importedesde, importehasta, porcentaje, minimo)
VALUES (1450321, 1450301, 0, 10000, 0.5, 30)
ON CONFLICT DO NOTHING;
INSERT INTO tbavalproveedor (idavalproveedor, idproveedor, importe, fechavencimiento, idestado)
VALUES (1450401, 'TESPRV', 1200, date_trunc('year', now()) + interval '6 months', 0)
ON CONFLICT DO NOTHING;
INSERT INTO tbbancopropioformfinanc (idbancopropio, fcalculointeresaplicado, fcalculocuota, fdesgloseprimeracuota, fdesglosesucesivascuotas, factualizacionpagos)
VALUES ('BPTES1', 'Interés nominal', 'Cuota constante', 'Intereses y capital', 'Intereses y capital', 'Recalcular pendientes')
ON CONFLICT DO NOTHING;
INSERT INTO tbmodelofactoring (tipo, descripcion) VALUES ('FACTES', 'Factoring TES') ON CONFLICT DO NOTHING;
INSERT INTO tbmodeloconfirming (tipo, descripcion) VALUES ('CONFTES', 'Confirming TES') ON CONFLICT DO NOTHING;
INSERT INTO tbmodelotransferencia (tipo, descripcion) VALUES ('N34', 'Norma 34') ON CONFLICT DO NOTHING;
INSERT INTO tbcsb43conceptocomun (idconceptocomun, descconceptocomun, ccontablecontrapartida, idtipoapunte)
VALUES ('T1', 'Comisiones TES', '626000001', 0) ON CONFLICT DO NOTHING;
INSERT INTO tbcsb43conceptopropio (idconceptopropio, descconceptopropio) VALUES ('T01', 'Comisión mantenimiento TES') ON CONFLICT DO NOTHING;
INSERT INTO tbcsb43bancopropioconceptos (idbancopropio, idconceptocomun, idconceptopropio, ccontable, idtipoapunte, ccontablecontrapartida)
VALUES ('BPTES1', 'T1', 'T01', '572000001', 0, '626000001') ON CONFLICT DO NOTHING;
