-- 070 CRM: the entities of the CRM business part (companies, their contacts, categories,
-- questionnaire, incidents, activities, opportunities and the masters they name), whose tables
-- are in db/app/schema/50_070_CRM.sql, and those it needs of Negocio and General (contact persons
-- of customers and suppliers, towns by postal code).
SELECT standin.seed_entity('Empresa', 'tbMaestroEmpresa', 'Cyrinex.Expertis.Business.CRM.Empresa', 'Expertis.Business.CRM', 'DescEmpresa', '{IDEmpresa}', '{DescEmpresa,RazonSocial,CifCliente,Poblacion}');
SELECT standin.seed_entity('EmpresaPersona', 'tbEmpresaPersona', 'Cyrinex.Expertis.Business.CRM.EmpresaPersona', 'Expertis.Business.CRM', 'Nombre', '{IDPersona}', '{IDEmpresa,Nombre,Apellido1,Email}');
SELECT standin.seed_entity('CategoriaEmpresa', 'tbMaestroCategoriaEmpresa', 'Cyrinex.Expertis.Business.CRM.CategoriaEmpresa', 'Expertis.Business.CRM', 'DescCategoriaEmpresa', '{IDCategoriaEmpresa}', '{DescCategoriaEmpresa,Entidad}');
SELECT standin.seed_entity('EmpresaCategoria', 'tbEmpresaCategoria', 'Cyrinex.Expertis.Business.CRM.EmpresaCategoria', 'Expertis.Business.CRM', 'Valor', '{IDEmpresa,IDCategoriaEmpresa}', '{Valor}');
SELECT standin.seed_entity('Cuestion', 'tbMaestroCuestion', 'Cyrinex.Expertis.Business.CRM.Cuestion', 'Expertis.Business.CRM', 'DescCuestion', '{IDCuestion}', '{DescCuestion,TipoCuestion}');
SELECT standin.seed_entity('CuestionGrupo', 'tbCuestionGrupo', 'Cyrinex.Expertis.Business.CRM.CuestionGrupo', 'Expertis.Business.CRM', 'DescGrupo', '{IDGrupo}', '{DescGrupo}');
SELECT standin.seed_entity('CuestionSubGrupo', 'tbCuestionSubGrupo', 'Cyrinex.Expertis.Business.CRM.CuestionSubGrupo', 'Expertis.Business.CRM', 'DescSubgrupo', '{IDGrupo,IDSubGrupo}', '{DescSubgrupo}');
SELECT standin.seed_entity('EmpresaCuestion', 'tbEmpresaCuestion', 'Cyrinex.Expertis.Business.CRM.EmpresaCuestion', 'Expertis.Business.CRM', 'Valor', '{IDEmpresa,IDCuestion}', '{Valor}');
SELECT standin.seed_entity('CRMIncidenciaClasificacion', 'tbCRMIncidenciaClasificacion', 'Cyrinex.Expertis.Business.CRM.CRMIncidenciaClasificacion', 'Expertis.Business.CRM', 'DescClasificacion', '{IDClasificacion}', '{DescClasificacion}');
SELECT standin.seed_entity('EmpresaIncidencia', 'tbEmpresaIncidencia', 'Cyrinex.Expertis.Business.CRM.EmpresaIncidencia', 'Expertis.Business.CRM', NULL, '{IDEmpresaIncidencia}', '{IDEmpresa,FechaRegistro,Estado}');
SELECT standin.seed_entity('Campana', 'tbMaestroCampaña', 'Cyrinex.Expertis.Business.CRM.Campana', 'Expertis.Business.CRM', 'DescCampaña', '{IDCampaña}', '{DescCampaña,FechaInicio,FechaFin}');
SELECT standin.seed_entity('CampanaActividad', 'tbCampañaActividad', 'Cyrinex.Expertis.Business.CRM.CampanaActividad', 'Expertis.Business.CRM', NULL, '{IDCampañaActividad}', '{IDCampaña,IDTipoActividad,IDOperario}');
SELECT standin.seed_entity('Producto', 'tbMaestroProducto', 'Cyrinex.Expertis.Business.CRM.Producto', 'Expertis.Business.CRM', 'DescProducto', '{IDProducto}', '{DescProducto}');
SELECT standin.seed_entity('TipoActividad', 'tbMaestroTipoActividad', 'Cyrinex.Expertis.Business.CRM.TipoActividad', 'Expertis.Business.CRM', 'DescTipoActividad', '{IDTipoActividad}', '{DescTipoActividad}');
SELECT standin.seed_entity('SituacionActividad', 'tbMaestroSituacionActividad', 'Cyrinex.Expertis.Business.CRM.SituacionActividad', 'Expertis.Business.CRM', 'DescSituacionActividad', '{IDSituacionActividad}', '{DescSituacionActividad}');
SELECT standin.seed_entity('CRMEstadoVenta', 'tbCRMEstadoVenta', 'Cyrinex.Expertis.Business.CRM.CRMEstadoVenta', 'Expertis.Business.CRM', 'DescEstadoVenta', '{IDEstadoVenta}', '{DescEstadoVenta,Grupo}');
SELECT standin.seed_entity('CRMMotivoPerdida', 'tbCRMMotivoPerdida', 'Cyrinex.Expertis.Business.CRM.CRMMotivoPerdida', 'Expertis.Business.CRM', 'DescMotivoPerdida', '{IDMotivoPerdida}', '{DescMotivoPerdida}');
SELECT standin.seed_entity('Facturacion', 'tbMaestroFacturacion', 'Cyrinex.Expertis.Business.CRM.Facturacion', 'Expertis.Business.CRM', 'DescFacturacion', '{IDFacturacion}', '{DescFacturacion}');
SELECT standin.seed_entity('NumEmpleado', 'tbMaestroNumEmpleado', 'Cyrinex.Expertis.Business.CRM.NumEmpleado', 'Expertis.Business.CRM', 'DescNumEmpleado', '{IDNumEmpleado}', '{DescNumEmpleado}');
SELECT standin.seed_entity('Recurso', 'tbMaestroRecurso', 'Cyrinex.Expertis.Business.CRM.Recurso', 'Expertis.Business.CRM', 'DescRecurso', '{IDRecurso}', '{DescRecurso}');
SELECT standin.seed_entity('EmpresaGraficoRecurso', 'tbEmpresaGraficoRecurso', 'Cyrinex.Expertis.Business.CRM.EmpresaGraficoRecurso', 'Expertis.Business.CRM', 'DescGrafico', '{IDGrafico}', '{DescGrafico}');
SELECT standin.seed_entity('EmpresaResponsable', 'tbMaestroEmpresaResponsable', 'Cyrinex.Expertis.Business.CRM.EmpresaResponsable', 'Expertis.Business.CRM', NULL, '{IDEmpresa,IDOperario}', '{}');
SELECT standin.seed_entity('CRMOperarioObjetivo', 'tbCRMOperarioObjetivo', 'Cyrinex.Expertis.Business.CRM.CRMOperarioObjetivo', 'Expertis.Business.CRM', NULL, '{IDOperario,Fecha}', '{ImporteObjetivo}');
SELECT standin.seed_entity('EmpresaActividad', 'tbEmpresaActividad', 'Cyrinex.Expertis.Business.CRM.EmpresaActividad', 'Expertis.Business.CRM', 'Texto', '{IDActividad}', '{IDEmpresa,Fecha,IDTipoActividad,IDOperario}');
SELECT standin.seed_entity('EmpresaActividadCorreo', 'tbEmpresaActividadCorreo', 'Cyrinex.Expertis.Business.CRM.EmpresaActividadCorreo', 'Expertis.Business.CRM', 'Asunto', '{IDCorreo}', '{Email,Asunto,FechaEnvio}');
SELECT standin.seed_entity('EmpresaRecursoActividad', 'tbEmpresaActividadRecurso', 'Cyrinex.Expertis.Business.CRM.EmpresaRecursoActividad', 'Expertis.Business.CRM', NULL, '{IDActividadRecurso}', '{IDActividad,IDRecurso}');
SELECT standin.seed_entity('EmpresaOportunidad', 'tbEmpresaOportunidad', 'Cyrinex.Expertis.Business.CRM.EmpresaOportunidad', 'Expertis.Business.CRM', NULL, '{IDOportunidad}', '{IDEmpresa,IDEstadoVenta,Importe}');
SELECT standin.seed_entity('ClientePersonaContacto', 'tbClientePersonaContacto', 'Cyrinex.Expertis.Business.Negocio.ClientePersonaContacto', 'Expertis.Business.Negocio', 'Nombre', '{IDPersonaContacto}', '{IDCliente,Nombre,Email}');
SELECT standin.seed_entity('ProveedorPersonaContacto', 'tbProveedorPersonaContacto', 'Cyrinex.Expertis.Business.Negocio.ProveedorPersonaContacto', 'Expertis.Business.Negocio', 'Nombre', '{IDPersonaContacto}', '{IDProveedor,Nombre,Email}');
SELECT standin.seed_entity('Poblacion', 'tbMaestroPoblacion', 'Cyrinex.Expertis.Business.General.Poblacion', 'Expertis.Business.General', 'DescPoblacion', '{CodPostal,DescPoblacion}', '{Provincia,IDPais}');
