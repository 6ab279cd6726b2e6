-- 085 Solid's integration: the equivalences of a Solid file's characteristics (a Property element's
-- Name and Description), the items' characteristic values (its Name and Value) and the items'
-- documents (a Document element's File and Title).
INSERT INTO tbsldequivalencias (id, tipoelementoxml, solidfield, expertisfield, solidfieldattr, expertisfieldattr) VALUES
 ('85000000-0000-0000-0000-000000000004', 2, 'Property', NULL, 'Name;Description', 'IDCaracteristica;DescCaracteristica'),
 ('85000000-0000-0000-0000-000000000005', 3, 'Property', NULL, 'Name;Value', 'IDCaracteristica;Valor'),
 ('85000000-0000-0000-0000-000000000006', 4, 'Document', NULL, 'File;Title', 'URL;DescDocumento');
