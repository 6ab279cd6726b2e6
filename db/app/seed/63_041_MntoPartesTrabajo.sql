-- 041 MntoMaestro's work reports: a maintenance worker (mechanic, first-class officer) and a launched
-- work order of the press on which he reported 2 hours of his own labour on 6 April 2026.
INSERT INTO tbmaestrooperario (idoperario, descoperario, idcategoria, idoficio, externo)
VALUES ('MNTOP1', 'Mecánico de turno', 'OF1', 'MEC', false) ON CONFLICT DO NOTHING;
INSERT INTO tbmntoot (idot, nrot, idcontador, descot, idactivo, idestadoot, idtipoot, idprioridad, fechasolicitud,
                      costeparada, costeparadaa, cambioa, cambiob, facturable, impresa)
VALUES (410041, 'OT000412', 'OT', 'Engrase de la prensa', 'PRENSA1', 'LA', 'COR', 2, '2026-04-06',
        0, 0, 1, 1, false, false) ON CONFLICT DO NOTHING;
INSERT INTO tbmntootcontrollinea (idmntootcontrol, idot, tipo, fecha, fechafin, udtiempo, tiempooperario, idoperario,
                                  idcategoria, idoficio, idhora, tasamoda, importea, facturado)
VALUES (410041, 410041, 5, '2026-04-06', '2026-04-06', 1, 2, 'MNTOP1', 'OF1', 'MEC', 'N', 25, 50, false)
ON CONFLICT DO NOTHING;
