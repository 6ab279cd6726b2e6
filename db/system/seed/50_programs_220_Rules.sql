-- 220 Rules and its screen 144 MntoRules, under Utilidades > Reglas.
SELECT standin.seed_entity('Rules', 'tbRules', 'Cyrinex.Expertis.Business.Rules.Rules',
                           'Expertis.Business.Rules', 'DescRule', '{IDRule}', '{DescRule}');
SELECT standin.seed_entity('RulesRestriction', 'tbRulesRestriction', 'Cyrinex.Expertis.Business.Rules.RulesRestriction',
                           'Expertis.Business.Rules', NULL, '{IDRuleRestriction}', '{IDRule,IDGroup}');
SELECT standin.seed_program('Utilidades', 'Reglas', 'RULES', 'Reglas', 'Expertis.Application.ERP.Rules',
                            'Cyrinex.Expertis.Application.ERP.Rules.MntoRules');
