-- 220 Rules: the rules the program asks for (Rules.enumRules, AccessKey.Manager).
INSERT INTO tbrules (idrule, descrule, allow) VALUES
 (1, 'Merma de materiales', false),
 (2, 'Merma de operaciones', false),
 (3, 'Tipo de operación', false),
 (4, 'Cantidad a expedir', false),
 (5, 'Cantidad recepcionada', true),
 (6, 'Responsable (superar límites de recepción)', true);
-- Cantidad recepcionada: the administrators may change it.
INSERT INTO tbrulesrestriction (idrulerestriction, idrule, idgroup) VALUES
 (22001, 5, '90000000-0000-0000-0000-000000000001');
-- Responsable: only the administrators go over the receipt limits.
INSERT INTO tbrulesrestriction (idrulerestriction, idrule, idgroup) VALUES
 (22002, 6, '90000000-0000-0000-0000-000000000001');
