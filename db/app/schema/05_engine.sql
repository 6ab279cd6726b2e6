-- Tables of the application database that the engine itself uses.

-- Marked records of a grid, kept for a process on the server (090 Global.CreateCheckDataTable,
-- 089 AdminData.SaveServerChecks copies them in, SqlAdminData.DeleteServerChecks removes them;
-- business SQL joins them by IdEnlace, e.g. xNumericCheck.IdEnlace = tbPago.IDPago): one row per
-- marked record of the process, with up to ten marked quantities. Numeric keys go to
-- xNumericCheck, the others to xTextCheck.
CREATE TABLE "xNumericCheck" (
    "IdProcess" uuid NOT NULL,
    "IdEnlace" double precision NOT NULL,
    "CantidadMarca1" double precision,
    "CantidadMarca2" double precision,
    "CantidadMarca3" double precision,
    "CantidadMarca4" double precision,
    "CantidadMarca5" double precision,
    "CantidadMarca6" double precision,
    "CantidadMarca7" double precision,
    "CantidadMarca8" double precision,
    "CantidadMarca9" double precision,
    "CantidadMarca10" double precision,
    PRIMARY KEY ("IdProcess", "IdEnlace")
);

CREATE TABLE "xTextCheck" (
    "IdProcess" uuid NOT NULL,
    "IdEnlace" varchar NOT NULL,
    "CantidadMarca1" double precision,
    "CantidadMarca2" double precision,
    "CantidadMarca3" double precision,
    "CantidadMarca4" double precision,
    "CantidadMarca5" double precision,
    "CantidadMarca6" double precision,
    "CantidadMarca7" double precision,
    "CantidadMarca8" double precision,
    "CantidadMarca9" double precision,
    "CantidadMarca10" double precision,
    PRIMARY KEY ("IdProcess", "IdEnlace")
);
