-- 051 Prevision: a forecast by item with two lines of 050's desk item (the source of a generation and
-- of the production planning), and an empty forecast to generate into.
INSERT INTO tbprevisioncabecera (idprevision, descprevision, tipoprevision, planmaestro, fechaprevision)
VALUES ('PRV51-A', 'Previsión de escritorios', 0, false, current_date),
       ('PRV51-B', 'Previsión del año siguiente', 0, false, current_date);
INSERT INTO tbprevisionlinea (idlineaprevision, idprevision, idarticulo, idalmacen, qprevista, fechaprevision)
VALUES (995101, 'PRV51-A', 'P50-MESA', 'P50ALM', 10, current_date + 30),
       (995102, 'PRV51-A', 'P50-MESA', 'P50ALM', 20, current_date + 60);
