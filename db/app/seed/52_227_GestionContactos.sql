-- 227 GestionContactos: a contact person who is now with customer C227CLI, and that customer's
-- contact row which points at her.
INSERT INTO tbmaestrocliente (idcliente, desccliente, razonsocial, cifcliente, idmoneda) VALUES ('C227CLI', 'Ferretería Central', 'Ferretería Central S.L.', 'B22700001', 'EUR');
INSERT INTO tbmaestropersonacontacto (idpersonacontacto, nombre, apellidos, poblacion, provincia, idpais, telefonopersonal,
                                      emailpersonal, sexo, idclienteactual, fechaaltacliente)
VALUES (2270001, 'Lucía', 'Serrano Gil', 'Zaragoza', 'Zaragoza', 'ES', '976000227', 'lucia@ferreteria.example', 1, 'C227CLI', DATE '2026-02-01');
INSERT INTO tbclientepersonacontacto (idpersonacontacto, idcliente, nombre, telefono1, email, predeterminada, idpersonamaestro)
VALUES (2270001, 'C227CLI', 'Lucía Serrano Gil', '976000227', 'lucia@ferreteria.example', true, 2270001);
