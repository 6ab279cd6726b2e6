-- 086 TPV: a cash ticket of the shop's till C019 of yesterday, of two lines (a T-shirt and a cookery
-- book) at their retail amounts, which the cash management of the cash count by sales shares out.
INSERT INTO tbalbaranventacabecera (idalbaran, nalbaran, fechaalbaran, idcliente, idcentrogestion, idtpv, idvendedortpv, ticket, aparcado,
                                    estado, imptotal, imptotala, baseimponible, idformapago, idvendedor, iddireccion, idmoneda, cambioa, cambiob)
VALUES (190401, 'TK019-3', CURRENT_DATE - 1, 'TPV086CLI', 'TPV086', 'C019', 'VEN086', true, false, 0, 58.3, 58.3, 50, 'EF086', 'VEN086', 190001, 'EUR', 1, 1);
INSERT INTO tbalbaranventalinea (idlineaalbaran, idalbaran, idarticulo, descarticulo, idtipoiva, qservida, precio, importe, pvp, importepvp)
VALUES (190402, 190401, 'CAJ019-CAM', 'Camiseta', 'G019', 3, 10, 30, 12.1, 36.3),
       (190403, 190401, 'CAJ019-LIB', 'Libro de cocina', 'R019', 2, 10, 20, 11, 22);
INSERT INTO tbalbaranventaformapago (idalbventaformapago, idalbaran, idformapago, importe, entregado)
VALUES (190404, 190401, 'EF086', 58.3, 60);
