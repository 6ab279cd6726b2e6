-- 033 GDProgramas: the document management screens, under Utilidades > Gestión documental.
SELECT standin.seed_program('Utilidades', 'Gestión documental', 'GDDOCU', 'Documentos', 'Expertis.Application.ERP.GDProgramas',
                            'Cyrinex.Expertis.Application.ERP.GDProgramas.MntoDocumentos');
SELECT standin.seed_program('Utilidades', 'Gestión documental', 'GDTIPODOC', 'Tipos de documento', 'Expertis.Application.ERP.GDProgramas',
                            'Cyrinex.Expertis.Application.ERP.GDProgramas.MntoTipoDocumento');
SELECT standin.seed_program('Utilidades', 'Gestión documental', 'GDPROP', 'Propiedades de documento', 'Expertis.Application.ERP.GDProgramas',
                            'Cyrinex.Expertis.Application.ERP.GDProgramas.MntoPropiedad');
SELECT standin.seed_program('Utilidades', 'Gestión documental', 'GDCIDOC', 'Consulta de documentos', 'Expertis.Application.ERP.GDProgramas',
                            'Cyrinex.Expertis.Application.ERP.GDProgramas.CIDocumentos');
SELECT standin.seed_program('Utilidades', 'Gestión documental', 'GDSEARCH', 'Búsqueda de documentos', 'Expertis.Application.ERP.GDProgramas',
                            'Cyrinex.Expertis.Application.ERP.GDProgramas.CISearchDocu');
SELECT standin.seed_program('Utilidades', 'Gestión documental', 'GDIMPAUTO', 'Alta automática de documentos', 'Expertis.Application.ERP.GDProgramas',
                            'Cyrinex.Expertis.Application.ERP.GDProgramas.CIGDImpAuto');
