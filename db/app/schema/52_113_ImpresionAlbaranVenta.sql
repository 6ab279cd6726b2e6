-- 113 ImpresionAlbaranVenta: the sales delivery notes to print and mail (MntoPrintAV). Each note
-- takes from its customer whether it is printed priced (AlbaranValorado: the AV report, else
-- AVNOVAL; a customer with none set leaves it out of both) and its number of copies, and its mail
-- address from its delivery address or else its customer. Numbered 52 so it loads after 51_016
-- (the customers' AlbaranValorado, NumeroCopiasAlbaranes and Email).
CREATE OR REPLACE VIEW "VFrmMntoPrintAV" AS
    SELECT a."IDAlbaran", a."NAlbaran", a."IDContador", a."FechaAlbaran", a."IDCliente",
           COALESCE(d."RazonSocial", c."RazonSocial", c."DescCliente") AS "RazonSocial",
           COALESCE(d."Email", c."Email") AS "Email", c."AlbaranValorado",
           COALESCE(c."NumeroCopiasAlbaranes", 1) AS "NumeroCopiasAlbaranes",
           a."IDDireccion", a."Estado", a."IDMoneda", a."ImpTotal"
      FROM "tbAlbaranVentaCabecera" a
      LEFT JOIN "tbMaestroCliente" c ON c."IDCliente" = a."IDCliente"
      LEFT JOIN "tbClienteDireccion" d ON d."IDDireccion" = a."IDDireccion";

-- The engine's printing auxiliary table (095 ReportAuxiliarTable, 089 AdminData.InsertAssistantTable
-- and sp_DeleteImpresionAuxiliar): the rows an auxiliary-table report prints (AV, AVNOVAL), one per
-- copy, by the process that wrote them and their link to the printed record (numeric or text key).
CREATE TABLE IF NOT EXISTS "xPrintingAuxiliarTable" (
    "IdProcess" uuid NOT NULL,
    "NumericLink" integer,
    "TextLink" varchar(255),
    "NumberOfCopies" integer DEFAULT 1
);
