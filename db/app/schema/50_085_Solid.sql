-- 085 Solid: the equivalences between the fields of a Solid (CAD) XML file and the program's
-- (128 MntoSldEquivalencias keeps them).
CREATE TABLE "tbSldEquivalencias" (
    "ID" uuid NOT NULL,
    "TipoElementoXML" integer,
    "SolidField" varchar(100),
    "ExpertisField" varchar(100),
    "SolidFieldAttr" varchar(255),
    "ExpertisFieldAttr" varchar(255),
    PRIMARY KEY ("ID")
);
