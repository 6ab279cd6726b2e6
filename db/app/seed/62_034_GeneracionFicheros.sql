-- 034 GeneracionFicheros: the flat file model TXT01 is a declaration model of an interval of dates
-- (its declarations screen generates it for the dates chosen); a building for the 347.
UPDATE tbficherosmodelo SET declaracion = true, periododeclaracion = 3 WHERE idmodelo = 'TXT01';
INSERT INTO tbinmueblecabecera (id, idinmueble, referenciacatastral, situacion, tipovia, nombrevia, numerocasa, municipio, codigopostal)
VALUES (1, 'LOCAL1', '9872023VH5797S0001WX', 1, 'CL', 'Mayor', '1', 'Madrid', '28001');
-- The flat model's amount is a constant of the layout (TextoEstatico 102), so the model evaluates
-- whole.
UPDATE tbficherosmodelodetalle SET tipo = 102, expresion = '12345' WHERE idtipofichero = 'TXT01' AND numero = 30;
