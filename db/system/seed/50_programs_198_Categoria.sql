-- 198 Categoria: the screen MntoCategoria, under Maestros > Recursos humanos. Its entities
-- Categoria, Hora and HoraCategoria are seeded by 50_programs_075_Mnto.sql.
SELECT standin.seed_program('Maestros', 'Recursos humanos', 'MCATEGORIA', 'Categorías', 'Expertis.Application.ERP.Categoria',
                            'Cyrinex.Expertis.Application.ERP.Categoria.MntoCategoria');
