-- 072 Ficheros: the file parameters (one row), the Mercantile Registry's accounts model (RM,
-- XML: its root and the declarant's NIF and name read from the parameters) and a flat file model
-- (TXT01: one fixed-width line with the declarant's NIF, name and an amount).
INSERT INTO tbficherosparametros (idparametro, nifdeclarante, razonsocialdeclarante, telefonocontacto, nifrepresentante, tipomoneda, encodingxmlrm)
VALUES (1, 'B12345678', 'Empresa Demostración SL', '910000000', 'B12345678', 'E', 'UTF-8');

INSERT INTO tbficherosmodelo (idmodelo, descmodelo, periododeclaracion, tiposalida, escribirenlinea, anual, iddelfila, iddelcol, idcaltexto)
VALUES ('RM', 'Depósito de cuentas (Registro Mercantil)', 0, 1, false, true, 0, 0, 0),
       ('TXT01', 'Fichero plano de prueba', 0, 0, false, true, 2, 0, 0);

INSERT INTO tbficherosmodelodetalle (idtipofichero, pagina, numero, posicion, longitud, tipodato, descripcion, expresion, tipo, nombrecampo, rutafichero, generarfichero, paginaactiva, paginapadre, tiposalida)
VALUES ('RM', '1', 10, 0, 0, 0, 'Nodo: DEPOSITO', NULL, 2, 'DEPOSITO', 'RegistroMercantil', true, true, '0', 1),
       ('RM', '1.1', 20, 0, 9, 0, 'NIF del declarante', '{NIFDeclarante}', 105, 'NIFDeclarante', 'RegistroMercantil', true, true, '1', 1),
       ('RM', '1.2', 30, 0, 100, 0, 'Razón social del declarante', '{RazonSocialDeclarante}', 105, 'RazonSocial', 'RegistroMercantil', true, true, '1', 1),
       ('TXT01', '1', 10, 1, 9, 0, 'NIF del declarante', '{NIFDeclarante}', 105, 'NIF', 'Ficheros', true, true, NULL, 0),
       ('TXT01', '1', 20, 10, 20, 0, 'Razón social', '{RazonSocialDeclarante}', 105, 'RazonSocial', 'Ficheros', true, true, NULL, 0),
       ('TXT01', '1', 30, 30, 10, 1, 'Importe', NULL, 105, 'Importe', 'Ficheros', true, true, NULL, 0);
