-- 002 AlbaranVenta, the note's address search: customer V002CLI has a shipping address and an
-- invoicing-only one (the shipping search offers the first only).
INSERT INTO tbclientedireccion (iddireccion, idcliente, razonsocial, direccion, codpostal, poblacion, provincia, envio, factura, giro,
                                predeterminadaenvio, predeterminadafactura, predeterminadagiro)
VALUES (990027, 'V002CLI', 'Suministros Alameda', 'Calle del Almacén 3', '28001', 'Madrid', 'Madrid', true, false, false, true, false, false),
       (990028, 'V002CLI', 'Suministros Alameda', 'Calle de la Administración 8', '28002', 'Madrid', 'Madrid', false, true, false, false, true, false)
ON CONFLICT DO NOTHING;
