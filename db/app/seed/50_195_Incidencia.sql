INSERT INTO tbmaestrogrupoincidencia (idgrupoincidencia, descgrupoincidencia) VALUES ('MAQ', 'Máquina'), ('PER', 'Personal');
INSERT INTO tbmaestroincidencia (idincidencia, descincidencia, idgrupoincidencia, parada, mantenimiento, imputarcoste)
VALUES ('AVERIA', 'Avería de máquina', 'MAQ', true, true, true), ('AUSEN', 'Ausencia del operario', 'PER', false, false, false);
UPDATE tbmaestroincidencia SET ausencia = true, afectahombre = true WHERE idincidencia = 'AUSEN';
