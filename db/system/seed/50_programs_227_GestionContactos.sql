-- 227 GestionContactos: the contact persons' master (070 CRM's PersonaContacto), under Ventas > CRM.
SELECT standin.seed_entity('PersonaContacto', 'tbMaestroPersonaContacto', 'Cyrinex.Expertis.Business.CRM.PersonaContacto',
                           'Expertis.Business.CRM', 'Nombre', '{IDPersonaContacto}', '{Nombre,Apellidos,IDClienteActual}');
SELECT standin.seed_program('Ventas', 'CRM', 'GESTCONTACTOS', 'Gestión de Contactos', 'Expertis.Application.ERP.GestionContactos',
                            'Cyrinex.Expertis.Application.ERP.GestionContactos.MntoGestionContactos');
-- The offers' contacts its "Ofertas" tab lists (078 Obra).
SELECT standin.seed_entity('ObraPresupContactos', 'tbObraPresupContactos', 'Cyrinex.Expertis.Business.Obra.ObraPresupContactos',
                           'Expertis.Business.Obra', NULL, '{IDPersona}', '{IDPresup,Nombre}');
