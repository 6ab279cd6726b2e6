INSERT INTO tbmaestroconcepto (idconcepto, descconcepto) VALUES ('ALQ', 'Alquiler'), ('MAT', 'Materiales');
