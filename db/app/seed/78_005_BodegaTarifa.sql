-- 005 BdgTarifa: a tariff by formula and the grade steps of the red grapes' one.
INSERT INTO tbbdgtarifa (idtarifa, desctarifa, tipotarifa, textoformula)
VALUES ('B005F', 'Uva por fórmula', 0, 'Grado * 0.05 + 0.1') ON CONFLICT DO NOTHING;
UPDATE tbbdgtarifa SET tipotarifa = 1, incprecio = 0.02 WHERE idtarifa = 'B005T' AND tipotarifa IS NULL;
INSERT INTO tbbdgtarifagrado (idtarifa, grado, precio)
VALUES ('B005T', 12, 0.55), ('B005T', 13, 0.6) ON CONFLICT DO NOTHING;
