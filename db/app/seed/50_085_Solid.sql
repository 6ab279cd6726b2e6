-- 085 Solid: a few equivalences (element types: enumSLDTipoElementoXML).
INSERT INTO tbsldequivalencias (id, tipoelementoxml, solidfield, expertisfield, solidfieldattr, expertisfieldattr) VALUES
 ('85000000-0000-0000-0000-000000000001', 0, 'PartNumber', 'IDArticulo', NULL, NULL),
 ('85000000-0000-0000-0000-000000000002', 0, 'Description', 'DescArticulo', NULL, NULL),
 ('85000000-0000-0000-0000-000000000003', 1, 'Quantity', 'Cantidad', NULL, NULL);
