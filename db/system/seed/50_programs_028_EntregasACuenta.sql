-- 028 EntregasACuenta: its dialog (frmVerErrores) is no program of the menu; the kinds of delivery on
-- account its grid shows (enumTipoEntrega, also CommonClasses' frmVerEntregasACuenta's).
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('enumTipoEntrega', 'Anticipo', 0), ('enumTipoEntrega', 'Fianza', 1), ('enumTipoEntrega', 'Retencion', 2)
ON CONFLICT DO NOTHING;
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
VALUES ('enumTipoEntrega', 'Anticipo', 'a0000000-0000-0000-0000-000000000001', 'Anticipo'),
       ('enumTipoEntrega', 'Fianza', 'a0000000-0000-0000-0000-000000000001', 'Fianza'),
       ('enumTipoEntrega', 'Retencion', 'a0000000-0000-0000-0000-000000000001', 'Retención')
ON CONFLICT DO NOTHING;
