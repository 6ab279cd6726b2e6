-- 010 Bodega SILICIE: the ledger's entry detail (CIBdgSilicieAsiento, "Ver detalle": BdgSilicieAsientoDetalle.GoToRecord):
-- the entry with its sending state (EstadoEnvio: a sent entry is shown locked).
CREATE OR REPLACE VIEW "vBdgCtrlSilicieAsientoDetalle" AS
    SELECT a.*, fsilicieestadoenvioasiento(a."IDAsiento") AS "EstadoEnvio"
      FROM "tbBdgSilicieAsiento" a;
