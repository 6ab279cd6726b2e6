-- 139 VisorInmuebles: assets of two articles of a type of their own, one article in a family and
-- subfamily, the other in a family only, so the viewer's tree shows both branches.
INSERT INTO tbmaestrotipoarticulo (idtipo, desctipo) VALUES ('V139T', 'Maquinaria de obra') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrofamilia (idtipo, idfamilia, descfamilia) VALUES ('V139T', 'V139F', 'Elevación') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrosubfamilia (idtipo, idfamilia, idsubfamilia, descsubfamilia)
VALUES ('V139T', 'V139F', 'V139S', 'Grúas') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, idtipo, idfamilia, idsubfamilia, activo)
VALUES ('V139-GRUA', 'Grúa torre', 'V139T', 'V139F', 'V139S', true),
       ('V139-PLAT', 'Plataforma elevadora', 'V139T', 'V139F', NULL, true)
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroactivo (idactivo, descactivo, idarticulo, nserie)
VALUES ('V139-A1', 'Grúa torre 1', 'V139-GRUA', 'GT-001'),
       ('V139-A2', 'Plataforma 1', 'V139-PLAT', 'PL-001')
ON CONFLICT DO NOTHING;
