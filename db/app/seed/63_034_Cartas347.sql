-- 034 GeneracionFicheros: the 347 model MNTOGENCARTAS347 opens on, and an address for the 347
-- customer of 104 (TES347), so its letter can be mailed.
INSERT INTO tbficherosmodelo (idmodelo, descmodelo, periododeclaracion, tiposalida, escribirenlinea, anual, iddelfila, iddelcol, idcaltexto)
VALUES ('347', 'Declaración anual de operaciones con terceros', 0, 1, false, true, 0, 0, 0) ON CONFLICT DO NOTHING;
UPDATE tbmaestrocliente SET email = 'cliente347@empresa.local' WHERE idcliente = 'TES347';
