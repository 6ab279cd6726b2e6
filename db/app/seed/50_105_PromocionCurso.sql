-- 105 PromocionCurso: two promotions, one in force for every customer (in the list) and one not yet.
INSERT INTO tbpromocioncabecera (idpromocion, descpromocion, fechadesde, fechahasta, promociongeneral, orden)
VALUES ('CUR105', 'Promoción de Navidad', DATE '2026-12-01', DATE '2027-01-06', true, 1),
       ('NUE105', 'Promoción de primavera', DATE '2027-03-01', DATE '2027-05-31', false, 0);
