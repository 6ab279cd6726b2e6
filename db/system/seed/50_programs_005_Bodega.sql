-- 005 Bodega: the winery's screens joined so far, under Bodega > Maestros and Bodega > Vendimia,
-- their entities (064 Expertis.Business.Bodega) and the enumerations their grids list.
SELECT standin.seed_entity('BdgVendimia', 'tbBdgVendimia', 'Cyrinex.Expertis.Business.Bodega.BdgVendimia', 'Expertis.Business.Bodega', NULL, '{Vendimia}', '{RdtoxHaT,RdtoxHaB}');
SELECT standin.seed_entity('BdgVendimiaVto', 'tbBdgVendimiaVto', 'Cyrinex.Expertis.Business.Bodega.BdgVendimiaVto', 'Expertis.Business.Bodega', 'DescVto', '{IDVendimiaVto}', '{Vendimia,DescVto}');
SELECT standin.seed_entity('BdgEspecie', 'tbBdgEspecie', 'Cyrinex.Expertis.Business.BodegaCuadernoCampo.BdgEspecie', 'Expertis.Business.Bodega', 'DescEspecie', '{IDEspecie}', '{DescEspecie}');
SELECT standin.seed_entity('BdgVariedad', 'tbBdgVariedad', 'Cyrinex.Expertis.Business.Bodega.BdgVariedad', 'Expertis.Business.Bodega', 'DescVariedad', '{IDVariedad}', '{DescVariedad}');
SELECT standin.seed_entity('BdgTipoVinedo', 'tbBdgTipoViñedo', 'Cyrinex.Expertis.Business.Bodega.BdgTipoVinedo', 'Expertis.Business.Bodega', 'DescTipoViñedo', '{IDTipoViñedo}', '{DescTipoViñedo}');
SELECT standin.seed_entity('BdgMarco', 'tbBdgMarco', 'Cyrinex.Expertis.Business.Bodega.BdgMarco', 'Expertis.Business.Bodega', 'DescMarco', '{IDMarco}', '{DescMarco}');
SELECT standin.seed_entity('BdgMadera', 'tbBdgMadera', 'Cyrinex.Expertis.Business.Bodega.BdgMadera', 'Expertis.Business.Bodega', 'DescMadera', '{IDMadera}', '{DescMadera}');
SELECT standin.seed_entity('BdgTostado', 'tbBdgTostado', 'Cyrinex.Expertis.Business.Bodega.BdgTostado', 'Expertis.Business.Bodega', 'DescTostado', '{IDTostado}', '{DescTostado}');
SELECT standin.seed_entity('BdgColorVino', 'tbBdgColorVino', 'Cyrinex.Expertis.Business.Bodega.BdgColorVino', 'Expertis.Business.Bodega', 'DescColorVino', '{IDColorVino}', '{DescColorVino}');
SELECT standin.seed_entity('BdgCategoriaVino', 'tbBdgCategoriaVino', 'Cyrinex.Expertis.Business.Bodega.BdgCategoriaVino', 'Expertis.Business.Bodega', 'DescCategoriaVino', '{IDCategoriaVino}', '{DescCategoriaVino}');
SELECT standin.seed_entity('BdgGrupo', 'tbBdgGrupo', 'Cyrinex.Expertis.Business.Bodega.BdgGrupo', 'Expertis.Business.Bodega', 'DescGrupo', '{IDGrupo}', '{DescGrupo}');
SELECT standin.seed_entity('BdgTarifa', 'tbBdgTarifa', 'Cyrinex.Expertis.Business.Bodega.BdgTarifa', 'Expertis.Business.Bodega', 'DescTarifa', '{IDTarifa}', '{DescTarifa}');

SELECT standin.seed_program('Bodega', 'Maestros', 'BDGVARIEDAD', 'Variedades', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgVariedad');
SELECT standin.seed_program('Bodega', 'Maestros', 'BDGTIPOVINEDO', 'Tipos de Viñedo', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgTipoVinedo');
SELECT standin.seed_program('Bodega', 'Maestros', 'BDGMARCO', 'Marcos de Plantación', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgMarco');
SELECT standin.seed_program('Bodega', 'Maestros', 'BDGMADERA', 'Maderas', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgMadera');
SELECT standin.seed_program('Bodega', 'Maestros', 'BDGTOSTADO', 'Tostados', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgTostado');
SELECT standin.seed_program('Bodega', 'Maestros', 'BDGCOLORVINO', 'Colores de Vino', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgMntoColorVino');
SELECT standin.seed_program('Bodega', 'Maestros', 'BDGCATEGORIAVINO', 'Categorías de Vino', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgMntoCategoriaVino');
SELECT standin.seed_program('Bodega', 'Vendimia', 'BDGGRUPO', 'Grupos de Cosecheros', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgGrupo');
SELECT standin.seed_program('Bodega', 'Vendimia', 'BDGVENDIMIA', 'Vendimias', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgVendimia');

INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('BdgTipoVariedad', 'Tinta', 0), ('BdgTipoVariedad', 'Blanca', 1),
       ('BdgTipoVto', 'Uva', 0), ('BdgTipoVto', 'Jugo', 1)
ON CONFLICT DO NOTHING;

-- The operation types (BdgTipoOperacion) and what they name.
SELECT standin.seed_entity('BdgTipoOperacion', 'tbBdgTipoOperacion', 'Cyrinex.Expertis.Business.Bodega.BdgTipoOperacion', 'Expertis.Business.Bodega', 'DescTipoOperacion', '{IDTipoOperacion}', '{DescTipoOperacion}');
SELECT standin.seed_entity('BdgTipoOperacionMaterial', 'tbBdgTipoOperacionMaterial', 'Cyrinex.Expertis.Business.Bodega.BdgTipoOperacionMaterial', 'Expertis.Business.Bodega', NULL, '{IDTipoOperacion,IDArticulo}', '{Cantidad}');
SELECT standin.seed_entity('BdgTipoOperacionCentro', 'tbBdgTipoOperacionCentro', 'Cyrinex.Expertis.Business.Bodega.BdgTipoOperacionCentro', 'Expertis.Business.Bodega', NULL, '{IDTipoOperacion,IDCentro}', '{Tiempo}');
SELECT standin.seed_entity('BdgTipoOperacionMod', 'tbBdgTipoOperacionMod', 'Cyrinex.Expertis.Business.Bodega.BdgTipoOperacionMod', 'Expertis.Business.Bodega', NULL, '{IDTipoOperacion,IDOperario}', '{Tiempo}');
SELECT standin.seed_entity('BdgTipoOperacionVarios', 'tbBdgTipoOperacionVarios', 'Cyrinex.Expertis.Business.Bodega.BdgTipoOperacionVarios', 'Expertis.Business.Bodega', NULL, '{IDTipoOperacion,IDVarios}', '{Cantidad}');
SELECT standin.seed_entity('BdgTipoOperacionRepartoCoste', 'tbBdgTipoOperacionRepartoCoste', 'Cyrinex.Expertis.Business.Bodega.BdgTipoOperacionRepartoCoste', 'Expertis.Business.Bodega', NULL, '{IDRepartoCoste}', '{IDTipoOperacion,Porcentaje}');
SELECT standin.seed_entity('BdgAnalisis', 'tbBdgAnalisis', 'Cyrinex.Expertis.Business.Bodega.BdgAnalisis', 'Expertis.Business.Bodega', 'DescAnalisis', '{IDAnalisis}', '{DescAnalisis}');
SELECT standin.seed_entity('BdgEstadoVino', 'tbBdgEstadoVino', 'Cyrinex.Expertis.Business.Bodega.BdgEstadoVino', 'Expertis.Business.Bodega', 'DescEstadoVino', '{IDEstadoVino}', '{DescEstadoVino}');
SELECT standin.seed_entity('BdgClasificacionTipoOp', 'tbBdgClasificacionTipoOp', 'Cyrinex.Expertis.Business.Bodega.BdgClasificacionTipoOp', 'Expertis.Business.Bodega', 'DescClasificacion', '{IdClasificacion}', '{DescClasificacion}');
SELECT standin.seed_program('Bodega', 'Maestros', 'BDGTIPOOPERACION', 'Tipos de Operación', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgTipoOperacion');
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('TipoMovimiento', 'SinMovimiento', 0), ('TipoMovimiento', 'SinOrigen', 1), ('TipoMovimiento', 'SinDestino', 2),
       ('TipoMovimiento', 'Ambos', 3), ('TipoMovimiento', 'DesplazamientoVino', 4), ('TipoMovimiento', 'CambioArticulo', 5),
       ('TipoMovimiento', 'Nacimiento', 6), ('TipoMovimiento', 'Compra', 7), ('TipoMovimiento', 'Varios', 8),
       ('TipoMovimiento', 'RecepcionProd', 9), ('TipoMovimiento', 'Traslado', 10), ('TipoMovimiento', 'OrdenAlmacen', 11),
       ('TipoDeposito', 'Deposito', 0), ('TipoDeposito', 'Barrica', 1), ('TipoDeposito', 'Jaulon', 2), ('TipoDeposito', 'Botellero', 3)
ON CONFLICT DO NOTHING;

-- Wine states, transport, picking and shrinkage kinds, bottling formats, containers and packagings.
SELECT standin.seed_entity('BdgTransporte', 'tbBdgTransporte', 'Cyrinex.Expertis.Business.Bodega.BdgTransporte', 'Expertis.Business.Bodega', 'DescTransporte', '{IDTransporte}', '{DescTransporte,Matricula}');
SELECT standin.seed_entity('BdgTipoRecogida', 'tbBdgMaestroTipoRecogida', 'Cyrinex.Expertis.Business.Bodega.BdgTipoRecogida', 'Expertis.Business.Bodega', 'DescTipoRecogida', '{IDTipoRecogida}', '{DescTipoRecogida}');
SELECT standin.seed_entity('BdgTipoMermaVino', 'tbBdgTipoMermaVino', 'Cyrinex.Expertis.Business.Bodega.BdgTipoMermaVino', 'Expertis.Business.Bodega', 'DescTipoMermaVino', '{IDTipoMermaVino}', '{DescTipoMermaVino}');
SELECT standin.seed_entity('BdgFormato', 'tbBdgFormato', 'Cyrinex.Expertis.Business.Bodega.BdgFormato', 'Expertis.Business.Bodega', 'DescFormato', '{IDFormato}', '{DescFormato}');
SELECT standin.seed_entity('BdgFormatoEnvase', 'tbBdgFormatoEnvase', 'Cyrinex.Expertis.Business.Bodega.BdgFormatoEnvase', 'Expertis.Business.Bodega', 'DescFormatoEnvase', '{IDFormatoEnvase}', '{DescFormatoEnvase}');
SELECT standin.seed_entity('BdgFormatoEmbalaje', 'tbBdgFormatoEmbalaje', 'Cyrinex.Expertis.Business.Bodega.BdgFormatoEmbalaje', 'Expertis.Business.Bodega', 'DescFormatoEmbalaje', '{IDFormatoEmbalaje}', '{DescFormatoEmbalaje}');
SELECT standin.seed_entity('BdgTipoEnvase', 'tbBdgTipoEnvase', 'Cyrinex.Expertis.Business.Bodega.BdgTipoEnvase', 'Expertis.Business.Bodega', 'DescTipoEnvase', '{IDTipoEnvase}', '{DescTipoEnvase}');
SELECT standin.seed_entity('BdgTipoEmbalaje', 'tbBdgTipoEmbalaje', 'Cyrinex.Expertis.Business.Bodega.BdgTipoEmbalaje', 'Expertis.Business.Bodega', 'DescTipoEmbalaje', '{IDTipoEmbalaje}', '{DescTipoEmbalaje}');
SELECT standin.seed_program('Bodega', 'Maestros', 'BDGESTADOVINO', 'Estados del Vino', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgEstadoVino');
SELECT standin.seed_program('Bodega', 'Maestros', 'BDGTIPOMERMAVINO', 'Tipos de Merma', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgMntoTipoMermaVino');
SELECT standin.seed_program('Bodega', 'Maestros', 'BDGFORMATO', 'Formatos', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgMntoFormato');
SELECT standin.seed_program('Bodega', 'Maestros', 'BDGFORMATOENVASE', 'Formatos de Envase', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgMntoFormatoEnvase');
SELECT standin.seed_program('Bodega', 'Maestros', 'BDGFORMATOEMBALAJE', 'Formatos de Embalaje', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgMntoFormatoEmbalaje');
SELECT standin.seed_program('Bodega', 'Maestros', 'BDGTIPOENVASE', 'Tipos de Envase', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgMntoTipoEnvase');
SELECT standin.seed_program('Bodega', 'Maestros', 'BDGTIPOEMBALAJE', 'Tipos de Embalaje', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgMntoTipoEmbalaje');
SELECT standin.seed_program('Bodega', 'Vendimia', 'BDGTRANSPORTE', 'Transportes', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgTransporte');
SELECT standin.seed_program('Bodega', 'Vendimia', 'BDGTIPORECOGIDA', 'Tipos de Recogida', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgTipoRecogidaVendimia');
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('BdgTipoTransporte', 'Transportista', 0), ('BdgTipoTransporte', 'Tractor', 1), ('BdgTipoTransporte', 'Remolque', 2)
ON CONFLICT DO NOTHING;

-- Municipalities, varieties' clones and barrel structures.
SELECT standin.seed_entity('BdgMunicipio', 'tbBdgMunicipio', 'Cyrinex.Expertis.Business.Bodega.BdgMunicipio', 'Expertis.Business.Bodega', 'DescMunicipio', '{IDMunicipio}', '{DescMunicipio}');
SELECT standin.seed_entity('BdgClonVariedad', 'tbBdgClonVariedad', 'Cyrinex.Expertis.Business.Bodega.BdgClonVariedad', 'Expertis.Business.Bodega', 'DescClonVariedad', '{IDClonVariedad}', '{DescClonVariedad}');
SELECT standin.seed_entity('BdgEstructuraBarrica', 'tbBdgEstructuraBarrica', 'Cyrinex.Expertis.Business.Bodega.BdgEstructuraBarrica', 'Expertis.Business.Bodega', 'DescEstructura', '{IDEstructura}', '{DescEstructura}');
SELECT standin.seed_program('Bodega', 'Vendimia', 'BDGMUNICIPIO', 'Municipios', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgMunicipio');
SELECT standin.seed_program('Bodega', 'Maestros', 'BDGCLONVARIEDAD', 'Clones de Variedades', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgClonesVariedades');
SELECT standin.seed_program('Bodega', 'Maestros', 'BDGESTRUCTURABARRICA', 'Estructuras de Barricas', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgEstructuraBarrica');

-- The vineyards' farms and who works them, and the field work targets.
SELECT standin.seed_entity('BdgExplotacionFinca', 'tbBdgExplotacionFinca', 'Cyrinex.Expertis.Business.Bodega.BdgExplotacionFinca', 'Expertis.Business.Bodega', 'DescExplotacionFinca', '{IDExplotacionFinca}', '{DescExplotacionFinca}');
SELECT standin.seed_entity('BdgExplotadorFincas', 'tbBdgExplotadorFincas', 'Cyrinex.Expertis.Business.Bodega.BdgExplotadorFincas', 'Expertis.Business.Bodega', 'DescExplotadorFincas', '{IDExplotadorFincas}', '{DescExplotadorFincas}');
SELECT standin.seed_entity('BdgObjetivosCampo', 'tbBdgObjetivosCampo', 'Cyrinex.Expertis.Business.Bodega.BdgObjetivosCampo', 'Expertis.Business.Bodega', 'DescObjetivoCampo', '{IDObjetivoCampo}', '{DescObjetivoCampo}');
SELECT standin.seed_program('Bodega', 'Campo', 'BDGEXPLOTACIONFINCA', 'Explotaciones', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgExplotacionFinca');
SELECT standin.seed_program('Bodega', 'Campo', 'BDGEXPLOTADORFINCA', 'Explotadores de Fincas', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgExplotadorFinca');
SELECT standin.seed_program('Bodega', 'Campo', 'BDGOBJETIVOSCAMPO', 'Objetivos de Campo', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgMntoObjetivosCampo');

-- The barrels and their origins.
SELECT standin.seed_entity('BdgBarrica', 'tbBdgBarrica', 'Cyrinex.Expertis.Business.Bodega.BdgBarrica', 'Expertis.Business.Bodega', 'DescBarrica', '{IDBarrica}', '{DescBarrica}');
SELECT standin.seed_entity('BdgOrigenBarrica', 'tbBdgOrigenBarrica', 'Cyrinex.Expertis.Business.Bodega.BdgOrigenBarrica', 'Expertis.Business.Bodega', 'DescOrigen', '{IDOrigen}', '{DescOrigen}');
SELECT standin.seed_program('Bodega', 'Maestros', 'BDGBARRICA', 'Barricas', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgBarrica');

-- The vintages (064's entity BdgAnada).
SELECT standin.seed_program('Bodega', 'Maestros', 'BDGANADA', 'Añadas', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgMntoAnada');

-- The analysis variables (116's entity BdgVariable) and their list values.
SELECT standin.seed_entity('BdgVariableValor', 'tbBdgVariableValor', 'Cyrinex.Expertis.Business.Bodega.BdgVariableValor', 'Expertis.Business.Bodega', 'Valor', '{IDVariableValor}', '{IDVariable,Valor}');
SELECT standin.seed_program('Bodega', 'Maestros', 'BDGVAR', 'Variables de Análisis', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgVariable');
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('BdgTipoVariable', 'PorValor', 0), ('BdgTipoVariable', 'PorTexto', 1)
ON CONFLICT DO NOTHING;

-- The analyses with the variables they measure and the material analysed (008's entity).
SELECT standin.seed_entity('BdgAnalisisVariable', 'tbBdgAnalisisVariable', 'Cyrinex.Expertis.Business.Bodega.BdgAnalisisVariable', 'Expertis.Business.Bodega', NULL, '{IDAnalisis,IDVariable}', '{Orden}');
SELECT standin.seed_entity('BdgMaterialAnalizado', 'tbBdgMaestroMaterialAnalizado', 'Cyrinex.Expertis.Business.BodegaCuadernoCampo.BdgMaterialAnalizado', 'Expertis.Business.Bodega', 'DescMaterialAnalizado', '{IDMaterialAnalizado}', '{DescMaterialAnalizado}');
SELECT standin.seed_program('Bodega', 'Maestros', 'BDGANALISIS', 'Análisis', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgAnalisis');
