-- Entities of the shared dialogs and controls of CommonClasses whose tables are in
-- db/app/schema/32_commonclasses_dialogs.sql: the photos of records (EntidadFoto, read and saved
-- by CtrlImage) and the customer addresses (ClienteDireccion, created by frmAddDireccion and
-- offered by the address searches of frmSelectDaa).
SELECT standin.seed_entity('EntidadFoto', 'tbEntidadFoto', 'Cyrinex.Expertis.Business.General.EntidadFoto',
                           'Expertis.Business.General', NULL, '{IDEntidadFoto}', '{Entidad,Clave,Predeterminado}');
SELECT standin.seed_entity('ClienteDireccion', 'tbClienteDireccion', 'Cyrinex.Expertis.Business.Negocio.ClienteDireccion',
                           'Expertis.Business.Negocio', 'RazonSocial', '{IDDireccion}',
                           '{IDCliente,RazonSocial,Direccion,CodPostal,Poblacion,Provincia,IDPais,Envio,Factura,Giro}');
