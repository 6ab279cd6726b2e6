-- 005 Bodega (064 BdgGeneral, OPG): the lot and deposit marked for each material line of a work
-- order (CISituacionFabrica's LoteOrigenMarca / UbicacionOrigenMarca), written by
-- BdgGeneral.ActualizarLotesOF and read by BdgGeneral.DatosOfParaOperacion, which takes the
-- operation's origin wines from them. The order's own lot and deposit are tbOrdenFabricacion's
-- Lote and IDUbicacion.
ALTER TABLE "tbOrdenEstructura" ADD COLUMN IF NOT EXISTS "Lote" varchar(25);
ALTER TABLE "tbOrdenEstructura" ADD COLUMN IF NOT EXISTS "Ubicacion" varchar(25);
