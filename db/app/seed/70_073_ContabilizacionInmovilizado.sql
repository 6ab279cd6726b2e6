-- 073 Financiero: the posting templates of the fixed assets' write-offs (037 MntoElemAmortizables),
-- with the accounts and entry types they post to. The fund is debited with what the element
-- depreciated, the loss with what is left, and the asset's account (its invoice lines') credited
-- with its value. The element's group gives the fund and loss accounts, its invoice lines the
-- asset's; the templates' are the fallback.
INSERT INTO tbplancontable (idejercicio, idccontable, descccontable, auxiliar)
VALUES (to_char(now(), 'YYYY'), '213000001', 'Maquinaria', true) ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrotipoapunte (idtipoapunte, desctipoapunte, sistema)
VALUES (43, 'Baja de inmovilizado', true), (44, 'Baja parcial de inmovilizado', true) ON CONFLICT DO NOTHING;
INSERT INTO tbplantillacontabilizacion (idplantilla, tipo, idmetodo, idccontable, dh, descapunte, seleccion) VALUES
    ('INM', 'BajaElemento', 'CuentaFondo', '281300001', 'D', ' Fondo', true),
    ('INM', 'BajaElemento', 'CuentaPerdidas', '671000001', 'D', ' Pérdidas', true),
    ('INM', 'BajaElemento', 'CuentaFC', '213000001', 'H', ' Inmovilizado', true),
    ('INM', 'BajaParcialElemento', 'CuentaFondoBajaParcial', '281300001', 'D', ' Fondo', true),
    ('INM', 'BajaParcialElemento', 'CuentaPerdidasBajaParcial', '671000001', 'D', ' Pérdidas', true),
    ('INM', 'BajaParcialElemento', 'CuentaFCBajaParcial', '213000001', 'H', ' Inmovilizado', true)
ON CONFLICT DO NOTHING;

-- The templates of the revaluation gains' posting (037 CIPlusvalias, PrcCrearAsientoPlusvalia): the
-- asset's account (its invoice lines' where it has them) debited with the gain, the fund credited with
-- its depreciated part (the element's group's fund for gains where it names one) and the revaluation
-- reserve with the rest.
INSERT INTO tbplancontable (idejercicio, idccontable, descccontable, auxiliar)
VALUES (to_char(now(), 'YYYY'), '111000001', 'Reservas de revalorización', true) ON CONFLICT DO NOTHING;
INSERT INTO tbplantillacontabilizacion (idplantilla, tipo, idmetodo, idccontable, dh, descapunte, seleccion) VALUES
    ('INM', 'Plusvalia', 'CuentaFC', '213000001', 'D', ' Plusvalía', true),
    ('INM', 'Plusvalia', 'CuentaFondoPlusvalia', '281300001', 'H', ' Fondo plusvalía', true),
    ('INM', 'Plusvalia', 'CuentaReserva', '111000001', 'H', ' Reserva de revalorización', true)
ON CONFLICT DO NOTHING;
