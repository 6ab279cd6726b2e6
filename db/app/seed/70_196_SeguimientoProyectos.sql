-- 196 Comercial: a quote sent (of no customer yet) that was made into a project, OB196-1 of 20 June
-- 2026 (the quote's follow-up of projects shows it).
INSERT INTO tbobracabecera (idobra, nobra, descobra, fechaobra) VALUES (9651962, 'OB196-1', 'Reforma de la nave', '2026-06-20');
INSERT INTO tbofertacomercialcabecera (idofertacomercial, numoferta, revoferta, descofertacomercial, idtipooferta, idestadooferta,
                                       fechaoferta, fechaestado, idmoneda, cambioa, cambiob, idusuario, idcentrogestion, idobra)
VALUES (9651961, 'OF-V196-1', 0, 'Reforma de la nave', 'VENTA', 1, '2026-06-15', '2026-06-15', 'EUR', 1, 1,
        'c0000000-0000-0000-0000-000000000001', 'CG01', 9651962);
