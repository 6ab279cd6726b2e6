-- 171 EtiRecepcion: the receipt labels of purchase delivery notes (EtiRecepcion, over 099's view
-- vfrmEtiRecepcion and label reports ET4, ET8, ETS, ET21), under Compras > Recepciones.
SELECT standin.seed_program('Compras', 'Recepciones', 'ETIRECCOMP', 'Etiquetas de Recepción de Compras', 'Expertis.Application.ERP.EtiRecepcion',
                            'Cyrinex.Expertis.Application.ERP.EtiRecepcion.EtiRecepcion');
