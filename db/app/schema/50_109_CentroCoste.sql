-- 109 CentroCoste: analytic cost centres (entity CentroCosteAnalitica, 073 Financiero; screen
-- MntoCentroCoste), whose code joins up to five analytic segments, and the views its segment
-- searches list: the links between adjacent levels (073's tbAnaliticaR12..R45, tbAnaliticaNivel2..5).
CREATE TABLE "tbMaestroCentroCosteAnalitica" (
    "IDCentroCoste" varchar(25) NOT NULL PRIMARY KEY,
    "DescCentroCoste" varchar(100),
    "IDAnalitica1" varchar(10),
    "IDAnalitica2" varchar(10),
    "IDAnalitica3" varchar(10),
    "IDAnalitica4" varchar(10),
    "IDAnalitica5" varchar(10),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The segment searches of levels 2 to 5 (filtered by the segment of the level above): each link
-- with the description of its lower level.
CREATE OR REPLACE VIEW "vFrmAnaliticaR12" AS
    SELECT r."IDAnalitica1", r."IDAnalitica2", n."DescAnalitica2"
      FROM "tbAnaliticaR12" r LEFT JOIN "tbAnaliticaNivel2" n ON n."IDAnalitica2" = r."IDAnalitica2";
CREATE OR REPLACE VIEW "vFrmAnaliticaR23" AS
    SELECT r."IDAnalitica2", r."IDAnalitica3", n."DescAnalitica3"
      FROM "tbAnaliticaR23" r LEFT JOIN "tbAnaliticaNivel3" n ON n."IDAnalitica3" = r."IDAnalitica3";
CREATE OR REPLACE VIEW "vFrmAnaliticaR34" AS
    SELECT r."IDAnalitica3", r."IDAnalitica4", n."DescAnalitica4"
      FROM "tbAnaliticaR34" r LEFT JOIN "tbAnaliticaNivel4" n ON n."IDAnalitica4" = r."IDAnalitica4";
CREATE OR REPLACE VIEW "vFrmAnaliticaR45" AS
    SELECT r."IDAnalitica4", r."IDAnalitica5", n."DescAnalitica5"
      FROM "tbAnaliticaR45" r LEFT JOIN "tbAnaliticaNivel5" n ON n."IDAnalitica5" = r."IDAnalitica5";
