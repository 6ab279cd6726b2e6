-- 005 Bodega: the works of an operator on vineyard F005-2 (its project), for the works' query.
INSERT INTO tbmaestrooperario (idoperario, descoperario) VALUES ('B005OPE', 'Viticultor de La Loma') ON CONFLICT DO NOTHING;
INSERT INTO tbobracabecera (idobra, nobra, descobra, idfinca)
VALUES (90050001, 'B005OBRA', 'Labores La Loma, parcela alta', '00500000-0000-0000-0000-0000000000f2') ON CONFLICT DO NOTHING;
INSERT INTO tbobramodcontrol (idlineamodcontrol, idobra, idoperario, fechainicio, fechafin, horasrealmod, facturable, facturado)
VALUES (90050011, 90050001, 'B005OPE', '2025-03-10', '2025-03-10', 7, false, false),
       (90050012, 90050001, 'B005OPE', '2025-03-11', '2025-03-11', 5, false, false) ON CONFLICT DO NOTHING;
