-- 004 Articulos: the copy, implosion and substitution of routes and structures, beside the item screens.
SELECT standin.seed_program('Maestros', 'Artículos', 'COPIARUTESTRUC', 'Copia de Rutas y Estructuras', 'Expertis.Application.ERP.Articulos',
                            'Cyrinex.Expertis.Application.ERP.Articulos.MntoCopiaRutaEstructura');
