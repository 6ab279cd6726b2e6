-- 161 Graphics: a few charts and a grid source over the seeded articles and customers, and one
-- dashboard of the commercial area (0) holding the customers' grid.
INSERT INTO tbgraficos (idgrafico, descripcion, comentario, sentencia, tiposentencia, tipografico, tipoareagrafico,
                        tiporegistro, udmedidanums, entidad, estilografico, programalias, campofiltro1, entidadfiltro1,
                        sentenciafiltro1, tipocampofiltro1, predeterminado)
VALUES (161001, 'Artículos por tipo', 'Número de artículos de cada tipo',
        'SELECT IDTipo, COUNT(*) AS Articulos FROM tbMaestroArticulo WHERE IDTipo IS NOT NULL GROUP BY IDTipo ORDER BY IDTipo',
        1, 3, NULL, 0, 1, 'Articulo', 'ThemePark', 'GRDGRAPH', 'IDTipo', NULL, 'IDTipo = @Filtro1', 1, false),
       (161002, 'Clientes por país', 'Número de clientes de cada país',
        'SELECT COALESCE(IDPais, '''') AS Pais, COUNT(*) AS Clientes FROM tbMaestroCliente GROUP BY COALESCE(IDPais, '''') ORDER BY 1',
        1, 0, 0, 0, 1, 'Cliente', 'ThemePark', NULL, NULL, NULL, NULL, NULL, false),
       (161003, 'Clientes', 'Los clientes, su código y su descripción',
        'SELECT IDCliente, DescCliente FROM tbMaestroCliente',
        1, 3, 0, 1, NULL, 'Cliente', NULL, NULL, NULL, NULL, NULL, NULL, false),
       (161004, 'Ventas por cubo', 'Importe de ventas por mes, del cubo de ventas',
        'SELECT [Measures].[Importe] ON COLUMNS, [Fecha].[Mes].Members ON ROWS FROM [Ventas]',
        0, 1, 0, 0, 1000, NULL, 'ThemePark', NULL, NULL, NULL, NULL, NULL, false);

INSERT INTO tbcuadromando (idconfig, descconfig, tipoareagrafico, cols, rows)
VALUES (161101, 'Clientes', 0, 2, 2);
INSERT INTO tbcuadromandocomponentes (idconfig, col, row, colspan, rowspan, idtipocontrol, options)
VALUES (161101, 0, 0, 2, 1, 0, '<IDGrafico>161003</IDGrafico><AreaGrafico>0</AreaGrafico><Field1>IDCliente</Field1><Field2>DescCliente</Field2><Order1>IDCliente</Order1><TypeOrder1>0</TypeOrder1>');
