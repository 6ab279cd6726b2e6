-- 005 Bodega, the grape intake's lines: the vineyard La Loma (F005-1) on the grower C005-01's card of
-- 2025, so that the intake's vineyards lookup (by the supplier A4PROV and the harvest) offers it; and
-- an intake of the harvest before (2024, E-0003: its lines editable) with its degree's analysis line.
insert into tbbdgcartillistavendimiafinca (idcartillista, vendimia, idfinca, tipovariedad, maximo)
values ('C005-01', 2025, '00500000-0000-0000-0000-0000000000f1', 0, 20000) on conflict do nothing;
insert into tbbdgentrada (identrada, nentrada, vendimia, fecha, hora, idproveedorfra, idproveedor, idvariedad, bruto, tara, neto, declarado, idanalisis)
values (900520, 'E-0003', 2024, date '2024-09-25', timestamp '2024-09-25 11:00', 'A4PROV', 'A4PROV', 'B005TEM', 6000, 4000, 2000, 2000, 'B005ENT') on conflict do nothing;
insert into tbbdgentradaanalisis (idlinea, identrada, idanalisis, idvariable, valor, orden) values (900521, 900520, 'B005ENT', 'B005GRA', '12', 1) on conflict do nothing;
