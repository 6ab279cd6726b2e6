-- 107 GD / 033 GDProgramas: a document type with its entity line and a property, and a document
-- (a draft on a local path) linked to the section PRD. GDRepoType 0 keeps the repository on the
-- file system (DocumentRepository.FileSystem).
INSERT INTO tbparametro (idparametro, descparametro, valor) VALUES
    ('GDRepoType', 'Repositorio de la gestión documental (0 ficheros, 1 Azure)', '0');
INSERT INTO tbdcmtipodocumento (idtipodocumento, desctipodocuemnto, urlorigen, urldestino) VALUES
    (1, 'Planos', NULL, NULL),
    (2, 'Contratos', NULL, NULL);
INSERT INTO tbdcmtipodocumentolinea (idtipodocumentolinea, idtipodocumento, entidad, campo1) VALUES
    (1, 1, 'Seccion', 'IDSeccion');
INSERT INTO tbdcmtipodocumentolineapred (idtipodocumento, entidad, predeterminado, nomdoc1) VALUES
    (1, 'Seccion', true, 'DescSeccion');
INSERT INTO tbdcmpropiedad (idpropiedad, descpropiedad, idtipodocumento, url) VALUES
    (1, 'Revisión', 1, 1);
INSERT INTO tbdcmpropiedadvalor (idpropiedadvalor, idpropiedad, valor) VALUES
    (1, 1, 'A'), (2, 1, 'B');
INSERT INTO tbdcmmaestrodocumento (iddocumento, ndocumento, descdocumento, titulo, idtipodocumento, url, estado,
                                   fechaalta, fechadocumento) VALUES
    (1, 'DOC1', 'Plano de la nave de producción', 'DOC1', 1, 'planos\nave.pdf', 0, DATE '2024-01-15', DATE '2024-01-15');
INSERT INTO tbdcmdocumentoentidad (iddocentidad, iddocumento, entidad, campo1, valor1) VALUES
    (1, 1, 'Seccion', 'IDSeccion', 'PRD');
INSERT INTO tbdcmdocumentopropiedadvalor (iddocumento, idpropiedad, valor) VALUES
    (1, 1, 'A');
