-- 220 Rules: rules (permissions) and the groups each one allows or denies; 144 MntoRules keeps them.
CREATE TABLE "tbRules" (
    "IDRule" integer NOT NULL,
    "DescRule" varchar(100),
    "Allow" boolean NOT NULL DEFAULT false,
    PRIMARY KEY ("IDRule")
);

CREATE TABLE "tbRulesRestriction" (
    "IDRuleRestriction" integer NOT NULL,
    "IDRule" integer NOT NULL,
    "IDGroup" uuid NOT NULL,
    PRIMARY KEY ("IDRuleRestriction")
);

-- Rules.TienePermisos: a rule's groups with the rule's Allow.
CREATE VIEW "vNegRulesRestrictions" AS
SELECT rr."IDRuleRestriction", rr."IDRule", rr."IDGroup", r."Allow"
FROM "tbRulesRestriction" rr
INNER JOIN "tbRules" r ON r."IDRule" = rr."IDRule";
