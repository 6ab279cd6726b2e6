-- 200 OfertaComercial: a company of the CRM that is already a customer (E200CLI, of IDEmpresa E200EMP)
-- and a quote sent to the company alone, of no customer: its order is launched for the company's
-- customer.
INSERT INTO tbmaestroempresa (idempresa, descempresa, razonsocial, cifcliente, tipodocidentidad, idpais)
VALUES ('E200EMP', 'Construcciones Vega', 'Construcciones Vega S.L.', 'B20000068', 1, 'ES');
INSERT INTO tbmaestrocliente (idcliente, desccliente, cifcliente, idmoneda, idempresa)
VALUES ('E200CLI', 'Construcciones Vega', 'B20000068', 'EUR', 'E200EMP');
INSERT INTO tbofertacomercialcabecera (idofertacomercial, numoferta, revoferta, descofertacomercial, idtipooferta, idestadooferta,
                                       fechaoferta, fechaestado, idempresa, idmoneda, cambioa, cambiob, idusuario, idcentrogestion)
VALUES (9652001, 'OF-V200-2', 0, 'Andamios para la obra', 'VENTA', 1, '2026-06-16', '2026-06-16', 'E200EMP', 'EUR', 1, 1,
        'c0000000-0000-0000-0000-000000000001', 'CG01');
