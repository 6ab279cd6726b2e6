-- 023 Diario: the entry editor (MASINUE, AsientoNuevo) is opened by the journal's actions with the
-- year and the kind of entry they edit; it stays a program, out of sight in the menu.
UPDATE xmenuitemprogram SET hide = true WHERE programid = md5('xprogram:MASINUE')::uuid;
