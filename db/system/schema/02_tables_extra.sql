-- System tables that no data object of 090 describes but that the engine's procedures use.

-- Open sessions (AdminData.UpdateAppState -> SetAppState/DeleteAppState, SessionManager -> GetAppState).
CREATE TABLE "xAppState" (
    "IdSession" uuid NOT NULL PRIMARY KEY,
    "ProductId" uuid,
    "UserName" varchar,
    "UserID" uuid,
    "Machine" varchar,
    "IDBaseDatos" uuid,
    "LoginDate" timestamp,
    "LanguajeId" uuid,
    "IdGrupo" uuid,
    "IdEnterprise" uuid,
    "IDMenu" uuid,
    "ApplicationName" varchar
);
