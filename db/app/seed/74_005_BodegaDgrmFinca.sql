-- 005 Bodega: the vineyards' diagram of La Loma (F005-1 with its plot F005-2 drawn inside it) and the
-- Viña del Cerro (F008-1); the grape's probable degree (B005GRD, coloured from green at 10 to red at 14)
-- read on La Loma on 5 and 20 September 2026 and on the Cerro on 2 September; the owner of the own
-- vineyards (PROPFINCA).
INSERT INTO tbparametro (idparametro, descparametro, valor) VALUES ('PROPFINCA', 'Propietario de las fincas propias', 'B005PROV') ON CONFLICT DO NOTHING;
INSERT INTO tbbdggraficofinca (idgrafico, descgrafico, graficoxml) VALUES
    ('00500000-0000-0000-0000-0000000000d9', 'Fincas de La Loma y El Cerro', '<Grafo><Shapes><Shape><Locked>false</Locked><Key>00500000-0000-0000-0000-0000000000f1</Key><Layer>0</Layer><PathData><Points><PointF><X>20</X><Y>20</Y></PointF><PointF><X>220</X><Y>20</Y></PointF><PointF><X>220</X><Y>220</Y></PointF><PointF><X>20</X><Y>220</Y></PointF></Points><Types>AAEBgQ==</Types></PathData></Shape><Shape><Locked>false</Locked><Key>00500000-0000-0000-0000-0000000000f2</Key><Layer>1</Layer><PathData><Points><PointF><X>40</X><Y>40</Y></PointF><PointF><X>120</X><Y>40</Y></PointF><PointF><X>120</X><Y>120</Y></PointF><PointF><X>40</X><Y>120</Y></PointF></Points><Types>AAEBgQ==</Types></PathData></Shape><Shape><Locked>false</Locked><Key>00800000-0000-0000-0000-0000000000f1</Key><Layer>0</Layer><PathData><Points><PointF><X>260</X><Y>20</Y></PointF><PointF><X>400</X><Y>20</Y></PointF><PointF><X>400</X><Y>160</Y></PointF><PointF><X>260</X><Y>160</Y></PointF></Points><Types>AAEBgQ==</Types></PathData></Shape></Shapes></Grafo>')
ON CONFLICT DO NOTHING;
INSERT INTO tbbdgvariable (idvariable, descvariable, abreviatura, tipovariable, udmedida, lista, maximo, minimo, colorminimo, colormaximo)
VALUES ('B005GRD', 'Grado probable', 'GP', 0, 'º', false, 14, 10, -16744448, -65536) ON CONFLICT DO NOTHING;
INSERT INTO tbBdgFincaVariable (IDFinca, IDVariable, Fecha, Valor, ValorNumerico) VALUES
    ('00500000-0000-0000-0000-0000000000f1', 'B005GRD', '2026-09-05', '12', 12),
    ('00500000-0000-0000-0000-0000000000f1', 'B005GRD', '2026-09-20', '13.5', 13.5),
    ('00800000-0000-0000-0000-0000000000f1', 'B005GRD', '2026-09-02', '11', 11)
ON CONFLICT DO NOTHING;
