-- 005 Bodega, the grape intake: its parameters (the intake's analysis B005ENT, whose degree
-- B005GRA lies between 8 and 16), a grape item for red grapes of the latest harvest, a grower with his
-- card of 2025 (quota kept by harvest: 20000 kg of red) and one intake of his into deposit D005B.
INSERT INTO tbparametro (idparametro, descparametro, valor) VALUES
  ('BDGDECENT', 'Decimales de los pesos de las entradas de uva', '0'),
  ('BDGANAENT', 'Análisis de las entradas de uva', 'B005ENT'),
  ('BDGVARGRAD', 'Variable del grado de las entradas de uva', 'B005GRA'),
  ('BDGENVENT', 'Envase predeterminado de las entradas de uva', '0'),
  ('BDGCUPOENT', 'Avisar de cupos superados en las entradas de uva', '1'),
  ('BDGDESGENT', 'Comprobar los desgloses de las entradas de uva', '0'),
  ('BDGCONXENT', 'Comprobar la conexión en las entradas de uva', '0'),
  ('BDGIPENT', 'Dirección de la comprobación de conexión', ''),
  ('BDGSEGENT', 'Segundos entre comprobaciones de conexión', '10')
ON CONFLICT DO NOTHING;

insert into tbbdganalisis (idanalisis, descanalisis) values ('B005ENT', 'Análisis de entrada de uva') on conflict do nothing;
insert into tbbdganalisisvariable (idanalisis, idvariable, orden, minimo, maximo) values ('B005ENT', 'B005GRA', 1, 8, 16) on conflict do nothing;

UPDATE tbbdgvendimia SET idarticulot = 'V001-ART', idarticulob = 'V002-ART', preciouvat = 0.6, preciouvab = 0.5 WHERE vendimia = 2025;

INSERT INTO tbbdgcartillista (idcartillista, desccartillista, idproveedor, cupocartillapor)
VALUES ('C005-01', 'Cosechero Viñas del Alto', 'A4PROV', 0) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgcartillistavendimia (idcartillista, vendimia, ncartilla, hat, maxt, dclrdt)
VALUES ('C005-01', 2025, '1001', 2.5, 20000, 3000) ON CONFLICT DO NOTHING;

INSERT INTO tbbdgentrada (identrada, nentrada, vendimia, fecha, hora, idproveedorfra, idproveedor, idcartillista,
    ncartilla, idvariedad, bruto, tara, neto, declarado, idanalisis)
VALUES (900501, 'E-0001', 2025, DATE '2025-09-20', TIMESTAMP '2025-09-20 10:15', 'A4PROV', 'A4PROV', 'C005-01',
    '1001', 'B005TEM', 12000, 9000, 3000, 3000, 'B005ENT') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgentradacartillista (idlinea, identrada, idcartillista, tipovariedad, porcentaje, declarado, talon)
VALUES (900502, 900501, 'C005-01', 0, 100, 3000, 1) ON CONFLICT DO NOTHING;
insert into tbbdgbodega (idbodega, descbodega) values ('B005', 'Bodega de elaboración') on conflict do nothing;
insert into tbbdgentradaanalisis (idlinea, identrada, idanalisis, idvariable, valor, orden) values (900503, 900501, 'B005ENT', 'B005GRA', '12', 1) on conflict do nothing;
-- The intake's variety, vineyard and billing lines, and a second intake's deposit line, for the
-- intakes queries.
insert into tbbdgentradavariedad (idlinea, identrada, idvariedad, porcentaje, neto) values (900504, 900501, 'B005TEM', 100, 3000) on conflict do nothing;
insert into tbbdgentradafinca (idlinea, identrada, idfinca, porcentaje, neto) values (900505, 900501, 'f1160000-0000-0000-0000-000000000001', 100, 3000) on conflict do nothing;
insert into tbbdgentradafacturacion (identradafacturacion, identrada, idproveedor, tipo, tipovariedad, porcentaje, declarado)
values ('00900501-0000-0000-0000-000000000001', 900501, 'A4PROV', 0, 0, 100, 3000) on conflict do nothing;
insert into tbbdgentrada (identrada, nentrada, vendimia, fecha, hora, idproveedorfra, idproveedor, idcartillista, ncartilla, idvariedad, bruto, tara, neto, declarado)
values (900510, 'E-0002', 2025, date '2025-09-21', timestamp '2025-09-21 09:30', 'A4PROV', 'A4PROV', 'C005-01', '1001', 'B005TEM', 5000, 4000, 1000, 1000) on conflict do nothing;
insert into tbbdgentradadeposito (idlinea, identrada, iddeposito, idarticulo, cantidad) values (900511, 900510, 'D005B', 'V001-ART', 1000) on conflict do nothing;
