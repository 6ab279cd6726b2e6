-- 037 Inmovilizado: the views of the fixed-asset analysis over the journal (tbDiarioContable,
-- created by 073's schema file, which loads after 50_037).

CREATE OR REPLACE VIEW "vInmVal11AmortizadoDiario" AS
SELECT d."IDEjercicio", d."IDCContable", d."FechaApunte" AS "Fecha", d."NAsiento", d."DescApunte",
       d."ImpDebeA", d."ImpHaberA", d."ImpHaberA" - d."ImpDebeA" AS "ImporteA", g."IDGrupoAmortiz"
  FROM "tbDiarioContable" d LEFT JOIN "tbMaestroGrupoAmortizacion" g ON g."CCFondoAmortiz" = d."IDCContable";

CREATE OR REPLACE VIEW "vInmVal21ValorElementoDiario" AS
SELECT d."IDEjercicio", d."IDCContable", d."FechaApunte", d."NAsiento", d."DescApunte",
       d."ImpDebeA", d."ImpHaberA", d."ImpDebeA" - d."ImpHaberA" AS "ImporteA"
  FROM "tbDiarioContable" d;

