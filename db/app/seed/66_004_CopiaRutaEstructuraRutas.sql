-- 004 MntoCopiaRutaEstructura: an item made by the route type R004T (51_004_ArticulosRutas.sql).
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, activo, idtiporuta) VALUES ('C4-EJE', 'Eje de mesa', true, 'R004T')
ON CONFLICT DO NOTHING;
