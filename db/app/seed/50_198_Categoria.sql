-- 198 Categoria: two hour types and a category with a price of each.
INSERT INTO tbmaestrohora (idhora, deschora) VALUES ('HN', 'Hora normal'), ('HE', 'Hora extra')
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocategoria (idcategoria, desccategoria, texto) VALUES ('AUX', 'Auxiliar', 'Aux.')
ON CONFLICT DO NOTHING;
INSERT INTO tbhoracategoria (idcategoria, idhora, fechadesde, preciohoraa, precioventaa)
VALUES ('AUX', 'HN', '2020-01-01', 15, 25), ('AUX', 'HE', '2020-01-01', 20, 33)
ON CONFLICT DO NOTHING;
