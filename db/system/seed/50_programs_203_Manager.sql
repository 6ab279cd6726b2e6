-- 203 Manager, the administration console (a program of its own, not a Shell screen: it has no
-- program or menu rows). Rows of the kinds it administers that the rest of the seed leaves empty,
-- so its lists show something: a text of the dictionary with its translation, a message, an
-- action, the layout of a grid (a grid no screen has, so no screen takes it) and a machine's
-- settings (a machine name no session uses, so no login takes them).

INSERT INTO xtext (idtext, domain, text, fechacreacion)
VALUES ('20300000-0000-0000-0000-000000000001', 'Manager', 'Consola de administración', '2024-01-01');
INSERT INTO xtexttraslation (idtext, ididioma, traduccion)
VALUES ('20300000-0000-0000-0000-000000000001', 'a0000000-0000-0000-0000-000000000001', 'Consola de administración');

INSERT INTO xmessages (idmessage, ididioma, traduccion, fechacreacion)
VALUES (20301, 'a0000000-0000-0000-0000-000000000001', 'El elemento {0} no se puede borrar.', '2024-01-01');

INSERT INTO xaction (idaction, descaction, assembly, class, actionprogramtype, imagen, groupindex, orderingroup)
VALUES ('20300000-0000-0000-0000-000000000002', 'Recalcular', 'Expertis.Business.General',
        'Cyrinex.Expertis.Business.General.Recalcular', 0, NULL, 0, 0);

INSERT INTO xmanagerlayout (idlayout, idprograma, grid, layoutname, layout)
VALUES ('20300000-0000-0000-0000-000000000003', 'f0940000-0000-0000-0000-000000000001', 'grdConsola', 'Consola',
        '<?xml version="1.0" encoding="utf-16"?><GridLayout><Name>Consola</Name><GroupByBoxVisible>false</GroupByBoxVisible><GroupTotals>False</GroupTotals><GroupMode>Collapsed</GroupMode><TotalRow>False</TotalRow><FrozenColumns>0</FrozenColumns><Columns><ColumnLayout><Key>DescTipo</Key><Visible>true</Visible><Width>120</Width><AggregateFunction>None</AggregateFunction><Position>0</Position></ColumnLayout></Columns></GridLayout>');

INSERT INTO xmachine (idmaquina, descmaquina, idautentication, idusuario, idempresa, usereportservice,
                      sessionidletimeout, reportexecutionmode, usefastdata)
VALUES ('20300000-0000-0000-0000-000000000004', 'PUESTO-CONSOLA', 1, 'c0000000-0000-0000-0000-000000000001',
        'e0000000-0000-0000-0000-000000000001', 0, 0, 0, false);
