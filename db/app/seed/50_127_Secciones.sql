INSERT INTO tbmaestroseccion (idseccion, descseccion) VALUES ('PRD', 'Producción'), ('ADM', 'Administración');
