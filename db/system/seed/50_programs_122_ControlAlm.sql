-- 122 ControlAlm: a program of its own (its Sub Main opens the session), so no program or menu row;
-- the locations of the warehouses, which its count and the location searches of other screens read.
SELECT standin.seed_entity('AlmacenUbicacion', 'tbAlmacenUbicacion', 'Cyrinex.Expertis.Business.Negocio.AlmacenUbicacion', 'Expertis.Business.Negocio', 'DescUbicacion', '{IDAlmacen,IDUbicacion}', '{DescUbicacion,Predeterminada}');
