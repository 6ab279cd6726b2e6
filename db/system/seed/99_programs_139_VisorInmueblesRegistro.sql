-- 139 frmVisual: the buildings its "Inmueble" search lists (no business class, as an inherited entity: only searched).
SELECT standin.seed_entity('InmuebleCabecera', 'vFrmVisualInmueble', '', NULL, 'DescInmueble', '{IDInmueble}', '{NInmueble,DescInmueble}');
