-- 016 MntoTiposCliente (MTIPOCLIENTE): a client type's reason of no insurance, which its grid offers
-- from the reasons (tbMaestroMotivoNoAsegurado, entity MotivoNoAsegurado).
ALTER TABLE "tbMaestroTipoCliente" ADD COLUMN IF NOT EXISTS "IDMotivoNoAsegurado" varchar(10);
