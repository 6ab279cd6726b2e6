-- 009/010: the statistical headings of the combined nomenclature (entity PartidaEstadistica): what
-- BdgMntoArticuloModelo's "Asignar Partida Estadística" (frmSeleccionarPartidaEstadistica) gives an
-- item (tbMaestroArticulo.IDPartidaEstadistica), and the NC code (CodigoNC) the SILICIE entries are
-- filtered and declared by (BDGSILASIENTO's advCodigoNC, BdgSilicieAsientoDetalle).
CREATE TABLE IF NOT EXISTS "tbMaestroPartidaEstadistica" (
    "IDPartidaEstadistica" varchar(25) NOT NULL PRIMARY KEY,
    "DescPartidaEstadistica" varchar(300),
    "CodigoNC" varchar(25),
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50)
);
