-- A VAT type's tax code in the Facturae invoice (061 MntoTipoIva, tbMaestroTipoIva.CodigoFacturae, written
-- as the TaxTypeCode of two digits, 072): no .NET enum; Facturae's codes of the taxes a VAT type stands for.
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('enumCodFacturaeIVA', 'IVA', 1), ('enumCodFacturaeIVA', 'IPSI', 2), ('enumCodFacturaeIVA', 'IGIC', 3),
       ('enumCodFacturaeIVA', 'Otro', 5), ('enumCodFacturaeIVA', 'REIVA', 17), ('enumCodFacturaeIVA', 'REIGIC', 18),
       ('enumCodFacturaeIVA', 'REIPSI', 19)
ON CONFLICT DO NOTHING;
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
SELECT e.nombenum, e.nombmiembro, 'a0000000-0000-0000-0000-000000000001', t.texto
  FROM (VALUES ('enumCodFacturaeIVA', 'IVA', 'IVA'), ('enumCodFacturaeIVA', 'IPSI', 'IPSI (Ceuta y Melilla)'),
               ('enumCodFacturaeIVA', 'IGIC', 'IGIC (Canarias)'), ('enumCodFacturaeIVA', 'Otro', 'Otro'),
               ('enumCodFacturaeIVA', 'REIVA', 'Recargo de equivalencia del IVA'),
               ('enumCodFacturaeIVA', 'REIGIC', 'Recargo de equivalencia del IGIC'),
               ('enumCodFacturaeIVA', 'REIPSI', 'Recargo de equivalencia del IPSI'))
       AS t (nombenum, nombmiembro, texto)
  JOIN xenumerate e ON e.nombenum = t.nombenum AND e.nombmiembro = t.nombmiembro
ON CONFLICT DO NOTHING;
