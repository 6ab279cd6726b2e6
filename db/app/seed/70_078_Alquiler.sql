-- 078 Obra: the rentals' delivery notes. The parameters the rental invoicing reads: the delivery note
-- types that take material out to a rental (TALBDEPOS) and bring it back (TALBRETALQ), and the hours
-- after which the day of going out is not billed and before which the day of coming back is not
-- (LIMHORALQ, LIMHORARET). On 078's seeded rental A-EJ-01 (its job 1 and its scaffolding line, rated at
-- 4.5 less 10%, billed per natural day): 10 scaffolds went out on 2 April 2024 at 9:00 and came back on
-- 11 April at 10:00, so nine days are billed (2 to 10 April).
INSERT INTO tbmaestrotipoalbaran (idtipoalbaran, desctipoalbaran, facturable, sistema)
VALUES ('A078DEP', 'Depósito de alquiler', false, true), ('A078RET', 'Retorno de alquiler', false, true)
ON CONFLICT DO NOTHING;
INSERT INTO tbparametro (idparametro, descparametro, valor) VALUES
    ('TALBDEPOS', 'Tipo de albarán de depósito (salida a un alquiler)', 'A078DEP'),
    ('TALBRETALQ', 'Tipo de albarán de retorno de un alquiler', 'A078RET'),
    ('LIMHORALQ', 'Hora límite de salida: más tarde, el día de salida no se factura', '12:00:00'),
    ('LIMHORARET', 'Hora límite de retorno: antes, el día de retorno no se factura', '12:00:00')
ON CONFLICT DO NOTHING;

INSERT INTO tbalbaranventacabecera (idalbaran, nalbaran, fechaalbaran, idtipoalbaran, idcliente, idmoneda, cambioa, cambiob, estado)
VALUES (9660001, 'AD078-1', '2024-04-02', 'A078DEP', 'O78CLI', 'EUR', 1, 1, 0),
       (9660002, 'AR078-1', '2024-04-11', 'A078RET', 'O78CLI', 'EUR', 1, 1, 0)
ON CONFLICT DO NOTHING;
INSERT INTO tbalbaranventalinea (idlineaalbaran, idalbaran, idobra, idtrabajo, idlineamaterial, idarticulo, descarticulo, idtipoiva,
                                 qservida, qinterna, precio, dto1, dto2, dto3, udvaloracion, importe, importea, importeb,
                                 fechaalquiler, estadostock, estadofactura, tipolineaalbaran)
VALUES (9660011, 9660001, 97800200, 97800211, 97800221, 'ALQ-AND', 'Andamio tubular (alquiler)', 'O21',
        10, 10, 4.5, 10, 0, 0, 1, 40.5, 40.5, 40.5, '2024-04-02 09:00', 0, 0, 0),
       (9660012, 9660002, 97800200, 97800211, 97800221, 'ALQ-AND', 'Andamio tubular (alquiler)', 'O21',
        10, 10, 4.5, 10, 0, 0, 1, 40.5, 40.5, 40.5, '2024-04-11 10:00', 0, 0, 0)
ON CONFLICT DO NOTHING;

-- The site of the rental A-EJ-01: an address of its customer for the project, the one it is sent to.
INSERT INTO tbclientedireccion (iddireccion, idcliente, razonsocial, direccion, codpostal, poblacion, provincia, envio, idobra)
VALUES (9660021, 'O78CLI', 'Construcciones del Valle', 'Calle del Andamio 7', '47001', 'Valladolid', 'Valladolid', true, 97800200)
ON CONFLICT DO NOTHING;
UPDATE tbobracabecera SET iddireccion = 9660021 WHERE idobra = 97800200 AND iddireccion IS NULL;
