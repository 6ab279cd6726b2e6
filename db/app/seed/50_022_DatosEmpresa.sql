-- 022 DatosEmpresa: the company's row (the values 099's labels print) and some days of its
-- calendar in March 2026 with the shifts M and N of 069.
INSERT INTO tbdatosempresa (id, idempresa, descempresa, razonsocial, cif, direccion, codpostal, poblacion, provincia,
                            idpais, telefono, fax, horasoficiales)
VALUES (1, 'EMP', 'Empresa', 'Empresa, S.A.', 'A00000000', 'Calle Mayor 1', '28001', 'Madrid', 'Madrid', NULL,
        '910000000', '910000001', 1760)
ON CONFLICT DO NOTHING;
INSERT INTO tbcalendarioempresa (fecha, tipodia, idtipoturno)
VALUES ('2026-03-02', 0, 'M'), ('2026-03-03', 0, 'M'), ('2026-03-04', 0, 'N'), ('2026-03-07', 1, NULL),
       ('2026-03-08', 1, NULL)
ON CONFLICT DO NOTHING;
