-- 158 Centros: two centres of the section PRD (127): C158A, the company's own, with two rates (one in
-- force, one expired) and some March 2026 days of its calendar; C158S, a subcontractor's, with its
-- main supplier; C158B with no calendar (a copy's destination); the rates and a capture type.
INSERT INTO tbmaestrotipocaptura (idcaptura, desccaptura) VALUES ('C158', 'Captura por lector') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocentro (idcentro, desccentro, idseccion, tipocentro, udtiempo, idcaptura, programable)
VALUES ('C158A', 'Centro de corte', 'PRD', 0, 1, 'C158', true),
       ('C158B', 'Centro de montaje', 'PRD', 0, 1, NULL, false),
       ('C158S', 'Taller externo', 'PRD', 1, 0, NULL, false)
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroproveedor (idproveedor, descproveedor) VALUES ('C158PROV', 'Mecanizados Externos') ON CONFLICT DO NOTHING;
INSERT INTO tbcentroproveedor (idcentro, idproveedor, principal) VALUES ('C158S', 'C158PROV', true);
INSERT INTO tbmaestrotasa (idtasa, desctasa, tipocostefv, tipocostedi, valortasaa)
VALUES ('T158MAQ', 'Hora de máquina', 1, 0, 10), ('T158ENE', 'Energía', 1, 1, 5), ('T158ANT', 'Tarifa anterior', 1, 0, 3);
INSERT INTO tbcentrotasa (idcentro, idtasa, tipocostefv, tipocostedi, ejecucionvalora, preparacionvalora, manoobravalora,
                          fechadesde, fechahasta, idestado)
VALUES ('C158A', 'T158MAQ', 1, 0, 10, 4, 6, '2025-01-01', NULL, true),
       ('C158A', 'T158ANT', 1, 0, 3, 1, 2, '2024-01-01', '2024-12-31', false);
INSERT INTO tbcalendariocentro (idcentro, fecha, tipodia, idtipoturno)
VALUES ('C158A', '2026-03-02', 0, 'M'), ('C158A', '2026-03-03', 0, 'N'), ('C158A', '2026-03-07', 1, NULL);
