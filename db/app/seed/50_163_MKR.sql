-- 163 MKR: a category with a subcategory holding an article.
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, activo) VALUES ('C163ART', 'Lámpara de mesa', true);
INSERT INTO tbmkrmaestrocategoria (idcategoria, desccategoria, idpadre, nivel, secuencia)
VALUES ('K163', 'Iluminación', NULL, 0, 10), ('K163-1', 'Lámparas', 'K163', 1, 10);
INSERT INTO tbmkrarticulocategoria (idcategoria, idarticulo) VALUES ('K163-1', 'C163ART');
