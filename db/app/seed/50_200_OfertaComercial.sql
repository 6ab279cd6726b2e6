-- 200 OfertaComercial: a quote of user admin (centre CG01) sent to customer V002CLI (002's seed) for company EMP260002
-- (026's seed), of 36 (its line's 12 x 3), with a line of article V002-ART to launch as a sale.
INSERT INTO tbofertacomercialcabecera (idofertacomercial, numoferta, revoferta, descofertacomercial, idtipooferta, idestadooferta,
                                       fechaoferta, fechaestado, idcliente, idempresa, idmoneda, cambioa, cambiob, idusuario, idcentrogestion,
                                       impofertaventa, impofertaventaa, impofertaventab)
VALUES (990201, 'OF-V200-1', 0, 'Tornillería para obra', 'VENTA', 1, '2026-06-10', '2026-06-10', 'V002CLI', 'EMP260002', 'EUR', 1, 1,
        'c0000000-0000-0000-0000-000000000001', 'CG01', 36, 36, 36);
INSERT INTO tbofertacomercialdetalle (idlineaofertadetalle, idofertacomercial, numoferta, idarticulo, descdetalle, idudventa, idtipoiva,
                                      qestimadaconsumo, precio, udvaloracion, dto1, lanzarventa, estadoventa,
                                      impofertaventa, impofertaventaa, impofertaventab)
VALUES (990202, 990201, 'OF-V200-1', 'V002-ART', 'Tornillo hexagonal', 'V002U', 'V002G', 12, 3, 1, 0, true, 0, 36, 36, 36);
