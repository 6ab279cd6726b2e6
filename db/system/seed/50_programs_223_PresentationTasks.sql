-- 223 Tools.PresentationTasks: the presentation program (FrmMain: a loop of images, videos, web
-- pages, slide shows and the day's appointments, configured in PresentationTasks.Config) under
-- Empresa > Herramientas.
SELECT standin.seed_program('Empresa', 'Herramientas', 'PRESENTACIONES', 'Tareas de Presentación', 'Expertis.Tools.PresentationTasks',
                            'Cyrinex.Expertis.Tools.PresentationTasks.FrmMain');
