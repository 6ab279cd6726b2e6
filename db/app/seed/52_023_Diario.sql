-- 023 Diario: the folders the bulk reading of bank statements (MLECCSB43) takes the CSB43 files
-- from and moves them to once read (relative to the program's folder; the screen creates them).
INSERT INTO tbparametro (idparametro, descparametro, valor) VALUES
    ('CSB43ORIG', 'Carpeta de los ficheros CSB43 por leer', 'CSB43\Pendientes\'),
    ('CSB43DEST', 'Carpeta de los ficheros CSB43 leídos', 'CSB43\Procesados\')
ON CONFLICT DO NOTHING;
