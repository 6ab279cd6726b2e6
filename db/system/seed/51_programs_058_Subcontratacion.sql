-- 058 Subcontratacion: an operation's follow-up (SEGSUB, Seguimiento) is opened by the work order
-- screen's operations (Abrir Seguimiento) with its order and operation; it stays a program, out of
-- sight in the menu.
UPDATE xmenuitemprogram SET hide = true WHERE programid = md5('xprogram:SEGSUB')::uuid;
