-- 139 VisorInmuebles: the property viewer frmVisual (plans with their areas, the assets' tree),
-- under Obras > Inmuebles.
SELECT standin.seed_program('Obras', 'Inmuebles', 'VISORINMUEBLES', 'Visor de inmuebles',
                            'Expertis.Application.ERP.VisorInmuebles',
                            'Cyrinex.Expertis.Application.ERP.VisorInmuebles.frmVisual');
