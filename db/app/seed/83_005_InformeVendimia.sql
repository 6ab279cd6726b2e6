-- 005 BdgMntoInformeVendimia: a harvest report on the priced sales note, grapes sold to a winemaker.
INSERT INTO tbbdgmaestroinformevendimia (idinformevendimia, descinformevendimia, informe, anexovendimia, destino)
VALUES ('B005UVA', 'Uva vendida a vinificador', 'AV', 0, 2) ON CONFLICT DO NOTHING;
