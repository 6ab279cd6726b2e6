-- 017: the desk's legs by its width (C17ANCHO), a table that gives the legs' characteristic.
INSERT INTO tbcfgtablacabecera (idtabla, desctabla, idcaracteristica1) VALUES ('C17TPATAS', 'Patas según el ancho', 'C17ANCHO') ON CONFLICT DO NOTHING;
INSERT INTO tbcfgtablacaracteristica (idtabla, idcaracteristica, desccaracteristica) VALUES ('C17TPATAS', 'C17ANCHO', 'Ancho') ON CONFLICT DO NOTHING;
