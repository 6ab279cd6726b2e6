-- 005 Bodega: a closing of 31 December 2025 ("Cierre 2025") that archived N94B (400 l in D094A, building N094).
INSERT INTO tbbdgcierrebodegacabecera (idcierrebodega, fechacierrebodega, desccierrebodega, iddeposito, idnave, tipodeposito,
                                       idvino, idarticulo, lote, ocupacionudart)
VALUES ('c0960000-0000-0000-0000-000000000001', DATE '2025-12-31', 'Cierre 2025', 'D094A', 'N094', 0,
        'c0940000-0000-0000-0000-000000000002', 'V005-TINTO', 'N94B', 400) ON CONFLICT DO NOTHING;
