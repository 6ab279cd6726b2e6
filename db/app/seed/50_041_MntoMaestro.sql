-- 041 MntoMaestro: a few rows for the maintenance screens: the masters of the work orders (actions,
-- causes, defects, fault points of the machinery class, a cost centre, a charge account, an asset
-- category, a project, a route of orders) and a counter of a preventive plan; and a corrective
-- work order of the press (LA launched) with its planned and actual labour, materials, contract and
-- expenses; the preventive plans' counter.
INSERT INTO tbmntoaccionot (idaccionot, descaccionot, idclaseactivo) VALUES ('SUST', 'Sustitución de pieza', 'MAQ') ON CONFLICT DO NOTHING;
INSERT INTO tbmntocausaot (idcausaot, desccausaot, idclaseactivo) VALUES ('DESG', 'Desgaste', 'MAQ') ON CONFLICT DO NOTHING;
INSERT INTO tbmntodefecto (iddefecto, descdefecto, idclaseactivo) VALUES ('FUGA', 'Fuga de aceite', 'MAQ') ON CONFLICT DO NOTHING;
INSERT INTO tbmntopuntoaveria (idpuntoaveria, descpuntoaveria, idclaseactivo) VALUES ('CIL', 'Cilindro', 'MAQ') ON CONFLICT DO NOTHING;
INSERT INTO tbmntocentrocoste (idcentrocoste, desccentrocoste) VALUES ('PROD', 'Producción') ON CONFLICT DO NOTHING;
INSERT INTO tbmntocuentacargo (idcuentacargo, desccuentacargo) VALUES ('MANT', 'Mantenimiento') ON CONFLICT DO NOTHING;
INSERT INTO tbmntocategoriaactivo (idcategoriaactivo, desccategoriaactivo) VALUES ('CRIT', 'Crítico') ON CONFLICT DO NOTHING;
INSERT INTO tbmntoproyecto (idproyecto, descproyecto) VALUES ('AMPL', 'Ampliación nave 1') ON CONFLICT DO NOTHING;
INSERT INTO tbmntootruta (idrutaot, descrutaot, idtipoot) VALUES ('R1', 'Ruta nave 1', 'PRE') ON CONFLICT DO NOTHING;
INSERT INTO tbpreventivocontador (idcontadorprev, desccontadorprev, resetear, medidas, pendiente, fecha, ultimamedida)
VALUES (410001, 'Horas prensa 1', false, 0, 8, '2026-01-05', 1200) ON CONFLICT DO NOTHING;

INSERT INTO tbmntoot (idot, nrot, idcontador, descot, idactivo, idestadoot, idtipoot, idprioridad, fechasolicitud,
                      fecharealizacion, costeparada, costeparadaa, cambioa, cambiob, facturable, impresa)
VALUES (410001, 'OT000410', 'OT', 'Fuga en el cilindro de la prensa', 'PRENSA1', 'LA', 'COR', 2, '2026-02-02',
        '2026-02-03', 120, 120, 1, 1, false, false) ON CONFLICT DO NOTHING;
INSERT INTO tbmntootprevlinea (idmntootprev, idot, tipo, idcategoria, idoficio, idhora, qprev, tiempooperario, tiempoparada,
                               udtiempo, tasaprevmoda, idarticulo, tasaprevmata, idcontrata, idgasto, tasaprevotrosa, importea)
VALUES (410001, 410001, 0, 'OF1', 'MEC', 'N', 2, 3, 2, 1, 25, NULL, 0, NULL, NULL, 0, 150),
       (410002, 410001, 3, NULL, NULL, NULL, 1, 0, 0, NULL, 0, NULL, 0, NULL, NULL, 40, 40)
ON CONFLICT DO NOTHING;
INSERT INTO tbmntootcontrollinea (idmntootcontrol, idot, tipo, fecha, fechafin, udtiempo, tiempooperario, idcategoria, idoficio,
                                  idhora, tasamoda, tasaotrosa, importea, facturado)
VALUES (410001, 410001, 0, '2026-02-03', '2026-02-03', 1, 4, 'OF1', 'MEC', 'N', 25, 0, 100, false),
       (410002, 410001, 3, '2026-02-03', '2026-02-03', NULL, 0, NULL, NULL, NULL, 0, 55, 55, false)
ON CONFLICT DO NOTHING;
-- The preventive plans' counter (PRV, their default; its numbers read PV...), which numbers the copy of
-- a plan: a counter of its own, apart from the sales orders' PV.
INSERT INTO tbmaestrocontador (idcontador, desccontador, texto, contador, longitud, numerico, contadorini, contadorfin)
VALUES ('PRV', 'Preventivos', 'PV', 1, 6, false, 1, 999999) ON CONFLICT DO NOTHING;
INSERT INTO tbentidadcontador (entidad, idcontador, predeterminado) VALUES ('PreventivoCabecera', 'PRV', true) ON CONFLICT DO NOTHING;
-- An expense the orders plan and charge (crane hire).
INSERT INTO tbmaestrogasto (idgasto, descgasto) VALUES ('GRUA', 'Alquiler de grúa') ON CONFLICT DO NOTHING;

-- The work orders' invoicing and purchases: a customer with a billable, closed order (its labour and
-- an expense at their sale amounts, not yet invoiced) and a counter of its invoices; an article
-- planned as material of that order (one line with no supplier, whose article's default
-- supplier is MNTPROV; one of that supplier), delivered on a date, and a counter of purchase orders.
INSERT INTO tbmaestrocliente (idcliente, desccliente) VALUES ('MNTCLI', 'Talleres Mantenidos') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroproveedor (idproveedor, descproveedor) VALUES ('MNTPROV', 'Repuestos Hidráulicos') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo) VALUES ('MNT-JUNTA', 'Junta de cilindro') ON CONFLICT DO NOTHING;
INSERT INTO tbarticuloproveedor (idproveedor, idarticulo, precio, udvaloracion, predeterminado)
VALUES ('MNTPROV', 'MNT-JUNTA', 9, 1, true) ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocontador (idcontador, desccontador, texto, contador, longitud, numerico)
VALUES ('FVMNT', 'Facturas de mantenimiento', 'FM', 1, 5, false),
       ('PCMNT', 'Pedidos de mantenimiento', 'PM', 1, 5, false) ON CONFLICT DO NOTHING;
INSERT INTO tbentidadcontador (entidad, idcontador, predeterminado)
VALUES ('FacturaVentaCabecera', 'FVMNT', false), ('PedidoCompraCabecera', 'PCMNT', false) ON CONFLICT DO NOTHING;
INSERT INTO tbmntoot (idot, nrot, idcontador, descot, idactivo, idestadoot, idtipoot, idprioridad, fechasolicitud,
                      fecharealizacion, fechainicio, fechacierre, costeparada, costeparadaa, cambioa, cambiob, facturable,
                      estadofactura, idcliente, impresa)
VALUES (410002, 'OT000411', 'OT', 'Revisión de la prensa del cliente', 'PRENSA1', 'LA', 'COR', 2, '2026-03-02',
        '2026-03-03', '2026-03-03', '2026-03-04', 0, 0, 1, 1, true, 0, 'MNTCLI', false) ON CONFLICT DO NOTHING;
INSERT INTO tbmntootcontrollinea (idmntootcontrol, idot, tipo, fecha, fechafin, udtiempo, tiempooperario, idcategoria,
                                  desccategoria, idoficio, idhora, tasamoda, tasaotrosa, importea, margen, precioventaa,
                                  importeventaa, idgasto, descgasto, facturado)
VALUES (410011, 410002, 0, '2026-03-03', '2026-03-03', 1, 4, 'OF1', 'Oficial de primera', 'MEC', 'N', 25, 0, 100, 20, 30, 120,
        NULL, NULL, false),
       (410012, 410002, 3, '2026-03-03', '2026-03-03', NULL, 0, NULL, NULL, NULL, NULL, 0, 60, 60, 0, 80, 80,
        NULL, 'Desplazamiento', false)
ON CONFLICT DO NOTHING;
INSERT INTO tbmntootprevlinea (idmntootprev, idot, tipo, idarticulo, descarticulo, idudmedida, idproveedor, descproveedor,
                               qprev, tasaprevmata, udvaloracion, importea, fechaentrega)
VALUES (410011, 410002, 1, 'MNT-JUNTA', 'Junta de cilindro', NULL, NULL, NULL, 4, 0, 1, 36, '2026-02-10'),
       (410012, 410002, 1, 'MNT-JUNTA', 'Junta de cilindro', NULL, 'MNTPROV', 'Repuestos Hidráulicos', 2, 10, 1, 20, '2026-02-12')
ON CONFLICT DO NOTHING;
