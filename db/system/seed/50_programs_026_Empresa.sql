-- 026 Empresa: the company screens under Empresa > CRM (companies, their questionnaire, queries),
-- Empresa > Maestros CRM (the masters of companies and activities, campaigns, salespeople) and
-- Empresa > Recursos (resources, their plan and their bookings); the entities they add and the
-- enumerations their boxes list.
SELECT standin.seed_entity('CNAE', 'tbMaestroCNAE', 'Cyrinex.Expertis.Business.Negocio.CNAE', 'Expertis.Business.Negocio',
                           'DescCNAE', '{IDCNAE}', '{DescCNAE}');
SELECT standin.seed_entity('Cargo', 'tbMaestroCargo', 'Cyrinex.Expertis.Business.Negocio.Cargo', 'Expertis.Business.Negocio',
                           'DescCargo', '{IDCargo}', '{DescCargo}');
SELECT standin.seed_entity('Departamento', 'tbMaestroDepartamento', 'Cyrinex.Expertis.Business.Negocio.Departamento',
                           'Expertis.Business.Negocio', 'DescDepartamento', '{IDDepartamento}', '{DescDepartamento}');
SELECT standin.seed_entity('CRMIncidencia', 'tbMaestroCRMIncidencia', 'Cyrinex.Expertis.Business.CRM.CRMIncidencia',
                           'Expertis.Business.CRM', 'DescCRMIncidencia', '{IDCRMIncidencia}', '{DescCRMIncidencia,IDClasificacion}');
SELECT standin.seed_entity('FiltroCISuperior', 'tbFiltroCISuperior', 'Cyrinex.Expertis.Business.CRM.FiltroCISuperior',
                           'Expertis.Business.CRM', 'DescFiltro', '{IDFiltro}', '{DescFiltro}');
SELECT standin.seed_entity('FiltroCIGeneral', 'tbFiltroCIGeneral', 'Cyrinex.Expertis.Business.CRM.FiltroCIGeneral',
                           'Expertis.Business.CRM', 'Valor', '{IDFiltro,Campo}', '{Valor}');
SELECT standin.seed_entity('Correos', 'tbMaestroCorreos', 'Cyrinex.Expertis.Business.General.Correos', 'Expertis.Business.General',
                           'Correo', '{IDCorreo}', '{Entidad,Correo,SmtpServer}');

-- Companies.
SELECT standin.seed_program('Empresa', 'CRM', 'MNTEMPRESA', 'Empresas', 'Expertis.Application.ERP.Empresa',
                            'Cyrinex.Expertis.Application.ERP.Empresa.MntoEmpresa');
SELECT standin.seed_program('Empresa', 'CRM', 'EMPCUESTION', 'Cuestionario de Empresas', 'Expertis.Application.ERP.Empresa',
                            'Cyrinex.Expertis.Application.ERP.Empresa.MntoEmpresa');
SELECT standin.seed_program('Empresa', 'CRM', 'CIEMPRESAS', 'Consulta de Empresas', 'Expertis.Application.ERP.Empresa',
                            'Cyrinex.Expertis.Application.ERP.Empresa.CIEmpresas');
SELECT standin.seed_program('Empresa', 'CRM', 'CIEMPAVANZADAS', 'Consulta avanzada de Empresas', 'Expertis.Application.ERP.Empresa',
                            'Cyrinex.Expertis.Application.ERP.Empresa.CIEmpresasAvanzadas');
SELECT standin.seed_program('Empresa', 'CRM', 'CIENCUESTAS', 'Consulta de Encuestas', 'Expertis.Application.ERP.Empresa',
                            'Cyrinex.Expertis.Application.ERP.Empresa.CIEncuestas');
SELECT standin.seed_program('Empresa', 'CRM', 'CIINCIDENCIAS', 'Consulta de Incidencias', 'Expertis.Application.ERP.Empresa',
                            'Cyrinex.Expertis.Application.ERP.Empresa.CIIncidencias');
SELECT standin.seed_program('Empresa', 'CRM', 'CIINFOMAILINGS', 'Consulta de Mailings', 'Expertis.Application.ERP.Empresa',
                            'Cyrinex.Expertis.Application.ERP.Empresa.CIInfoMailings');
SELECT standin.seed_program('Empresa', 'CRM', 'CIVISITAS', 'Consulta de Visitas', 'Expertis.Application.ERP.Empresa',
                            'Cyrinex.Expertis.Application.ERP.Empresa.CIVisitasEmpresa');
SELECT standin.seed_program('Empresa', 'CRM', 'CIPREVISIONES', 'Previsiones de Venta', 'Expertis.Application.ERP.Empresa',
                            'Cyrinex.Expertis.Application.ERP.Empresa.CIEmpresaPrevisiones');
SELECT standin.seed_program('Empresa', 'CRM', 'CICRMOBJETIVOS', 'Objetivos de Vendedores', 'Expertis.Application.ERP.Empresa',
                            'Cyrinex.Expertis.Application.ERP.Empresa.CIObjetivosVendedor');

-- Masters of the companies and activities, campaigns, salespeople.
SELECT standin.seed_program('Empresa', 'Maestros CRM', 'CNAE', 'CNAE', 'Expertis.Application.ERP.Empresa',
                            'Cyrinex.Expertis.Application.ERP.Empresa.MntoCNAE');
SELECT standin.seed_program('Empresa', 'Maestros CRM', 'CARGO', 'Cargos', 'Expertis.Application.ERP.Empresa',
                            'Cyrinex.Expertis.Application.ERP.Empresa.MntoCargo');
SELECT standin.seed_program('Empresa', 'Maestros CRM', 'CATEGORIAEMPRESA', 'Categorías de Empresa', 'Expertis.Application.ERP.Empresa',
                            'Cyrinex.Expertis.Application.ERP.Empresa.MntoCategoriaEmpresa');
SELECT standin.seed_program('Empresa', 'Maestros CRM', 'CUESTION', 'Cuestiones', 'Expertis.Application.ERP.Empresa',
                            'Cyrinex.Expertis.Application.ERP.Empresa.MntoCuestion');
SELECT standin.seed_program('Empresa', 'Maestros CRM', 'TIPOACTIVIDAD', 'Tipos de Actividad', 'Expertis.Application.ERP.Empresa',
                            'Cyrinex.Expertis.Application.ERP.Empresa.MntoTipoActividad');
SELECT standin.seed_program('Empresa', 'Maestros CRM', 'SITUACIONACTIVIDAD', 'Situaciones de Actividad', 'Expertis.Application.ERP.Empresa',
                            'Cyrinex.Expertis.Application.ERP.Empresa.MntoSituacionActividad');
SELECT standin.seed_program('Empresa', 'Maestros CRM', 'CAMPANA', 'Campañas', 'Expertis.Application.ERP.Empresa',
                            'Cyrinex.Expertis.Application.ERP.Empresa.MntoCampana');
UPDATE xprogram SET imagen = 'Campana.ico' WHERE alias = 'CAMPANA';
SELECT standin.seed_program('Empresa', 'Maestros CRM', 'VENDEDOR', 'Vendedores CRM', 'Expertis.Application.ERP.Empresa',
                            'Cyrinex.Expertis.Application.ERP.Empresa.MntoVendedor');
SELECT standin.seed_program('Empresa', 'Maestros CRM', 'VENDEDORTPV', 'Vendedores TPV', 'Expertis.Application.ERP.Empresa',
                            'Cyrinex.Expertis.Application.ERP.Empresa.MntoVendedor');

-- Resources.
SELECT standin.seed_program('Empresa', 'Recursos', 'RECURSO', 'Recursos', 'Expertis.Application.ERP.Empresa',
                            'Cyrinex.Expertis.Application.ERP.Empresa.MntoRecurso');
SELECT standin.seed_program('Empresa', 'Recursos', 'DGRMRECURSOS', 'Plano de Recursos', 'Expertis.Application.ERP.Empresa',
                            'Cyrinex.Expertis.Application.ERP.Empresa.DgrmRecursos');
SELECT standin.seed_program('Empresa', 'Recursos', 'CIGESTIONRECURSOS', 'Gestión de Recursos', 'Expertis.Application.ERP.Empresa',
                            'Cyrinex.Expertis.Application.ERP.Empresa.CIGestionRecursos');

-- The boxes' enumerations: the advanced query's AND/OR (enumOperandos), the surveys' operators
-- (enumOperadores), the questions' long text type (enumprtTipoParametro, beside 162's), the
-- opportunities' state groups (enumCRMEstadosVenta, tbCRMEstadoVenta.Grupo) and the kinds of
-- tax document (enumTipoDocIdent).
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('enumOperandos', 'Y', 0), ('enumOperandos', 'O', 1),
       ('enumOperadores', 'Igual', 0), ('enumOperadores', 'Distinto', 1), ('enumOperadores', 'Mayor', 2),
       ('enumOperadores', 'Menor', 3), ('enumOperadores', 'MayorIgual', 4), ('enumOperadores', 'MenorIgual', 5),
       ('enumOperadores', 'Contiene', 6), ('enumOperadores', 'NoConetiene', 7),
       ('enumprtTipoParametro', 'Memo', 7),
       ('enumCRMEstadosVenta', 'Prospeccion', 0), ('enumCRMEstadosVenta', 'Oferta', 1),
       ('enumCRMEstadosVenta', 'Ganada', 2), ('enumCRMEstadosVenta', 'Perdida', 3),
       ('enumTipoDocIdent', 'NIF', 1), ('enumTipoDocIdent', 'NIFOperadorIntra', 2), ('enumTipoDocIdent', 'Pasaporte', 3),
       ('enumTipoDocIdent', 'DocOficialPais', 4), ('enumTipoDocIdent', 'CertificiadoResiFiscal', 5),
       ('enumTipoDocIdent', 'OtroDoc', 6)
ON CONFLICT DO NOTHING;
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
SELECT e.nombenum, e.nombmiembro, 'a0000000-0000-0000-0000-000000000001', t.texto
  FROM (VALUES ('enumOperandos', 'Y', 'Y'), ('enumOperandos', 'O', 'O'),
               ('enumOperadores', 'Igual', '='), ('enumOperadores', 'Distinto', '<>'), ('enumOperadores', 'Mayor', '>'),
               ('enumOperadores', 'Menor', '<'), ('enumOperadores', 'MayorIgual', '>='), ('enumOperadores', 'MenorIgual', '<='),
               ('enumOperadores', 'Contiene', 'Contiene'), ('enumOperadores', 'NoConetiene', 'No contiene'),
               ('enumprtTipoParametro', 'Memo', 'Texto largo'),
               ('enumCRMEstadosVenta', 'Prospeccion', 'Prospección'), ('enumCRMEstadosVenta', 'Oferta', 'Oferta'),
               ('enumCRMEstadosVenta', 'Ganada', 'Ganada'), ('enumCRMEstadosVenta', 'Perdida', 'Perdida'),
               ('enumTipoDocIdent', 'NIF', 'NIF'), ('enumTipoDocIdent', 'NIFOperadorIntra', 'NIF Operador Intracomunitario'),
               ('enumTipoDocIdent', 'Pasaporte', 'Pasaporte'), ('enumTipoDocIdent', 'DocOficialPais', 'Documento oficial del país'),
               ('enumTipoDocIdent', 'CertificiadoResiFiscal', 'Certificado de residencia fiscal'),
               ('enumTipoDocIdent', 'OtroDoc', 'Otro documento'))
       AS t (nombenum, nombmiembro, texto)
  JOIN xenumerate e ON e.nombenum = t.nombenum AND e.nombmiembro = t.nombmiembro
ON CONFLICT DO NOTHING;

-- The salesperson calendars (their Outlook synchronisation is 133 GlobalActionsOffice's).
SELECT standin.seed_program('Empresa', 'CRM', 'CALVEND', 'Calendario de Vendedores', 'Expertis.Application.ERP.Empresa',
                            'Cyrinex.Expertis.Application.ERP.Empresa.CICalendarioVendedor');
SELECT standin.seed_program('Empresa', 'CRM', 'CICALCITASVENDEDOR', 'Calendario de Citas', 'Expertis.Application.ERP.Empresa',
                            'Cyrinex.Expertis.Application.ERP.Empresa.CICalendarioCitasVendedor');
