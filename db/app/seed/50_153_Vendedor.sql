INSERT INTO tbmaestrovendedor (idvendedor, descvendedor) VALUES ('V01', 'Vendedor zona norte'), ('V02', 'Vendedor zona sur');
