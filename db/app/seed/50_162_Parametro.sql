-- 162 Parametro: two parameter groups with a subgroup each, and parameters in them: a currency
-- (an entity's value), a yes/no, a number and a text; one of them a system parameter.
INSERT INTO tbparametrogrupo (idgrupoparametro, descgrupoparametro, abreviatura)
VALUES (1, 'General', 'GEN'), (2, 'Ventas', 'VTA');
INSERT INTO tbparametrosubgrupo (idsubgrupoparametro, idgrupoparametro, descsubgrupoparametro)
VALUES ('MON', 1, 'Monedas'), ('PED', 2, 'Pedidos');
INSERT INTO tbparametro (idparametro, descparametro, valor, tipoparametro, idgrupoparametro, idsubgrupoparametro,
                         sistema, entidad, campoentidad)
VALUES ('MONEDAINF', 'Moneda de los informes', 'EUR', 6, 1, 'MON', false, 'Moneda', 'IDMoneda'),
       ('AVISOSTOCK', 'Avisar de stock insuficiente', '0', 0, 2, 'PED', false, NULL, NULL),
       ('DIASENTREG', 'Días de entrega de un pedido', '7', 3, 2, 'PED', false, NULL, NULL),
       ('VERSIONBD', 'Versión de la base de datos', '5.2', 1, 1, NULL, true, NULL, NULL);
