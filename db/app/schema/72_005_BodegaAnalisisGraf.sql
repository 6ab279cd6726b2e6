-- 005 Bodega: the vineyards' analyses (BdgFincaAnalisis, BDGANFIN): an analysis made on a vineyard on a
-- day (064 BdgFincaAnalisis, numbered from its counter) and the values of its variables, kept in 116's
-- tbBdgFincaVariable (064 BdgFincaVariable), listed with each variable's kind, unit and allowed range.
CREATE TABLE IF NOT EXISTS "tbBdgFincaAnalisis" (
    "IDFinca" uuid NOT NULL,
    "Fecha" timestamp NOT NULL,
    "IDAnalisis" varchar(10) NOT NULL,
    "NFincaAnalisis" varchar(25),
    "IdContador" varchar(10),
    "CodigoFossUva" varchar(25),
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDFinca", "Fecha", "IDAnalisis")
);
CREATE OR REPLACE VIEW "frmBdgFincaVariable" AS
SELECT fv."IDFinca", fv."IDVariable", fv."Fecha", fv."IDAnalisis", fv."Valor", fv."ValorNumerico", fv."Orden",
       v."DescVariable", v."TipoVariable", v."UdMedida", v."Lista", v."Abreviatura", v."Maximo", v."Minimo"
FROM "tbBdgFincaVariable" fv LEFT JOIN "tbBdgVariable" v ON v."IDVariable" = fv."IDVariable";
