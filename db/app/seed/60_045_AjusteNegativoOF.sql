-- 045 OrdenFabricacion: the adjustments are the movement types chosen by hand, the positive one an
-- input (EAJ) and the negative one an output (SAJ): those the negative adjustment of a work order offers.
UPDATE tbmaestrotipomovimiento SET manual = true, clasemovimiento = 0 WHERE idtipomovimiento = 7;
UPDATE tbmaestrotipomovimiento SET manual = true, clasemovimiento = 1 WHERE idtipomovimiento = 8;
-- The winery's management (BODEGAS), off: with it on, the work order screen offers the adjustment.
INSERT INTO tbparametro (idparametro, descparametro, valor) VALUES ('BODEGAS', 'Gestión de Bodegas', 'N')
ON CONFLICT (idparametro) DO NOTHING;
