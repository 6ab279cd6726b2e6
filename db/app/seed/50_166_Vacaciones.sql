-- 166 Vacaciones: a supplier in Bilbao with its August closing (016 seeds a customer's holidays).
INSERT INTO tbmaestroproveedor (idproveedor, descproveedor, cifproveedor, idpais, codpostal, poblacion, provincia)
VALUES ('V166PRV', 'Fundiciones del Norte', 'B16600001', 'ES', '48001', 'Bilbao', 'Bizkaia') ON CONFLICT DO NOTHING;
INSERT INTO tbproveedorvacaciones (idproveedorvacaciones, idproveedor, fechadesde, fechahasta, fechaalternativa, descripcion)
VALUES (166001, 'V166PRV', DATE '2026-08-03', DATE '2026-08-28', DATE '2026-07-31', 'Cierre de verano');
