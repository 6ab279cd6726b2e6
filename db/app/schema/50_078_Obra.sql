-- 078 Obra (Business.Obra): projects, budgets and rentals. The projects (tbObraCabecera) with their
-- jobs (tbObraTrabajo, a tree by IDTrabajoPadre/Nivel), each job's planned lines (material, labour,
-- centres, expenses, other costs, measurements) and actual (control) lines, its certifications and
-- billing schedules and milestones; the budgets (tbObraPresupCabecera) with their jobs and lines, which a
-- project is made from; the rentals' conditions (tariffs, insurance, counter excess), calendar, print
-- list and incidents; the real-estate promotions' units and due dates; the masters they name. Amount
-- columns end in A (currency A); Prev are planned amounts, Presup budgeted, Real actual (control), Fact
-- billed; an amount with Q is for the job's whole quantity, without Q for one unit of the job. Keys of
-- lines are autonumeric values (AdminData.GetAutoNumeric). Columns are those the business code reads
-- and writes. Tables other parts may have made already (with fewer columns) are completed with ADD
-- COLUMN IF NOT EXISTS. Same conventions as 10_maestros.sql (quoted names in their own case).

-- tbCalendarioObra
CREATE TABLE IF NOT EXISTS "tbCalendarioObra" ("IDObra" integer NOT NULL, "Fecha" timestamp NOT NULL, PRIMARY KEY ("IDObra", "Fecha"));
ALTER TABLE "tbCalendarioObra" ADD COLUMN IF NOT EXISTS "TipoDia" integer;
ALTER TABLE "tbCalendarioObra" ADD COLUMN IF NOT EXISTS "Descripcion" varchar(300);
ALTER TABLE "tbCalendarioObra" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbCalendarioObra" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbCalendarioObra" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbClienteDocumImprimir
CREATE TABLE IF NOT EXISTS "tbClienteDocumImprimir" ("IDClienteDocum" integer NOT NULL, PRIMARY KEY ("IDClienteDocum"));
ALTER TABLE "tbClienteDocumImprimir" ADD COLUMN IF NOT EXISTS "IDCliente" varchar(25);
ALTER TABLE "tbClienteDocumImprimir" ADD COLUMN IF NOT EXISTS "IDTipoDocumento" varchar(25);
ALTER TABLE "tbClienteDocumImprimir" ADD COLUMN IF NOT EXISTS "NumCopias" integer;
ALTER TABLE "tbClienteDocumImprimir" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbClienteDocumImprimir" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbClienteDocumImprimir" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbHistoricoAvisoRetorno
CREATE TABLE IF NOT EXISTS "tbHistoricoAvisoRetorno" ("IDAvisoRetorno" integer NOT NULL, PRIMARY KEY ("IDAvisoRetorno"));
ALTER TABLE "tbHistoricoAvisoRetorno" ADD COLUMN IF NOT EXISTS "IDLineaAlbaran" integer;
ALTER TABLE "tbHistoricoAvisoRetorno" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbHistoricoAvisoRetorno" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbHistoricoAvisoRetorno" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbMaestroClasificacionObra
CREATE TABLE IF NOT EXISTS "tbMaestroClasificacionObra" ("IDClasificacionObra" varchar(25) NOT NULL, PRIMARY KEY ("IDClasificacionObra"));
ALTER TABLE "tbMaestroClasificacionObra" ADD COLUMN IF NOT EXISTS "DescClasificacionObra" varchar(300);
ALTER TABLE "tbMaestroClasificacionObra" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbMaestroClasificacionObra" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbMaestroClasificacionObra" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbMaestroContacto
CREATE TABLE IF NOT EXISTS "tbMaestroContacto" ("IDContacto" varchar(25) NOT NULL, PRIMARY KEY ("IDContacto"));
ALTER TABLE "tbMaestroContacto" ADD COLUMN IF NOT EXISTS "DescContacto" varchar(300);
ALTER TABLE "tbMaestroContacto" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbMaestroContacto" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbMaestroContacto" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbMaestroGasto
CREATE TABLE IF NOT EXISTS "tbMaestroGasto" ("IDGasto" varchar(25) NOT NULL, PRIMARY KEY ("IDGasto"));
ALTER TABLE "tbMaestroGasto" ADD COLUMN IF NOT EXISTS "DescGasto" varchar(300);
ALTER TABLE "tbMaestroGasto" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbMaestroGasto" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbMaestroGasto" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbMaestroIncidenciasAlquiler
CREATE TABLE IF NOT EXISTS "tbMaestroIncidenciasAlquiler" ("IDIncidenciasAlquiler" varchar(25) NOT NULL, PRIMARY KEY ("IDIncidenciasAlquiler"));
ALTER TABLE "tbMaestroIncidenciasAlquiler" ADD COLUMN IF NOT EXISTS "DescIncidenciasAlquiler" varchar(300);
ALTER TABLE "tbMaestroIncidenciasAlquiler" ADD COLUMN IF NOT EXISTS "AfectaFactura" integer;
ALTER TABLE "tbMaestroIncidenciasAlquiler" ADD COLUMN IF NOT EXISTS "PorcentajeFact" double precision;
ALTER TABLE "tbMaestroIncidenciasAlquiler" ADD COLUMN IF NOT EXISTS "Imprimible" boolean;
ALTER TABLE "tbMaestroIncidenciasAlquiler" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbMaestroIncidenciasAlquiler" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbMaestroIncidenciasAlquiler" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbMaestroTarea
CREATE TABLE IF NOT EXISTS "tbMaestroTarea" ("IDTarea" integer NOT NULL, PRIMARY KEY ("IDTarea"));
ALTER TABLE "tbMaestroTarea" ADD COLUMN IF NOT EXISTS "DescTarea" varchar(300);
ALTER TABLE "tbMaestroTarea" ADD COLUMN IF NOT EXISTS "CodTrabajo" varchar(300);
ALTER TABLE "tbMaestroTarea" ADD COLUMN IF NOT EXISTS "DescTrabajo" varchar(300);
ALTER TABLE "tbMaestroTarea" ADD COLUMN IF NOT EXISTS "FechaFin" timestamp;
ALTER TABLE "tbMaestroTarea" ADD COLUMN IF NOT EXISTS "FechaFinPrev" timestamp;
ALTER TABLE "tbMaestroTarea" ADD COLUMN IF NOT EXISTS "FechaInicio" timestamp;
ALTER TABLE "tbMaestroTarea" ADD COLUMN IF NOT EXISTS "FechaInicioPrev" timestamp;
ALTER TABLE "tbMaestroTarea" ADD COLUMN IF NOT EXISTS "IDObra" integer;
ALTER TABLE "tbMaestroTarea" ADD COLUMN IF NOT EXISTS "IDOficio" varchar(25);
ALTER TABLE "tbMaestroTarea" ADD COLUMN IF NOT EXISTS "IDOperario" varchar(25);
ALTER TABLE "tbMaestroTarea" ADD COLUMN IF NOT EXISTS "IDTareaPredefinida" integer;
ALTER TABLE "tbMaestroTarea" ADD COLUMN IF NOT EXISTS "IDTipoObra" varchar(25);
ALTER TABLE "tbMaestroTarea" ADD COLUMN IF NOT EXISTS "IDTrabajo" integer;
ALTER TABLE "tbMaestroTarea" ADD COLUMN IF NOT EXISTS "Periodo" integer;
ALTER TABLE "tbMaestroTarea" ADD COLUMN IF NOT EXISTS "TodoTipo" varchar(300);
ALTER TABLE "tbMaestroTarea" ADD COLUMN IF NOT EXISTS "Unidad" varchar(300);
ALTER TABLE "tbMaestroTarea" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbMaestroTarea" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbMaestroTarea" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbMaestroTipoTarea
CREATE TABLE IF NOT EXISTS "tbMaestroTipoTarea" ("IDTipoTarea" varchar(25) NOT NULL, PRIMARY KEY ("IDTipoTarea"));
ALTER TABLE "tbMaestroTipoTarea" ADD COLUMN IF NOT EXISTS "DescTipoTarea" varchar(300);
ALTER TABLE "tbMaestroTipoTarea" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbMaestroTipoTarea" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbMaestroTipoTarea" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraAnalitica
CREATE TABLE IF NOT EXISTS "tbObraAnalitica" ("IDObra" integer NOT NULL, "IDCentroCoste" varchar(25) NOT NULL, PRIMARY KEY ("IDObra", "IDCentroCoste"));
ALTER TABLE "tbObraAnalitica" ADD COLUMN IF NOT EXISTS "Porcentaje" double precision;
ALTER TABLE "tbObraAnalitica" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraAnalitica" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraAnalitica" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraCabecera
CREATE TABLE IF NOT EXISTS "tbObraCabecera" ("IDObra" integer NOT NULL, PRIMARY KEY ("IDObra"));
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "NObra" varchar(300);
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "TipoCertificacion" integer;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "DescObra" varchar(300);
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "IDCliente" varchar(25);
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "IDClase" integer;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "IDTipoObra" varchar(25);
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "TipoMnto" integer;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "Estado" integer;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "Nivel" integer;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "IDObraPadre" integer;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "IDObraOrigen" integer;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "IDPresup" integer;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "IDContador" varchar(25);
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "FechaInicio" timestamp;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "FechaFin" timestamp;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "FechaObra" timestamp;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "FechaCierre" timestamp;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "IDMoneda" varchar(25);
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "CambioA" double precision;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "CambioB" double precision;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "IDFormaPago" varchar(25);
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "IDCondicionPago" varchar(25);
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "IDDiaPago" varchar(25);
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "IDTipoIva" varchar(25);
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "IDCentroGestion" varchar(25);
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "IDDireccion" integer;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "IDCondicionEnvio" varchar(25);
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "IDClasificacionObra" varchar(25);
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "IDObraCalendario" integer;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "IDAlmacen" varchar(25);
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "NumeroPedido" varchar(300);
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "Texto" text;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "ImpPrevA" double precision;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "ImpPrevVentaA" double precision;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "ImpQPrevA" double precision;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "ImpQPrevVentaA" double precision;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "ImpRealA" double precision;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "ImpFactA" double precision;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "MargenPrevTrabajo" double precision;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "GastosGenerales" double precision;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "BeneficioIndustrial" double precision;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "CoefBaja" double precision;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "Iva" double precision;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "Total" double precision;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "Retencion" double precision;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "FechaRetencion" timestamp;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "Periodo" integer;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "TipoPeriodo" integer;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "SeguroCambio" boolean;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "FacturarTasaResiduos" boolean;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "AlbaranValorado" boolean;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "TipoGeneracionSeguros" integer;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "PortesEspSalidas" boolean;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "PortesEspRetornos" boolean;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "CondicionesEspPortes" text;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "DiaFacturacion" integer;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "FianzaObligatoria" boolean;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "Bloqueado" boolean;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "Riesgo" boolean;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "FacturarDiasMinimos" boolean;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "PedidoClienteAbierto" boolean;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "IDEmpresa" varchar(25);
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "IDClienteBanco" integer;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "Alquiler" boolean;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "Activo" boolean;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "CCAnticipo" varchar(300);
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "CCCompCliente" varchar(300);
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "CCCompra" varchar(300);
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "CCPrestamoHip" varchar(300);
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "CCVenta" varchar(300);
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "CifCliente" varchar(300);
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "DescBanco" varchar(300);
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "DescPresup" varchar(300);
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "DescTipoObra" varchar(300);
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "Facturable" boolean;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "IDAlbaran" integer;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "IDCaracteristica" integer;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "IDCategoria" varchar(25);
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "IDCentro" varchar(25);
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "IDContadorObra" varchar(25);
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "IDLineaCentro" integer;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "IDLineaGasto" integer;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "IDLineaMOD" integer;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "IDLineaMaterial" integer;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "IDMaterial" varchar(25);
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "IDMedicion" integer;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "IDObraModelo" integer;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "IDOperObra" integer;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "IDSubTipoTrabajo" varchar(25);
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "IDTarea" integer;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "IDTipoTrabajo" varchar(25);
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "IDTrabajo" integer;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "IDTrabajoIncremento" integer;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "IDTrabajoOpe" integer;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "IDTrabajoPadre" integer;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "IDTrabajoPresup" integer;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "IDUDCompra" varchar(25);
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "IDUDInterna" varchar(25);
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "IDUDVenta" varchar(25);
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "IdLineaVarios" integer;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "ImpPresupA" double precision;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "ImpPresupVentaA" double precision;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "ImpPrevQTrabajoA" double precision;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "ImpPrevQTrabajoVentaA" double precision;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "ImpPrevTrabajoA" double precision;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "ImpPrevTrabajoVentaA" double precision;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "ImpQPresupA" double precision;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "ImpQPresupVentaA" double precision;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "ImpQTrabajoConceptoA" double precision;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "ImpQTrabajoVentaConceptoA" double precision;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "ImpTrabajoConceptoA" double precision;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "ImpTrabajoVentaConceptoA" double precision;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "Inversion" boolean;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "MargenPresupTrabajo" double precision;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "NoAcumular" boolean;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "OfertaComercialCabecera" varchar(300);
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "QPrev" double precision;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "QPrevResponsable" double precision;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "RazonSocial" varchar(300);
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "StockTotal" double precision;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "TipoLinea" integer;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "ValorProvisional" double precision;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraCaracteristica
CREATE TABLE IF NOT EXISTS "tbObraCaracteristica" ("IDCaracteristica" integer NOT NULL, PRIMARY KEY ("IDCaracteristica"));
ALTER TABLE "tbObraCaracteristica" ADD COLUMN IF NOT EXISTS "IDObra" integer;
ALTER TABLE "tbObraCaracteristica" ADD COLUMN IF NOT EXISTS "IDGrupo" varchar(25);
ALTER TABLE "tbObraCaracteristica" ADD COLUMN IF NOT EXISTS "DescCaracteristica" varchar(300);
ALTER TABLE "tbObraCaracteristica" ADD COLUMN IF NOT EXISTS "Valor" double precision;
ALTER TABLE "tbObraCaracteristica" ADD COLUMN IF NOT EXISTS "Secuencia" integer;
ALTER TABLE "tbObraCaracteristica" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraCaracteristica" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraCaracteristica" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraCentro
CREATE TABLE IF NOT EXISTS "tbObraCentro" ("IDLineaCentro" integer NOT NULL, PRIMARY KEY ("IDLineaCentro"));
ALTER TABLE "tbObraCentro" ADD COLUMN IF NOT EXISTS "Secuencia" integer;
ALTER TABLE "tbObraCentro" ADD COLUMN IF NOT EXISTS "TipoIncremento" integer;
ALTER TABLE "tbObraCentro" ADD COLUMN IF NOT EXISTS "Facturable" boolean;
ALTER TABLE "tbObraCentro" ADD COLUMN IF NOT EXISTS "TipoFacturacion" integer;
ALTER TABLE "tbObraCentro" ADD COLUMN IF NOT EXISTS "Facturado" boolean;
ALTER TABLE "tbObraCentro" ADD COLUMN IF NOT EXISTS "IDTrabajoIncremento" integer;
ALTER TABLE "tbObraCentro" ADD COLUMN IF NOT EXISTS "Texto" text;
ALTER TABLE "tbObraCentro" ADD COLUMN IF NOT EXISTS "CContable" varchar(300);
ALTER TABLE "tbObraCentro" ADD COLUMN IF NOT EXISTS "Manual" boolean;
ALTER TABLE "tbObraCentro" ADD COLUMN IF NOT EXISTS "QUnidad" double precision;
ALTER TABLE "tbObraCentro" ADD COLUMN IF NOT EXISTS "PrecioVentaA" double precision;
ALTER TABLE "tbObraCentro" ADD COLUMN IF NOT EXISTS "Dto1" double precision;
ALTER TABLE "tbObraCentro" ADD COLUMN IF NOT EXISTS "Dto2" double precision;
ALTER TABLE "tbObraCentro" ADD COLUMN IF NOT EXISTS "Dto3" double precision;
ALTER TABLE "tbObraCentro" ADD COLUMN IF NOT EXISTS "DtoVenta1" double precision;
ALTER TABLE "tbObraCentro" ADD COLUMN IF NOT EXISTS "DtoVenta2" double precision;
ALTER TABLE "tbObraCentro" ADD COLUMN IF NOT EXISTS "DtoVenta3" double precision;
ALTER TABLE "tbObraCentro" ADD COLUMN IF NOT EXISTS "UDValoracion" double precision;
ALTER TABLE "tbObraCentro" ADD COLUMN IF NOT EXISTS "IDArticulo" varchar(25);
ALTER TABLE "tbObraCentro" ADD COLUMN IF NOT EXISTS "IDLineaPadre" integer;
ALTER TABLE "tbObraCentro" ADD COLUMN IF NOT EXISTS "Estado" integer;
ALTER TABLE "tbObraCentro" ADD COLUMN IF NOT EXISTS "CodTrabajo" varchar(300);
ALTER TABLE "tbObraCentro" ADD COLUMN IF NOT EXISTS "HorasUnidad" double precision;
ALTER TABLE "tbObraCentro" ADD COLUMN IF NOT EXISTS "IDObra" integer;
ALTER TABLE "tbObraCentro" ADD COLUMN IF NOT EXISTS "IDTrabajo" integer;
ALTER TABLE "tbObraCentro" ADD COLUMN IF NOT EXISTS "QPrev" double precision;
ALTER TABLE "tbObraCentro" ADD COLUMN IF NOT EXISTS "QPrevTrabajo" double precision;
ALTER TABLE "tbObraCentro" ADD COLUMN IF NOT EXISTS "MargenPrev" double precision;
ALTER TABLE "tbObraCentro" ADD COLUMN IF NOT EXISTS "FechaInicio" timestamp;
ALTER TABLE "tbObraCentro" ADD COLUMN IF NOT EXISTS "FechaFin" timestamp;
ALTER TABLE "tbObraCentro" ADD COLUMN IF NOT EXISTS "IDVencimiento" integer;
ALTER TABLE "tbObraCentro" ADD COLUMN IF NOT EXISTS "IDTipoVencimiento" integer;
ALTER TABLE "tbObraCentro" ADD COLUMN IF NOT EXISTS "IDCentro" varchar(25);
ALTER TABLE "tbObraCentro" ADD COLUMN IF NOT EXISTS "DescCentro" varchar(300);
ALTER TABLE "tbObraCentro" ADD COLUMN IF NOT EXISTS "HorasPrevCentro" double precision;
ALTER TABLE "tbObraCentro" ADD COLUMN IF NOT EXISTS "TasaPrevCentroA" double precision;
ALTER TABLE "tbObraCentro" ADD COLUMN IF NOT EXISTS "TasaEjecucionA" double precision;
ALTER TABLE "tbObraCentro" ADD COLUMN IF NOT EXISTS "ImpPrevCentroA" double precision;
ALTER TABLE "tbObraCentro" ADD COLUMN IF NOT EXISTS "ImpPrevCentroVentaA" double precision;
ALTER TABLE "tbObraCentro" ADD COLUMN IF NOT EXISTS "HorasRealCentro" double precision;
ALTER TABLE "tbObraCentro" ADD COLUMN IF NOT EXISTS "ImpRealCentroA" double precision;
ALTER TABLE "tbObraCentro" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraCentro" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraCentro" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraCentroControl
CREATE TABLE IF NOT EXISTS "tbObraCentroControl" ("IDLineaCentroControl" integer NOT NULL, PRIMARY KEY ("IDLineaCentroControl"));
ALTER TABLE "tbObraCentroControl" ADD COLUMN IF NOT EXISTS "IDObra" integer;
ALTER TABLE "tbObraCentroControl" ADD COLUMN IF NOT EXISTS "IDTrabajo" integer;
ALTER TABLE "tbObraCentroControl" ADD COLUMN IF NOT EXISTS "NObra" varchar(300);
ALTER TABLE "tbObraCentroControl" ADD COLUMN IF NOT EXISTS "CodTrabajo" varchar(300);
ALTER TABLE "tbObraCentroControl" ADD COLUMN IF NOT EXISTS "DescTrabajo" varchar(300);
ALTER TABLE "tbObraCentroControl" ADD COLUMN IF NOT EXISTS "Fecha" timestamp;
ALTER TABLE "tbObraCentroControl" ADD COLUMN IF NOT EXISTS "Facturable" boolean;
ALTER TABLE "tbObraCentroControl" ADD COLUMN IF NOT EXISTS "Facturado" boolean;
ALTER TABLE "tbObraCentroControl" ADD COLUMN IF NOT EXISTS "IDVencimiento" integer;
ALTER TABLE "tbObraCentroControl" ADD COLUMN IF NOT EXISTS "IDLineaAlbaran" integer;
ALTER TABLE "tbObraCentroControl" ADD COLUMN IF NOT EXISTS "TipoFacturacion" integer;
ALTER TABLE "tbObraCentroControl" ADD COLUMN IF NOT EXISTS "Texto" text;
ALTER TABLE "tbObraCentroControl" ADD COLUMN IF NOT EXISTS "Estado" integer;
ALTER TABLE "tbObraCentroControl" ADD COLUMN IF NOT EXISTS "PrecioVentaA" double precision;
ALTER TABLE "tbObraCentroControl" ADD COLUMN IF NOT EXISTS "DtoVenta1" double precision;
ALTER TABLE "tbObraCentroControl" ADD COLUMN IF NOT EXISTS "DtoVenta2" double precision;
ALTER TABLE "tbObraCentroControl" ADD COLUMN IF NOT EXISTS "DtoVenta3" double precision;
ALTER TABLE "tbObraCentroControl" ADD COLUMN IF NOT EXISTS "ImpVencimientoA" double precision;
ALTER TABLE "tbObraCentroControl" ADD COLUMN IF NOT EXISTS "IDLineaCentro" integer;
ALTER TABLE "tbObraCentroControl" ADD COLUMN IF NOT EXISTS "IDCentro" varchar(25);
ALTER TABLE "tbObraCentroControl" ADD COLUMN IF NOT EXISTS "DescCentro" varchar(300);
ALTER TABLE "tbObraCentroControl" ADD COLUMN IF NOT EXISTS "HorasRealCentro" double precision;
ALTER TABLE "tbObraCentroControl" ADD COLUMN IF NOT EXISTS "TasaRealCentroA" double precision;
ALTER TABLE "tbObraCentroControl" ADD COLUMN IF NOT EXISTS "ImpRealCentroA" double precision;
ALTER TABLE "tbObraCentroControl" ADD COLUMN IF NOT EXISTS "HoraInicio" timestamp;
ALTER TABLE "tbObraCentroControl" ADD COLUMN IF NOT EXISTS "HoraFin" timestamp;
ALTER TABLE "tbObraCentroControl" ADD COLUMN IF NOT EXISTS "IDParteAgrupadoCentro" integer;
ALTER TABLE "tbObraCentroControl" ADD COLUMN IF NOT EXISTS "FechaInicio" timestamp;
ALTER TABLE "tbObraCentroControl" ADD COLUMN IF NOT EXISTS "TasaEjecucionA" double precision;
ALTER TABLE "tbObraCentroControl" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraCentroControl" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraCentroControl" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraCertificacion
CREATE TABLE IF NOT EXISTS "tbObraCertificacion" ("IDCertificacion" integer NOT NULL, PRIMARY KEY ("IDCertificacion"));
ALTER TABLE "tbObraCertificacion" ADD COLUMN IF NOT EXISTS "IDObra" integer;
ALTER TABLE "tbObraCertificacion" ADD COLUMN IF NOT EXISTS "NCertificacion" integer;
ALTER TABLE "tbObraCertificacion" ADD COLUMN IF NOT EXISTS "DescCertificacion" varchar(300);
ALTER TABLE "tbObraCertificacion" ADD COLUMN IF NOT EXISTS "FechaCreacion" timestamp;
ALTER TABLE "tbObraCertificacion" ADD COLUMN IF NOT EXISTS "Estado" integer;
ALTER TABLE "tbObraCertificacion" ADD COLUMN IF NOT EXISTS "TipoCertificacion" integer;
ALTER TABLE "tbObraCertificacion" ADD COLUMN IF NOT EXISTS "CopiaGenerada" boolean;
ALTER TABLE "tbObraCertificacion" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraCertificacion" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraCertificacion" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraCertificacionMedicion
CREATE TABLE IF NOT EXISTS "tbObraCertificacionMedicion" ("IDLineaCertificacion" integer NOT NULL, PRIMARY KEY ("IDLineaCertificacion"));
ALTER TABLE "tbObraCertificacionMedicion" ADD COLUMN IF NOT EXISTS "IDCertificacion" integer;
ALTER TABLE "tbObraCertificacionMedicion" ADD COLUMN IF NOT EXISTS "IDObra" integer;
ALTER TABLE "tbObraCertificacionMedicion" ADD COLUMN IF NOT EXISTS "IDTrabajo" integer;
ALTER TABLE "tbObraCertificacionMedicion" ADD COLUMN IF NOT EXISTS "IDLineaMedicion" integer;
ALTER TABLE "tbObraCertificacionMedicion" ADD COLUMN IF NOT EXISTS "IDLineaCertificacionTrabajo" integer;
ALTER TABLE "tbObraCertificacionMedicion" ADD COLUMN IF NOT EXISTS "IDTipoCertificacion" integer;
ALTER TABLE "tbObraCertificacionMedicion" ADD COLUMN IF NOT EXISTS "QPI" double precision;
ALTER TABLE "tbObraCertificacionMedicion" ADD COLUMN IF NOT EXISTS "PIPorc" double precision;
ALTER TABLE "tbObraCertificacionMedicion" ADD COLUMN IF NOT EXISTS "PIOrigen" double precision;
ALTER TABLE "tbObraCertificacionMedicion" ADD COLUMN IF NOT EXISTS "PIPorcOrigen" double precision;
ALTER TABLE "tbObraCertificacionMedicion" ADD COLUMN IF NOT EXISTS "PIMedicion" double precision;
ALTER TABLE "tbObraCertificacionMedicion" ADD COLUMN IF NOT EXISTS "PIOrigenMedicion" double precision;
ALTER TABLE "tbObraCertificacionMedicion" ADD COLUMN IF NOT EXISTS "Largo" double precision;
ALTER TABLE "tbObraCertificacionMedicion" ADD COLUMN IF NOT EXISTS "Alto" double precision;
ALTER TABLE "tbObraCertificacionMedicion" ADD COLUMN IF NOT EXISTS "Ancho" double precision;
ALTER TABLE "tbObraCertificacionMedicion" ADD COLUMN IF NOT EXISTS "Total" double precision;
ALTER TABLE "tbObraCertificacionMedicion" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraCertificacionMedicion" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraCertificacionMedicion" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraCertificacionTrabajo
CREATE TABLE IF NOT EXISTS "tbObraCertificacionTrabajo" ("IDLineaCertificacionTrabajo" integer NOT NULL, PRIMARY KEY ("IDLineaCertificacionTrabajo"));
ALTER TABLE "tbObraCertificacionTrabajo" ADD COLUMN IF NOT EXISTS "IDCertificacion" integer;
ALTER TABLE "tbObraCertificacionTrabajo" ADD COLUMN IF NOT EXISTS "IDObra" integer;
ALTER TABLE "tbObraCertificacionTrabajo" ADD COLUMN IF NOT EXISTS "IDTrabajo" integer;
ALTER TABLE "tbObraCertificacionTrabajo" ADD COLUMN IF NOT EXISTS "IDTipoCertificacion" integer;
ALTER TABLE "tbObraCertificacionTrabajo" ADD COLUMN IF NOT EXISTS "QPrev" double precision;
ALTER TABLE "tbObraCertificacionTrabajo" ADD COLUMN IF NOT EXISTS "QPI" double precision;
ALTER TABLE "tbObraCertificacionTrabajo" ADD COLUMN IF NOT EXISTS "PIPorc" double precision;
ALTER TABLE "tbObraCertificacionTrabajo" ADD COLUMN IF NOT EXISTS "PIOrigen" double precision;
ALTER TABLE "tbObraCertificacionTrabajo" ADD COLUMN IF NOT EXISTS "PIPorcOrigen" double precision;
ALTER TABLE "tbObraCertificacionTrabajo" ADD COLUMN IF NOT EXISTS "Largo" double precision;
ALTER TABLE "tbObraCertificacionTrabajo" ADD COLUMN IF NOT EXISTS "Alto" double precision;
ALTER TABLE "tbObraCertificacionTrabajo" ADD COLUMN IF NOT EXISTS "Ancho" double precision;
ALTER TABLE "tbObraCertificacionTrabajo" ADD COLUMN IF NOT EXISTS "Total" double precision;
ALTER TABLE "tbObraCertificacionTrabajo" ADD COLUMN IF NOT EXISTS "ImpPrevTrabajoA" double precision;
ALTER TABLE "tbObraCertificacionTrabajo" ADD COLUMN IF NOT EXISTS "ImpPrevTrabajoVentaA" double precision;
ALTER TABLE "tbObraCertificacionTrabajo" ADD COLUMN IF NOT EXISTS "CodTrabajo" varchar(300);
ALTER TABLE "tbObraCertificacionTrabajo" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraCertificacionTrabajo" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraCertificacionTrabajo" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraCoste
CREATE TABLE IF NOT EXISTS "tbObraCoste" ("IDObraCoste" integer NOT NULL, PRIMARY KEY ("IDObraCoste"));
ALTER TABLE "tbObraCoste" ADD COLUMN IF NOT EXISTS "IDObra" integer;
ALTER TABLE "tbObraCoste" ADD COLUMN IF NOT EXISTS "IDObraHija" integer;
ALTER TABLE "tbObraCoste" ADD COLUMN IF NOT EXISTS "ImpFactA" double precision;
ALTER TABLE "tbObraCoste" ADD COLUMN IF NOT EXISTS "ImpPrevA" double precision;
ALTER TABLE "tbObraCoste" ADD COLUMN IF NOT EXISTS "ImpPrevVentaA" double precision;
ALTER TABLE "tbObraCoste" ADD COLUMN IF NOT EXISTS "ImpRealA" double precision;
ALTER TABLE "tbObraCoste" ADD COLUMN IF NOT EXISTS "NObraHija" varchar(300);
ALTER TABLE "tbObraCoste" ADD COLUMN IF NOT EXISTS "PorcImputado" double precision;
ALTER TABLE "tbObraCoste" ADD COLUMN IF NOT EXISTS "Porcentaje" double precision;
ALTER TABLE "tbObraCoste" ADD COLUMN IF NOT EXISTS "TotalFactA" double precision;
ALTER TABLE "tbObraCoste" ADD COLUMN IF NOT EXISTS "TotalPrevA" double precision;
ALTER TABLE "tbObraCoste" ADD COLUMN IF NOT EXISTS "TotalPrevVentaA" double precision;
ALTER TABLE "tbObraCoste" ADD COLUMN IF NOT EXISTS "TotalRealA" double precision;
ALTER TABLE "tbObraCoste" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraCoste" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraCoste" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraDocumImprimir
CREATE TABLE IF NOT EXISTS "tbObraDocumImprimir" ("IDObraDocum" integer NOT NULL, PRIMARY KEY ("IDObraDocum"));
ALTER TABLE "tbObraDocumImprimir" ADD COLUMN IF NOT EXISTS "IDObra" integer;
ALTER TABLE "tbObraDocumImprimir" ADD COLUMN IF NOT EXISTS "IDTipoDocumento" varchar(25);
ALTER TABLE "tbObraDocumImprimir" ADD COLUMN IF NOT EXISTS "NumCopias" integer;
ALTER TABLE "tbObraDocumImprimir" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraDocumImprimir" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraDocumImprimir" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraEstadoPresupuesto
CREATE TABLE IF NOT EXISTS "tbObraEstadoPresupuesto" ("IDEstado" varchar(25) NOT NULL, PRIMARY KEY ("IDEstado"));
ALTER TABLE "tbObraEstadoPresupuesto" ADD COLUMN IF NOT EXISTS "DescEstado" varchar(300);
ALTER TABLE "tbObraEstadoPresupuesto" ADD COLUMN IF NOT EXISTS "IDEstadoVenta" varchar(25);
ALTER TABLE "tbObraEstadoPresupuesto" ADD COLUMN IF NOT EXISTS "Sistema" varchar(300);
ALTER TABLE "tbObraEstadoPresupuesto" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraEstadoPresupuesto" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraEstadoPresupuesto" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraGasto
CREATE TABLE IF NOT EXISTS "tbObraGasto" ("IDLineaGasto" integer NOT NULL, PRIMARY KEY ("IDLineaGasto"));
ALTER TABLE "tbObraGasto" ADD COLUMN IF NOT EXISTS "Secuencia" integer;
ALTER TABLE "tbObraGasto" ADD COLUMN IF NOT EXISTS "TipoIncremento" integer;
ALTER TABLE "tbObraGasto" ADD COLUMN IF NOT EXISTS "Facturable" boolean;
ALTER TABLE "tbObraGasto" ADD COLUMN IF NOT EXISTS "TipoFacturacion" integer;
ALTER TABLE "tbObraGasto" ADD COLUMN IF NOT EXISTS "Facturado" boolean;
ALTER TABLE "tbObraGasto" ADD COLUMN IF NOT EXISTS "IDTrabajoIncremento" integer;
ALTER TABLE "tbObraGasto" ADD COLUMN IF NOT EXISTS "Texto" text;
ALTER TABLE "tbObraGasto" ADD COLUMN IF NOT EXISTS "CContable" varchar(300);
ALTER TABLE "tbObraGasto" ADD COLUMN IF NOT EXISTS "Manual" boolean;
ALTER TABLE "tbObraGasto" ADD COLUMN IF NOT EXISTS "QUnidad" double precision;
ALTER TABLE "tbObraGasto" ADD COLUMN IF NOT EXISTS "PrecioVentaA" double precision;
ALTER TABLE "tbObraGasto" ADD COLUMN IF NOT EXISTS "Dto1" double precision;
ALTER TABLE "tbObraGasto" ADD COLUMN IF NOT EXISTS "Dto2" double precision;
ALTER TABLE "tbObraGasto" ADD COLUMN IF NOT EXISTS "Dto3" double precision;
ALTER TABLE "tbObraGasto" ADD COLUMN IF NOT EXISTS "DtoVenta1" double precision;
ALTER TABLE "tbObraGasto" ADD COLUMN IF NOT EXISTS "DtoVenta2" double precision;
ALTER TABLE "tbObraGasto" ADD COLUMN IF NOT EXISTS "DtoVenta3" double precision;
ALTER TABLE "tbObraGasto" ADD COLUMN IF NOT EXISTS "UDValoracion" double precision;
ALTER TABLE "tbObraGasto" ADD COLUMN IF NOT EXISTS "IDArticulo" varchar(25);
ALTER TABLE "tbObraGasto" ADD COLUMN IF NOT EXISTS "IDLineaPadre" integer;
ALTER TABLE "tbObraGasto" ADD COLUMN IF NOT EXISTS "Estado" integer;
ALTER TABLE "tbObraGasto" ADD COLUMN IF NOT EXISTS "CodTrabajo" varchar(300);
ALTER TABLE "tbObraGasto" ADD COLUMN IF NOT EXISTS "HorasUnidad" double precision;
ALTER TABLE "tbObraGasto" ADD COLUMN IF NOT EXISTS "IDObra" integer;
ALTER TABLE "tbObraGasto" ADD COLUMN IF NOT EXISTS "IDTrabajo" integer;
ALTER TABLE "tbObraGasto" ADD COLUMN IF NOT EXISTS "QPrev" double precision;
ALTER TABLE "tbObraGasto" ADD COLUMN IF NOT EXISTS "QPrevTrabajo" double precision;
ALTER TABLE "tbObraGasto" ADD COLUMN IF NOT EXISTS "MargenPrev" double precision;
ALTER TABLE "tbObraGasto" ADD COLUMN IF NOT EXISTS "FechaInicio" timestamp;
ALTER TABLE "tbObraGasto" ADD COLUMN IF NOT EXISTS "FechaFin" timestamp;
ALTER TABLE "tbObraGasto" ADD COLUMN IF NOT EXISTS "IDVencimiento" integer;
ALTER TABLE "tbObraGasto" ADD COLUMN IF NOT EXISTS "IDTipoVencimiento" integer;
ALTER TABLE "tbObraGasto" ADD COLUMN IF NOT EXISTS "IDGasto" varchar(25);
ALTER TABLE "tbObraGasto" ADD COLUMN IF NOT EXISTS "DescGasto" varchar(300);
ALTER TABLE "tbObraGasto" ADD COLUMN IF NOT EXISTS "ImpPrevGastoA" double precision;
ALTER TABLE "tbObraGasto" ADD COLUMN IF NOT EXISTS "ImpPrevGastoVentaA" double precision;
ALTER TABLE "tbObraGasto" ADD COLUMN IF NOT EXISTS "ImpRealGastoA" double precision;
ALTER TABLE "tbObraGasto" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraGasto" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraGasto" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraGastoControl
CREATE TABLE IF NOT EXISTS "tbObraGastoControl" ("IDLineaGastoControl" integer NOT NULL, PRIMARY KEY ("IDLineaGastoControl"));
ALTER TABLE "tbObraGastoControl" ADD COLUMN IF NOT EXISTS "IDObra" integer;
ALTER TABLE "tbObraGastoControl" ADD COLUMN IF NOT EXISTS "IDTrabajo" integer;
ALTER TABLE "tbObraGastoControl" ADD COLUMN IF NOT EXISTS "NObra" varchar(300);
ALTER TABLE "tbObraGastoControl" ADD COLUMN IF NOT EXISTS "CodTrabajo" varchar(300);
ALTER TABLE "tbObraGastoControl" ADD COLUMN IF NOT EXISTS "DescTrabajo" varchar(300);
ALTER TABLE "tbObraGastoControl" ADD COLUMN IF NOT EXISTS "Fecha" timestamp;
ALTER TABLE "tbObraGastoControl" ADD COLUMN IF NOT EXISTS "Facturable" boolean;
ALTER TABLE "tbObraGastoControl" ADD COLUMN IF NOT EXISTS "Facturado" boolean;
ALTER TABLE "tbObraGastoControl" ADD COLUMN IF NOT EXISTS "IDVencimiento" integer;
ALTER TABLE "tbObraGastoControl" ADD COLUMN IF NOT EXISTS "IDLineaAlbaran" integer;
ALTER TABLE "tbObraGastoControl" ADD COLUMN IF NOT EXISTS "TipoFacturacion" integer;
ALTER TABLE "tbObraGastoControl" ADD COLUMN IF NOT EXISTS "Texto" text;
ALTER TABLE "tbObraGastoControl" ADD COLUMN IF NOT EXISTS "Estado" integer;
ALTER TABLE "tbObraGastoControl" ADD COLUMN IF NOT EXISTS "PrecioVentaA" double precision;
ALTER TABLE "tbObraGastoControl" ADD COLUMN IF NOT EXISTS "DtoVenta1" double precision;
ALTER TABLE "tbObraGastoControl" ADD COLUMN IF NOT EXISTS "DtoVenta2" double precision;
ALTER TABLE "tbObraGastoControl" ADD COLUMN IF NOT EXISTS "DtoVenta3" double precision;
ALTER TABLE "tbObraGastoControl" ADD COLUMN IF NOT EXISTS "ImpVencimientoA" double precision;
ALTER TABLE "tbObraGastoControl" ADD COLUMN IF NOT EXISTS "IDLineaGasto" integer;
ALTER TABLE "tbObraGastoControl" ADD COLUMN IF NOT EXISTS "IDGasto" varchar(25);
ALTER TABLE "tbObraGastoControl" ADD COLUMN IF NOT EXISTS "DescGasto" varchar(300);
ALTER TABLE "tbObraGastoControl" ADD COLUMN IF NOT EXISTS "ImpRealGastoA" double precision;
ALTER TABLE "tbObraGastoControl" ADD COLUMN IF NOT EXISTS "ImpFactGastoA" double precision;
ALTER TABLE "tbObraGastoControl" ADD COLUMN IF NOT EXISTS "IDProveedor" varchar(25);
ALTER TABLE "tbObraGastoControl" ADD COLUMN IF NOT EXISTS "Contabilizado" boolean;
ALTER TABLE "tbObraGastoControl" ADD COLUMN IF NOT EXISTS "Pagado" boolean;
ALTER TABLE "tbObraGastoControl" ADD COLUMN IF NOT EXISTS "Tarjeta" boolean;
ALTER TABLE "tbObraGastoControl" ADD COLUMN IF NOT EXISTS "ImpPrevGastoA" double precision;
ALTER TABLE "tbObraGastoControl" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraGastoControl" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraGastoControl" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraGrupoCaracteristica
CREATE TABLE IF NOT EXISTS "tbObraGrupoCaracteristica" ("IDGrupo" varchar(25) NOT NULL, PRIMARY KEY ("IDGrupo"));
ALTER TABLE "tbObraGrupoCaracteristica" ADD COLUMN IF NOT EXISTS "DescGrupo" varchar(300);
ALTER TABLE "tbObraGrupoCaracteristica" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraGrupoCaracteristica" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraGrupoCaracteristica" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraIncidenciasAlq
CREATE TABLE IF NOT EXISTS "tbObraIncidenciasAlq" ("IDObraIncidenciasAlq" integer NOT NULL, PRIMARY KEY ("IDObraIncidenciasAlq"));
ALTER TABLE "tbObraIncidenciasAlq" ADD COLUMN IF NOT EXISTS "IDObra" integer;
ALTER TABLE "tbObraIncidenciasAlq" ADD COLUMN IF NOT EXISTS "IDIncidenciasAlquiler" varchar(25);
ALTER TABLE "tbObraIncidenciasAlq" ADD COLUMN IF NOT EXISTS "DescIncidenciasAlquiler" varchar(300);
ALTER TABLE "tbObraIncidenciasAlq" ADD COLUMN IF NOT EXISTS "FechaIncidencia" timestamp;
ALTER TABLE "tbObraIncidenciasAlq" ADD COLUMN IF NOT EXISTS "Texto" text;
ALTER TABLE "tbObraIncidenciasAlq" ADD COLUMN IF NOT EXISTS "AfectaFactura" integer;
ALTER TABLE "tbObraIncidenciasAlq" ADD COLUMN IF NOT EXISTS "PorcentajeFact" double precision;
ALTER TABLE "tbObraIncidenciasAlq" ADD COLUMN IF NOT EXISTS "Imprimible" boolean;
ALTER TABLE "tbObraIncidenciasAlq" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraIncidenciasAlq" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraIncidenciasAlq" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraMOD
CREATE TABLE IF NOT EXISTS "tbObraMOD" ("IDLineaMOD" integer NOT NULL, PRIMARY KEY ("IDLineaMOD"));
ALTER TABLE "tbObraMOD" ADD COLUMN IF NOT EXISTS "Secuencia" integer;
ALTER TABLE "tbObraMOD" ADD COLUMN IF NOT EXISTS "TipoIncremento" integer;
ALTER TABLE "tbObraMOD" ADD COLUMN IF NOT EXISTS "Facturable" boolean;
ALTER TABLE "tbObraMOD" ADD COLUMN IF NOT EXISTS "TipoFacturacion" integer;
ALTER TABLE "tbObraMOD" ADD COLUMN IF NOT EXISTS "Facturado" boolean;
ALTER TABLE "tbObraMOD" ADD COLUMN IF NOT EXISTS "IDTrabajoIncremento" integer;
ALTER TABLE "tbObraMOD" ADD COLUMN IF NOT EXISTS "Texto" text;
ALTER TABLE "tbObraMOD" ADD COLUMN IF NOT EXISTS "CContable" varchar(300);
ALTER TABLE "tbObraMOD" ADD COLUMN IF NOT EXISTS "Manual" boolean;
ALTER TABLE "tbObraMOD" ADD COLUMN IF NOT EXISTS "QUnidad" double precision;
ALTER TABLE "tbObraMOD" ADD COLUMN IF NOT EXISTS "PrecioVentaA" double precision;
ALTER TABLE "tbObraMOD" ADD COLUMN IF NOT EXISTS "Dto1" double precision;
ALTER TABLE "tbObraMOD" ADD COLUMN IF NOT EXISTS "Dto2" double precision;
ALTER TABLE "tbObraMOD" ADD COLUMN IF NOT EXISTS "Dto3" double precision;
ALTER TABLE "tbObraMOD" ADD COLUMN IF NOT EXISTS "DtoVenta1" double precision;
ALTER TABLE "tbObraMOD" ADD COLUMN IF NOT EXISTS "DtoVenta2" double precision;
ALTER TABLE "tbObraMOD" ADD COLUMN IF NOT EXISTS "DtoVenta3" double precision;
ALTER TABLE "tbObraMOD" ADD COLUMN IF NOT EXISTS "UDValoracion" double precision;
ALTER TABLE "tbObraMOD" ADD COLUMN IF NOT EXISTS "IDArticulo" varchar(25);
ALTER TABLE "tbObraMOD" ADD COLUMN IF NOT EXISTS "IDLineaPadre" integer;
ALTER TABLE "tbObraMOD" ADD COLUMN IF NOT EXISTS "Estado" integer;
ALTER TABLE "tbObraMOD" ADD COLUMN IF NOT EXISTS "CodTrabajo" varchar(300);
ALTER TABLE "tbObraMOD" ADD COLUMN IF NOT EXISTS "HorasUnidad" double precision;
ALTER TABLE "tbObraMOD" ADD COLUMN IF NOT EXISTS "IDObra" integer;
ALTER TABLE "tbObraMOD" ADD COLUMN IF NOT EXISTS "IDTrabajo" integer;
ALTER TABLE "tbObraMOD" ADD COLUMN IF NOT EXISTS "QPrev" double precision;
ALTER TABLE "tbObraMOD" ADD COLUMN IF NOT EXISTS "QPrevTrabajo" double precision;
ALTER TABLE "tbObraMOD" ADD COLUMN IF NOT EXISTS "MargenPrev" double precision;
ALTER TABLE "tbObraMOD" ADD COLUMN IF NOT EXISTS "FechaInicio" timestamp;
ALTER TABLE "tbObraMOD" ADD COLUMN IF NOT EXISTS "FechaFin" timestamp;
ALTER TABLE "tbObraMOD" ADD COLUMN IF NOT EXISTS "IDVencimiento" integer;
ALTER TABLE "tbObraMOD" ADD COLUMN IF NOT EXISTS "IDTipoVencimiento" integer;
ALTER TABLE "tbObraMOD" ADD COLUMN IF NOT EXISTS "IDCategoria" varchar(25);
ALTER TABLE "tbObraMOD" ADD COLUMN IF NOT EXISTS "DescCategoria" varchar(300);
ALTER TABLE "tbObraMOD" ADD COLUMN IF NOT EXISTS "IDHora" varchar(25);
ALTER TABLE "tbObraMOD" ADD COLUMN IF NOT EXISTS "DesHora" varchar(300);
ALTER TABLE "tbObraMOD" ADD COLUMN IF NOT EXISTS "DescHora" varchar(300);
ALTER TABLE "tbObraMOD" ADD COLUMN IF NOT EXISTS "IDOficio" varchar(25);
ALTER TABLE "tbObraMOD" ADD COLUMN IF NOT EXISTS "IDOperario" varchar(25);
ALTER TABLE "tbObraMOD" ADD COLUMN IF NOT EXISTS "HorasPrevMod" double precision;
ALTER TABLE "tbObraMOD" ADD COLUMN IF NOT EXISTS "TasaPrevModA" double precision;
ALTER TABLE "tbObraMOD" ADD COLUMN IF NOT EXISTS "ImpPrevModA" double precision;
ALTER TABLE "tbObraMOD" ADD COLUMN IF NOT EXISTS "ImpPrevModVentaA" double precision;
ALTER TABLE "tbObraMOD" ADD COLUMN IF NOT EXISTS "HorasRealMod" double precision;
ALTER TABLE "tbObraMOD" ADD COLUMN IF NOT EXISTS "ImpRealModA" double precision;
ALTER TABLE "tbObraMOD" ADD COLUMN IF NOT EXISTS "ImpRevModVentaA" double precision;
ALTER TABLE "tbObraMOD" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraMOD" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraMOD" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraMODControl
CREATE TABLE IF NOT EXISTS "tbObraMODControl" ("IDLineaMODControl" integer NOT NULL, PRIMARY KEY ("IDLineaMODControl"));
ALTER TABLE "tbObraMODControl" ADD COLUMN IF NOT EXISTS "IDObra" integer;
ALTER TABLE "tbObraMODControl" ADD COLUMN IF NOT EXISTS "IDTrabajo" integer;
ALTER TABLE "tbObraMODControl" ADD COLUMN IF NOT EXISTS "NObra" varchar(300);
ALTER TABLE "tbObraMODControl" ADD COLUMN IF NOT EXISTS "CodTrabajo" varchar(300);
ALTER TABLE "tbObraMODControl" ADD COLUMN IF NOT EXISTS "DescTrabajo" varchar(300);
ALTER TABLE "tbObraMODControl" ADD COLUMN IF NOT EXISTS "Fecha" timestamp;
ALTER TABLE "tbObraMODControl" ADD COLUMN IF NOT EXISTS "Facturable" boolean;
ALTER TABLE "tbObraMODControl" ADD COLUMN IF NOT EXISTS "Facturado" boolean;
ALTER TABLE "tbObraMODControl" ADD COLUMN IF NOT EXISTS "IDVencimiento" integer;
ALTER TABLE "tbObraMODControl" ADD COLUMN IF NOT EXISTS "IDLineaAlbaran" integer;
ALTER TABLE "tbObraMODControl" ADD COLUMN IF NOT EXISTS "TipoFacturacion" integer;
ALTER TABLE "tbObraMODControl" ADD COLUMN IF NOT EXISTS "Texto" text;
ALTER TABLE "tbObraMODControl" ADD COLUMN IF NOT EXISTS "Estado" integer;
ALTER TABLE "tbObraMODControl" ADD COLUMN IF NOT EXISTS "PrecioVentaA" double precision;
ALTER TABLE "tbObraMODControl" ADD COLUMN IF NOT EXISTS "DtoVenta1" double precision;
ALTER TABLE "tbObraMODControl" ADD COLUMN IF NOT EXISTS "DtoVenta2" double precision;
ALTER TABLE "tbObraMODControl" ADD COLUMN IF NOT EXISTS "DtoVenta3" double precision;
ALTER TABLE "tbObraMODControl" ADD COLUMN IF NOT EXISTS "ImpVencimientoA" double precision;
ALTER TABLE "tbObraMODControl" ADD COLUMN IF NOT EXISTS "IDLineaMOD" integer;
ALTER TABLE "tbObraMODControl" ADD COLUMN IF NOT EXISTS "IDOperario" varchar(25);
ALTER TABLE "tbObraMODControl" ADD COLUMN IF NOT EXISTS "DescOperario" varchar(300);
ALTER TABLE "tbObraMODControl" ADD COLUMN IF NOT EXISTS "IDCategoria" varchar(25);
ALTER TABLE "tbObraMODControl" ADD COLUMN IF NOT EXISTS "IDHora" varchar(25);
ALTER TABLE "tbObraMODControl" ADD COLUMN IF NOT EXISTS "DesHora" varchar(300);
ALTER TABLE "tbObraMODControl" ADD COLUMN IF NOT EXISTS "IDOficio" varchar(25);
ALTER TABLE "tbObraMODControl" ADD COLUMN IF NOT EXISTS "HorasRealMod" double precision;
ALTER TABLE "tbObraMODControl" ADD COLUMN IF NOT EXISTS "HorasFactMod" double precision;
ALTER TABLE "tbObraMODControl" ADD COLUMN IF NOT EXISTS "TasaRealModA" double precision;
ALTER TABLE "tbObraMODControl" ADD COLUMN IF NOT EXISTS "ImpRealModA" double precision;
ALTER TABLE "tbObraMODControl" ADD COLUMN IF NOT EXISTS "HoraInicio" timestamp;
ALTER TABLE "tbObraMODControl" ADD COLUMN IF NOT EXISTS "HoraFin" timestamp;
ALTER TABLE "tbObraMODControl" ADD COLUMN IF NOT EXISTS "IDTarea" integer;
ALTER TABLE "tbObraMODControl" ADD COLUMN IF NOT EXISTS "IDParteAgrupadoMod" integer;
ALTER TABLE "tbObraMODControl" ADD COLUMN IF NOT EXISTS "DescHora" varchar(300);
ALTER TABLE "tbObraMODControl" ADD COLUMN IF NOT EXISTS "DescTarea" varchar(300);
ALTER TABLE "tbObraMODControl" ADD COLUMN IF NOT EXISTS "FechaFin" timestamp;
ALTER TABLE "tbObraMODControl" ADD COLUMN IF NOT EXISTS "FechaInicio" timestamp;
ALTER TABLE "tbObraMODControl" ADD COLUMN IF NOT EXISTS "HorasReal" double precision;
ALTER TABLE "tbObraMODControl" ADD COLUMN IF NOT EXISTS "HorasViaje" double precision;
ALTER TABLE "tbObraMODControl" ADD COLUMN IF NOT EXISTS "IDPartesTrabajoFinca" integer;
ALTER TABLE "tbObraMODControl" ADD COLUMN IF NOT EXISTS "NTarea" varchar(300);
ALTER TABLE "tbObraMODControl" ADD COLUMN IF NOT EXISTS "TasaPrevModA" double precision;
ALTER TABLE "tbObraMODControl" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraMODControl" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraMODControl" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraMaterial
CREATE TABLE IF NOT EXISTS "tbObraMaterial" ("IDLineaMaterial" integer NOT NULL, PRIMARY KEY ("IDLineaMaterial"));
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "Secuencia" integer;
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "TipoIncremento" integer;
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "Facturable" boolean;
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "TipoFacturacion" integer;
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "Facturado" boolean;
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "IDTrabajoIncremento" integer;
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "Texto" text;
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "CContable" varchar(300);
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "Manual" boolean;
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "QUnidad" double precision;
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "PrecioVentaA" double precision;
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "Dto1" double precision;
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "Dto2" double precision;
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "Dto3" double precision;
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "DtoVenta1" double precision;
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "DtoVenta2" double precision;
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "DtoVenta3" double precision;
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "UDValoracion" double precision;
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "IDArticulo" varchar(25);
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "IDLineaPadre" integer;
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "Estado" integer;
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "CodTrabajo" varchar(300);
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "HorasUnidad" double precision;
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "IDObra" integer;
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "IDTrabajo" integer;
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "QPrev" double precision;
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "QPrevTrabajo" double precision;
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "MargenPrev" double precision;
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "FechaInicio" timestamp;
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "FechaFin" timestamp;
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "IDVencimiento" integer;
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "IDTipoVencimiento" integer;
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "IDMaterial" varchar(25);
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "DescMaterial" varchar(300);
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "IDAlmacen" varchar(25);
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "IDProveedor" varchar(25);
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "IDUDInterna" varchar(25);
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "IDUDVenta" varchar(25);
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "IDUDCompra" varchar(25);
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "IDTipoIva" varchar(25);
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "CCVenta" varchar(300);
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "CCCompra" varchar(300);
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "PrecioPrevMatA" double precision;
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "ImpPrevMatA" double precision;
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "ImpPrevMatVentaA" double precision;
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "Lote" varchar(300);
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "NSerie" varchar(300);
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "Expedible" boolean;
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "TipoFactAlquiler" integer;
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "Cantidad" double precision;
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "Precio" double precision;
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "SeguimientoTarifa" varchar(300);
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "DescArticulo" varchar(300);
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "IDFormaPago" varchar(25);
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "IDCondicionPago" varchar(25);
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "IDDiaPago" varchar(25);
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "IDMoneda" varchar(25);
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "NoFacturarDiasMinimos" boolean;
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "QReal" double precision;
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "ImpRealMatA" double precision;
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "QServida" double precision;
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "QFacturada" double precision;
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "Activo" boolean;
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "Fecha" timestamp;
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "IDCliente" varchar(25);
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "IDSubTipoTrabajo" varchar(25);
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "IDTipoObra" varchar(25);
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "IDTipoTrabajo" varchar(25);
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "TipoMnto" integer;
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraMaterial" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraMaterialControl
CREATE TABLE IF NOT EXISTS "tbObraMaterialControl" ("IDLineaMaterialControl" integer NOT NULL, PRIMARY KEY ("IDLineaMaterialControl"));
ALTER TABLE "tbObraMaterialControl" ADD COLUMN IF NOT EXISTS "IDObra" integer;
ALTER TABLE "tbObraMaterialControl" ADD COLUMN IF NOT EXISTS "IDTrabajo" integer;
ALTER TABLE "tbObraMaterialControl" ADD COLUMN IF NOT EXISTS "NObra" varchar(300);
ALTER TABLE "tbObraMaterialControl" ADD COLUMN IF NOT EXISTS "CodTrabajo" varchar(300);
ALTER TABLE "tbObraMaterialControl" ADD COLUMN IF NOT EXISTS "DescTrabajo" varchar(300);
ALTER TABLE "tbObraMaterialControl" ADD COLUMN IF NOT EXISTS "Fecha" timestamp;
ALTER TABLE "tbObraMaterialControl" ADD COLUMN IF NOT EXISTS "Facturable" boolean;
ALTER TABLE "tbObraMaterialControl" ADD COLUMN IF NOT EXISTS "Facturado" boolean;
ALTER TABLE "tbObraMaterialControl" ADD COLUMN IF NOT EXISTS "IDVencimiento" integer;
ALTER TABLE "tbObraMaterialControl" ADD COLUMN IF NOT EXISTS "IDLineaAlbaran" integer;
ALTER TABLE "tbObraMaterialControl" ADD COLUMN IF NOT EXISTS "TipoFacturacion" integer;
ALTER TABLE "tbObraMaterialControl" ADD COLUMN IF NOT EXISTS "Texto" text;
ALTER TABLE "tbObraMaterialControl" ADD COLUMN IF NOT EXISTS "Estado" integer;
ALTER TABLE "tbObraMaterialControl" ADD COLUMN IF NOT EXISTS "PrecioVentaA" double precision;
ALTER TABLE "tbObraMaterialControl" ADD COLUMN IF NOT EXISTS "DtoVenta1" double precision;
ALTER TABLE "tbObraMaterialControl" ADD COLUMN IF NOT EXISTS "DtoVenta2" double precision;
ALTER TABLE "tbObraMaterialControl" ADD COLUMN IF NOT EXISTS "DtoVenta3" double precision;
ALTER TABLE "tbObraMaterialControl" ADD COLUMN IF NOT EXISTS "ImpVencimientoA" double precision;
ALTER TABLE "tbObraMaterialControl" ADD COLUMN IF NOT EXISTS "IDLineaMaterial" integer;
ALTER TABLE "tbObraMaterialControl" ADD COLUMN IF NOT EXISTS "IDMaterial" varchar(25);
ALTER TABLE "tbObraMaterialControl" ADD COLUMN IF NOT EXISTS "DescMaterial" varchar(300);
ALTER TABLE "tbObraMaterialControl" ADD COLUMN IF NOT EXISTS "IDAlmacen" varchar(25);
ALTER TABLE "tbObraMaterialControl" ADD COLUMN IF NOT EXISTS "QReal" double precision;
ALTER TABLE "tbObraMaterialControl" ADD COLUMN IF NOT EXISTS "QInterna" double precision;
ALTER TABLE "tbObraMaterialControl" ADD COLUMN IF NOT EXISTS "PrecioRealMatA" double precision;
ALTER TABLE "tbObraMaterialControl" ADD COLUMN IF NOT EXISTS "PrecioRealMatB" double precision;
ALTER TABLE "tbObraMaterialControl" ADD COLUMN IF NOT EXISTS "ImpRealMatA" double precision;
ALTER TABLE "tbObraMaterialControl" ADD COLUMN IF NOT EXISTS "Dto1" double precision;
ALTER TABLE "tbObraMaterialControl" ADD COLUMN IF NOT EXISTS "Dto2" double precision;
ALTER TABLE "tbObraMaterialControl" ADD COLUMN IF NOT EXISTS "Dto3" double precision;
ALTER TABLE "tbObraMaterialControl" ADD COLUMN IF NOT EXISTS "UDValoracion" double precision;
ALTER TABLE "tbObraMaterialControl" ADD COLUMN IF NOT EXISTS "Actualizado" integer;
ALTER TABLE "tbObraMaterialControl" ADD COLUMN IF NOT EXISTS "TipoMaterial" integer;
ALTER TABLE "tbObraMaterialControl" ADD COLUMN IF NOT EXISTS "IDParteAgrupadoMat" integer;
ALTER TABLE "tbObraMaterialControl" ADD COLUMN IF NOT EXISTS "IDMovimiento" integer;
ALTER TABLE "tbObraMaterialControl" ADD COLUMN IF NOT EXISTS "Lote" varchar(300);
ALTER TABLE "tbObraMaterialControl" ADD COLUMN IF NOT EXISTS "IDCliente" varchar(25);
ALTER TABLE "tbObraMaterialControl" ADD COLUMN IF NOT EXISTS "Activo" boolean;
ALTER TABLE "tbObraMaterialControl" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraMaterialControl" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraMaterialControl" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraMaterialControlLote
CREATE TABLE IF NOT EXISTS "tbObraMaterialControlLote" ("IDLineaLote" integer NOT NULL, PRIMARY KEY ("IDLineaLote"));
ALTER TABLE "tbObraMaterialControlLote" ADD COLUMN IF NOT EXISTS "IDLineaMaterialControl" integer;
ALTER TABLE "tbObraMaterialControlLote" ADD COLUMN IF NOT EXISTS "Lote" varchar(300);
ALTER TABLE "tbObraMaterialControlLote" ADD COLUMN IF NOT EXISTS "Ubicacion" varchar(300);
ALTER TABLE "tbObraMaterialControlLote" ADD COLUMN IF NOT EXISTS "QInterna" double precision;
ALTER TABLE "tbObraMaterialControlLote" ADD COLUMN IF NOT EXISTS "IDMovimientoSalida" integer;
ALTER TABLE "tbObraMaterialControlLote" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraMaterialControlLote" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraMaterialControlLote" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraMaterialIncidenciasAlq
CREATE TABLE IF NOT EXISTS "tbObraMaterialIncidenciasAlq" ("IDLineaMaterialIncidenciasAlq" integer NOT NULL, PRIMARY KEY ("IDLineaMaterialIncidenciasAlq"));
ALTER TABLE "tbObraMaterialIncidenciasAlq" ADD COLUMN IF NOT EXISTS "IDObra" integer;
ALTER TABLE "tbObraMaterialIncidenciasAlq" ADD COLUMN IF NOT EXISTS "IDTrabajo" integer;
ALTER TABLE "tbObraMaterialIncidenciasAlq" ADD COLUMN IF NOT EXISTS "IDLineaMaterial" integer;
ALTER TABLE "tbObraMaterialIncidenciasAlq" ADD COLUMN IF NOT EXISTS "IDMaterial" varchar(25);
ALTER TABLE "tbObraMaterialIncidenciasAlq" ADD COLUMN IF NOT EXISTS "IDTrabajoIncidenciasAlq" integer;
ALTER TABLE "tbObraMaterialIncidenciasAlq" ADD COLUMN IF NOT EXISTS "IDIncidenciasAlquiler" varchar(25);
ALTER TABLE "tbObraMaterialIncidenciasAlq" ADD COLUMN IF NOT EXISTS "DescIncidenciasAlquiler" varchar(300);
ALTER TABLE "tbObraMaterialIncidenciasAlq" ADD COLUMN IF NOT EXISTS "FechaIncidencia" timestamp;
ALTER TABLE "tbObraMaterialIncidenciasAlq" ADD COLUMN IF NOT EXISTS "Texto" text;
ALTER TABLE "tbObraMaterialIncidenciasAlq" ADD COLUMN IF NOT EXISTS "AfectaFactura" integer;
ALTER TABLE "tbObraMaterialIncidenciasAlq" ADD COLUMN IF NOT EXISTS "PorcentajeFact" double precision;
ALTER TABLE "tbObraMaterialIncidenciasAlq" ADD COLUMN IF NOT EXISTS "Imprimible" boolean;
ALTER TABLE "tbObraMaterialIncidenciasAlq" ADD COLUMN IF NOT EXISTS "FechaVencimiento" timestamp;
ALTER TABLE "tbObraMaterialIncidenciasAlq" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraMaterialIncidenciasAlq" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraMaterialIncidenciasAlq" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraMedicion
CREATE TABLE IF NOT EXISTS "tbObraMedicion" ("IDLineaMedicion" integer NOT NULL, PRIMARY KEY ("IDLineaMedicion"));
ALTER TABLE "tbObraMedicion" ADD COLUMN IF NOT EXISTS "IDObra" integer;
ALTER TABLE "tbObraMedicion" ADD COLUMN IF NOT EXISTS "IDTrabajo" integer;
ALTER TABLE "tbObraMedicion" ADD COLUMN IF NOT EXISTS "Descripcion" varchar(300);
ALTER TABLE "tbObraMedicion" ADD COLUMN IF NOT EXISTS "QPI" double precision;
ALTER TABLE "tbObraMedicion" ADD COLUMN IF NOT EXISTS "Largo" double precision;
ALTER TABLE "tbObraMedicion" ADD COLUMN IF NOT EXISTS "Alto" double precision;
ALTER TABLE "tbObraMedicion" ADD COLUMN IF NOT EXISTS "Ancho" double precision;
ALTER TABLE "tbObraMedicion" ADD COLUMN IF NOT EXISTS "Total" double precision;
ALTER TABLE "tbObraMedicion" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraMedicion" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraMedicion" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraOperario
CREATE TABLE IF NOT EXISTS "tbObraOperario" ("IDOperObra" integer NOT NULL, PRIMARY KEY ("IDOperObra"));
ALTER TABLE "tbObraOperario" ADD COLUMN IF NOT EXISTS "IDObra" integer;
ALTER TABLE "tbObraOperario" ADD COLUMN IF NOT EXISTS "IDOperario" varchar(25);
ALTER TABLE "tbObraOperario" ADD COLUMN IF NOT EXISTS "CodPostal" varchar(300);
ALTER TABLE "tbObraOperario" ADD COLUMN IF NOT EXISTS "DescOperario" varchar(300);
ALTER TABLE "tbObraOperario" ADD COLUMN IF NOT EXISTS "Direccion" varchar(300);
ALTER TABLE "tbObraOperario" ADD COLUMN IF NOT EXISTS "EMail" varchar(300);
ALTER TABLE "tbObraOperario" ADD COLUMN IF NOT EXISTS "Fax" varchar(300);
ALTER TABLE "tbObraOperario" ADD COLUMN IF NOT EXISTS "IDPais" varchar(25);
ALTER TABLE "tbObraOperario" ADD COLUMN IF NOT EXISTS "Poblacion" varchar(300);
ALTER TABLE "tbObraOperario" ADD COLUMN IF NOT EXISTS "Provincia" varchar(300);
ALTER TABLE "tbObraOperario" ADD COLUMN IF NOT EXISTS "Telefono" varchar(300);
ALTER TABLE "tbObraOperario" ADD COLUMN IF NOT EXISTS "Texto" text;
ALTER TABLE "tbObraOperario" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraOperario" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraOperario" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraPersonaContacto
CREATE TABLE IF NOT EXISTS "tbObraPersonaContacto" ("IDPersona" integer NOT NULL, PRIMARY KEY ("IDPersona"));
ALTER TABLE "tbObraPersonaContacto" ADD COLUMN IF NOT EXISTS "IDObra" integer;
ALTER TABLE "tbObraPersonaContacto" ADD COLUMN IF NOT EXISTS "IDCliente" varchar(25);
ALTER TABLE "tbObraPersonaContacto" ADD COLUMN IF NOT EXISTS "Nombre" varchar(300);
ALTER TABLE "tbObraPersonaContacto" ADD COLUMN IF NOT EXISTS "Telefono1" varchar(300);
ALTER TABLE "tbObraPersonaContacto" ADD COLUMN IF NOT EXISTS "Telefono2" varchar(300);
ALTER TABLE "tbObraPersonaContacto" ADD COLUMN IF NOT EXISTS "Email" varchar(300);
ALTER TABLE "tbObraPersonaContacto" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraPersonaContacto" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraPersonaContacto" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraPresupCabecera
CREATE TABLE IF NOT EXISTS "tbObraPresupCabecera" ("IDPresup" integer NOT NULL, PRIMARY KEY ("IDPresup"));
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "NumPresup" integer;
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "RevPresup" integer;
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "DescPresup" varchar(300);
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "IDCliente" varchar(25);
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "IDTipoObra" varchar(25);
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "Estado" integer;
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "FechaPresup" timestamp;
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "FechaCierre" timestamp;
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "IDObra" integer;
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "IDMoneda" varchar(25);
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "CambioA" double precision;
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "CambioB" double precision;
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "IDFormaPago" varchar(25);
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "IDCondicionPago" varchar(25);
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "IDDiaPago" varchar(25);
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "IDTipoIva" varchar(25);
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "IDCentroGestion" varchar(25);
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "IDDireccion" integer;
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "IDEmpresa" varchar(25);
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "IDContador" varchar(25);
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "NumeroPedido" varchar(300);
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "Texto" text;
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "ImpPresupA" double precision;
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "ImpPresupVentaA" double precision;
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "ImpQPresupA" double precision;
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "ImpQPresupVentaA" double precision;
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "MargenPresupTrabajo" double precision;
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "GastosGenerales" double precision;
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "BeneficioIndustrial" double precision;
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "CoefBaja" double precision;
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "Iva" double precision;
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "Total" double precision;
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "DescArticulo" varchar(300);
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "DescCategoria" varchar(300);
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "DescCentro" varchar(300);
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "DescMaterial" varchar(300);
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "FechaFin" timestamp;
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "IDArticulo" varchar(25);
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "IDCaracteristica" integer;
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "IDCategoria" varchar(25);
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "IDCentro" varchar(25);
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "IDContadorObraPresup" varchar(25);
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "IDLineaCentro" integer;
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "IDLineaGasto" integer;
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "IDLineaMOD" integer;
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "IDLineaMaterial" integer;
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "IDLineaVarios" integer;
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "IDMaterial" varchar(25);
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "IDMedicion" integer;
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "IDTrabajoIncremento" integer;
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "IDTrabajoPresup" integer;
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "IDTrabajoPresupPadre" integer;
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "IDUDCompra" varchar(25);
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "IDUDInterna" varchar(25);
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "IDUDVenta" varchar(25);
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "ImpPresupQTrabajoA" double precision;
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "ImpPresupQTrabajoConceptoA" double precision;
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "ImpPresupQTrabajoVentaA" double precision;
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "ImpPresupQTrabajoVentaConceptoA" double precision;
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "ImpPresupTrabajoA" double precision;
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "ImpPresupTrabajoConceptoA" double precision;
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "ImpPresupTrabajoVentaA" double precision;
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "ImpPresupTrabajoVentaConceptoA" double precision;
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "NoAcumular" boolean;
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "TasaEjecucionA" double precision;
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "TasaEjecucionB" double precision;
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "TasaManoObraA" double precision;
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "TasaManoObraB" double precision;
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "TasaPreparacionA" double precision;
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "TasaPreparacionB" double precision;
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "TipoIncremento" integer;
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "TipoLinea" integer;
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "ValorProvisional" double precision;
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraPresupCaracteristica
CREATE TABLE IF NOT EXISTS "tbObraPresupCaracteristica" ("IDCaracteristica" integer NOT NULL, PRIMARY KEY ("IDCaracteristica"));
ALTER TABLE "tbObraPresupCaracteristica" ADD COLUMN IF NOT EXISTS "IDPresup" integer;
ALTER TABLE "tbObraPresupCaracteristica" ADD COLUMN IF NOT EXISTS "IDGrupo" varchar(25);
ALTER TABLE "tbObraPresupCaracteristica" ADD COLUMN IF NOT EXISTS "DescCaracteristica" varchar(300);
ALTER TABLE "tbObraPresupCaracteristica" ADD COLUMN IF NOT EXISTS "Valor" double precision;
ALTER TABLE "tbObraPresupCaracteristica" ADD COLUMN IF NOT EXISTS "Secuencia" integer;
ALTER TABLE "tbObraPresupCaracteristica" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraPresupCaracteristica" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraPresupCaracteristica" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraPresupCentro
CREATE TABLE IF NOT EXISTS "tbObraPresupCentro" ("IDLineaCentro" integer NOT NULL, PRIMARY KEY ("IDLineaCentro"));
ALTER TABLE "tbObraPresupCentro" ADD COLUMN IF NOT EXISTS "Secuencia" integer;
ALTER TABLE "tbObraPresupCentro" ADD COLUMN IF NOT EXISTS "TipoIncremento" integer;
ALTER TABLE "tbObraPresupCentro" ADD COLUMN IF NOT EXISTS "Facturable" boolean;
ALTER TABLE "tbObraPresupCentro" ADD COLUMN IF NOT EXISTS "TipoFacturacion" integer;
ALTER TABLE "tbObraPresupCentro" ADD COLUMN IF NOT EXISTS "Facturado" boolean;
ALTER TABLE "tbObraPresupCentro" ADD COLUMN IF NOT EXISTS "IDTrabajoIncremento" integer;
ALTER TABLE "tbObraPresupCentro" ADD COLUMN IF NOT EXISTS "Texto" text;
ALTER TABLE "tbObraPresupCentro" ADD COLUMN IF NOT EXISTS "CContable" varchar(300);
ALTER TABLE "tbObraPresupCentro" ADD COLUMN IF NOT EXISTS "Manual" boolean;
ALTER TABLE "tbObraPresupCentro" ADD COLUMN IF NOT EXISTS "QUnidad" double precision;
ALTER TABLE "tbObraPresupCentro" ADD COLUMN IF NOT EXISTS "PrecioVentaA" double precision;
ALTER TABLE "tbObraPresupCentro" ADD COLUMN IF NOT EXISTS "Dto1" double precision;
ALTER TABLE "tbObraPresupCentro" ADD COLUMN IF NOT EXISTS "Dto2" double precision;
ALTER TABLE "tbObraPresupCentro" ADD COLUMN IF NOT EXISTS "Dto3" double precision;
ALTER TABLE "tbObraPresupCentro" ADD COLUMN IF NOT EXISTS "DtoVenta1" double precision;
ALTER TABLE "tbObraPresupCentro" ADD COLUMN IF NOT EXISTS "DtoVenta2" double precision;
ALTER TABLE "tbObraPresupCentro" ADD COLUMN IF NOT EXISTS "DtoVenta3" double precision;
ALTER TABLE "tbObraPresupCentro" ADD COLUMN IF NOT EXISTS "UDValoracion" double precision;
ALTER TABLE "tbObraPresupCentro" ADD COLUMN IF NOT EXISTS "IDArticulo" varchar(25);
ALTER TABLE "tbObraPresupCentro" ADD COLUMN IF NOT EXISTS "IDLineaPadre" integer;
ALTER TABLE "tbObraPresupCentro" ADD COLUMN IF NOT EXISTS "Estado" integer;
ALTER TABLE "tbObraPresupCentro" ADD COLUMN IF NOT EXISTS "CodTrabajo" varchar(300);
ALTER TABLE "tbObraPresupCentro" ADD COLUMN IF NOT EXISTS "HorasUnidad" double precision;
ALTER TABLE "tbObraPresupCentro" ADD COLUMN IF NOT EXISTS "IDPresup" integer;
ALTER TABLE "tbObraPresupCentro" ADD COLUMN IF NOT EXISTS "IDTrabajoPresup" integer;
ALTER TABLE "tbObraPresupCentro" ADD COLUMN IF NOT EXISTS "QPresup" double precision;
ALTER TABLE "tbObraPresupCentro" ADD COLUMN IF NOT EXISTS "QPresupTrabajo" double precision;
ALTER TABLE "tbObraPresupCentro" ADD COLUMN IF NOT EXISTS "MargenPresup" double precision;
ALTER TABLE "tbObraPresupCentro" ADD COLUMN IF NOT EXISTS "IDCentro" varchar(25);
ALTER TABLE "tbObraPresupCentro" ADD COLUMN IF NOT EXISTS "DescCentro" varchar(300);
ALTER TABLE "tbObraPresupCentro" ADD COLUMN IF NOT EXISTS "HorasPresupCentro" double precision;
ALTER TABLE "tbObraPresupCentro" ADD COLUMN IF NOT EXISTS "TasaPresupCentroA" double precision;
ALTER TABLE "tbObraPresupCentro" ADD COLUMN IF NOT EXISTS "TasaEjecucionA" double precision;
ALTER TABLE "tbObraPresupCentro" ADD COLUMN IF NOT EXISTS "ImpPresupCentroA" double precision;
ALTER TABLE "tbObraPresupCentro" ADD COLUMN IF NOT EXISTS "ImpPresupCentroVentaA" double precision;
ALTER TABLE "tbObraPresupCentro" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraPresupCentro" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraPresupCentro" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraPresupGasto
CREATE TABLE IF NOT EXISTS "tbObraPresupGasto" ("IDLineaGasto" integer NOT NULL, PRIMARY KEY ("IDLineaGasto"));
ALTER TABLE "tbObraPresupGasto" ADD COLUMN IF NOT EXISTS "Secuencia" integer;
ALTER TABLE "tbObraPresupGasto" ADD COLUMN IF NOT EXISTS "TipoIncremento" integer;
ALTER TABLE "tbObraPresupGasto" ADD COLUMN IF NOT EXISTS "Facturable" boolean;
ALTER TABLE "tbObraPresupGasto" ADD COLUMN IF NOT EXISTS "TipoFacturacion" integer;
ALTER TABLE "tbObraPresupGasto" ADD COLUMN IF NOT EXISTS "Facturado" boolean;
ALTER TABLE "tbObraPresupGasto" ADD COLUMN IF NOT EXISTS "IDTrabajoIncremento" integer;
ALTER TABLE "tbObraPresupGasto" ADD COLUMN IF NOT EXISTS "Texto" text;
ALTER TABLE "tbObraPresupGasto" ADD COLUMN IF NOT EXISTS "CContable" varchar(300);
ALTER TABLE "tbObraPresupGasto" ADD COLUMN IF NOT EXISTS "Manual" boolean;
ALTER TABLE "tbObraPresupGasto" ADD COLUMN IF NOT EXISTS "QUnidad" double precision;
ALTER TABLE "tbObraPresupGasto" ADD COLUMN IF NOT EXISTS "PrecioVentaA" double precision;
ALTER TABLE "tbObraPresupGasto" ADD COLUMN IF NOT EXISTS "Dto1" double precision;
ALTER TABLE "tbObraPresupGasto" ADD COLUMN IF NOT EXISTS "Dto2" double precision;
ALTER TABLE "tbObraPresupGasto" ADD COLUMN IF NOT EXISTS "Dto3" double precision;
ALTER TABLE "tbObraPresupGasto" ADD COLUMN IF NOT EXISTS "DtoVenta1" double precision;
ALTER TABLE "tbObraPresupGasto" ADD COLUMN IF NOT EXISTS "DtoVenta2" double precision;
ALTER TABLE "tbObraPresupGasto" ADD COLUMN IF NOT EXISTS "DtoVenta3" double precision;
ALTER TABLE "tbObraPresupGasto" ADD COLUMN IF NOT EXISTS "UDValoracion" double precision;
ALTER TABLE "tbObraPresupGasto" ADD COLUMN IF NOT EXISTS "IDArticulo" varchar(25);
ALTER TABLE "tbObraPresupGasto" ADD COLUMN IF NOT EXISTS "IDLineaPadre" integer;
ALTER TABLE "tbObraPresupGasto" ADD COLUMN IF NOT EXISTS "Estado" integer;
ALTER TABLE "tbObraPresupGasto" ADD COLUMN IF NOT EXISTS "CodTrabajo" varchar(300);
ALTER TABLE "tbObraPresupGasto" ADD COLUMN IF NOT EXISTS "HorasUnidad" double precision;
ALTER TABLE "tbObraPresupGasto" ADD COLUMN IF NOT EXISTS "IDPresup" integer;
ALTER TABLE "tbObraPresupGasto" ADD COLUMN IF NOT EXISTS "IDTrabajoPresup" integer;
ALTER TABLE "tbObraPresupGasto" ADD COLUMN IF NOT EXISTS "QPresup" double precision;
ALTER TABLE "tbObraPresupGasto" ADD COLUMN IF NOT EXISTS "QPresupTrabajo" double precision;
ALTER TABLE "tbObraPresupGasto" ADD COLUMN IF NOT EXISTS "MargenPresup" double precision;
ALTER TABLE "tbObraPresupGasto" ADD COLUMN IF NOT EXISTS "IDGasto" varchar(25);
ALTER TABLE "tbObraPresupGasto" ADD COLUMN IF NOT EXISTS "DescGasto" varchar(300);
ALTER TABLE "tbObraPresupGasto" ADD COLUMN IF NOT EXISTS "ImpPresupGastoA" double precision;
ALTER TABLE "tbObraPresupGasto" ADD COLUMN IF NOT EXISTS "ImpPresupGastoVentaA" double precision;
ALTER TABLE "tbObraPresupGasto" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraPresupGasto" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraPresupGasto" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraPresupMOD
CREATE TABLE IF NOT EXISTS "tbObraPresupMOD" ("IDLineaMOD" integer NOT NULL, PRIMARY KEY ("IDLineaMOD"));
ALTER TABLE "tbObraPresupMOD" ADD COLUMN IF NOT EXISTS "Secuencia" integer;
ALTER TABLE "tbObraPresupMOD" ADD COLUMN IF NOT EXISTS "TipoIncremento" integer;
ALTER TABLE "tbObraPresupMOD" ADD COLUMN IF NOT EXISTS "Facturable" boolean;
ALTER TABLE "tbObraPresupMOD" ADD COLUMN IF NOT EXISTS "TipoFacturacion" integer;
ALTER TABLE "tbObraPresupMOD" ADD COLUMN IF NOT EXISTS "Facturado" boolean;
ALTER TABLE "tbObraPresupMOD" ADD COLUMN IF NOT EXISTS "IDTrabajoIncremento" integer;
ALTER TABLE "tbObraPresupMOD" ADD COLUMN IF NOT EXISTS "Texto" text;
ALTER TABLE "tbObraPresupMOD" ADD COLUMN IF NOT EXISTS "CContable" varchar(300);
ALTER TABLE "tbObraPresupMOD" ADD COLUMN IF NOT EXISTS "Manual" boolean;
ALTER TABLE "tbObraPresupMOD" ADD COLUMN IF NOT EXISTS "QUnidad" double precision;
ALTER TABLE "tbObraPresupMOD" ADD COLUMN IF NOT EXISTS "PrecioVentaA" double precision;
ALTER TABLE "tbObraPresupMOD" ADD COLUMN IF NOT EXISTS "Dto1" double precision;
ALTER TABLE "tbObraPresupMOD" ADD COLUMN IF NOT EXISTS "Dto2" double precision;
ALTER TABLE "tbObraPresupMOD" ADD COLUMN IF NOT EXISTS "Dto3" double precision;
ALTER TABLE "tbObraPresupMOD" ADD COLUMN IF NOT EXISTS "DtoVenta1" double precision;
ALTER TABLE "tbObraPresupMOD" ADD COLUMN IF NOT EXISTS "DtoVenta2" double precision;
ALTER TABLE "tbObraPresupMOD" ADD COLUMN IF NOT EXISTS "DtoVenta3" double precision;
ALTER TABLE "tbObraPresupMOD" ADD COLUMN IF NOT EXISTS "UDValoracion" double precision;
ALTER TABLE "tbObraPresupMOD" ADD COLUMN IF NOT EXISTS "IDArticulo" varchar(25);
ALTER TABLE "tbObraPresupMOD" ADD COLUMN IF NOT EXISTS "IDLineaPadre" integer;
ALTER TABLE "tbObraPresupMOD" ADD COLUMN IF NOT EXISTS "Estado" integer;
ALTER TABLE "tbObraPresupMOD" ADD COLUMN IF NOT EXISTS "CodTrabajo" varchar(300);
ALTER TABLE "tbObraPresupMOD" ADD COLUMN IF NOT EXISTS "HorasUnidad" double precision;
ALTER TABLE "tbObraPresupMOD" ADD COLUMN IF NOT EXISTS "IDPresup" integer;
ALTER TABLE "tbObraPresupMOD" ADD COLUMN IF NOT EXISTS "IDTrabajoPresup" integer;
ALTER TABLE "tbObraPresupMOD" ADD COLUMN IF NOT EXISTS "QPresup" double precision;
ALTER TABLE "tbObraPresupMOD" ADD COLUMN IF NOT EXISTS "QPresupTrabajo" double precision;
ALTER TABLE "tbObraPresupMOD" ADD COLUMN IF NOT EXISTS "MargenPresup" double precision;
ALTER TABLE "tbObraPresupMOD" ADD COLUMN IF NOT EXISTS "IDCategoria" varchar(25);
ALTER TABLE "tbObraPresupMOD" ADD COLUMN IF NOT EXISTS "DescCategoria" varchar(300);
ALTER TABLE "tbObraPresupMOD" ADD COLUMN IF NOT EXISTS "IDHora" varchar(25);
ALTER TABLE "tbObraPresupMOD" ADD COLUMN IF NOT EXISTS "DesHora" varchar(300);
ALTER TABLE "tbObraPresupMOD" ADD COLUMN IF NOT EXISTS "DescHora" varchar(300);
ALTER TABLE "tbObraPresupMOD" ADD COLUMN IF NOT EXISTS "IDOficio" varchar(25);
ALTER TABLE "tbObraPresupMOD" ADD COLUMN IF NOT EXISTS "IDOperario" varchar(25);
ALTER TABLE "tbObraPresupMOD" ADD COLUMN IF NOT EXISTS "HorasPresupMod" double precision;
ALTER TABLE "tbObraPresupMOD" ADD COLUMN IF NOT EXISTS "TasaPresupModA" double precision;
ALTER TABLE "tbObraPresupMOD" ADD COLUMN IF NOT EXISTS "ImpPresupModA" double precision;
ALTER TABLE "tbObraPresupMOD" ADD COLUMN IF NOT EXISTS "ImpPresupModVentaA" double precision;
ALTER TABLE "tbObraPresupMOD" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraPresupMOD" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraPresupMOD" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraPresupMaterial
CREATE TABLE IF NOT EXISTS "tbObraPresupMaterial" ("IDLineaMaterial" integer NOT NULL, PRIMARY KEY ("IDLineaMaterial"));
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "Secuencia" integer;
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "TipoIncremento" integer;
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "Facturable" boolean;
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "TipoFacturacion" integer;
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "Facturado" boolean;
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "IDTrabajoIncremento" integer;
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "Texto" text;
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "CContable" varchar(300);
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "Manual" boolean;
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "QUnidad" double precision;
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "PrecioVentaA" double precision;
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "Dto1" double precision;
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "Dto2" double precision;
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "Dto3" double precision;
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "DtoVenta1" double precision;
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "DtoVenta2" double precision;
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "DtoVenta3" double precision;
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "UDValoracion" double precision;
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "IDArticulo" varchar(25);
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "IDLineaPadre" integer;
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "Estado" integer;
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "CodTrabajo" varchar(300);
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "HorasUnidad" double precision;
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "IDPresup" integer;
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "IDTrabajoPresup" integer;
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "QPresup" double precision;
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "QPresupTrabajo" double precision;
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "MargenPresup" double precision;
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "IDMaterial" varchar(25);
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "DescMaterial" varchar(300);
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "IDAlmacen" varchar(25);
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "IDProveedor" varchar(25);
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "IDUDInterna" varchar(25);
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "IDUDVenta" varchar(25);
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "IDUDCompra" varchar(25);
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "IDTipoIva" varchar(25);
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "CCVenta" varchar(300);
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "CCCompra" varchar(300);
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "PrecioPresupMatA" double precision;
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "ImpPresupMatA" double precision;
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "ImpPresupMatVentaA" double precision;
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "Lote" varchar(300);
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "NSerie" varchar(300);
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "Expedible" boolean;
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "TipoFactAlquiler" integer;
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "Cantidad" double precision;
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "Precio" double precision;
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "SeguimientoTarifa" varchar(300);
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "DescArticulo" varchar(300);
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "IDFormaPago" varchar(25);
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "IDCondicionPago" varchar(25);
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "IDDiaPago" varchar(25);
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "IDMoneda" varchar(25);
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "NoFacturarDiasMinimos" boolean;
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "Activo" boolean;
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "Fecha" timestamp;
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "FechaPresup" timestamp;
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "IDCliente" varchar(25);
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraPresupMaterial" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraPresupMedicion
CREATE TABLE IF NOT EXISTS "tbObraPresupMedicion" ("IDMedicion" integer NOT NULL, PRIMARY KEY ("IDMedicion"));
ALTER TABLE "tbObraPresupMedicion" ADD COLUMN IF NOT EXISTS "IDPresup" integer;
ALTER TABLE "tbObraPresupMedicion" ADD COLUMN IF NOT EXISTS "IDTrabajoPresup" integer;
ALTER TABLE "tbObraPresupMedicion" ADD COLUMN IF NOT EXISTS "Descripcion" varchar(300);
ALTER TABLE "tbObraPresupMedicion" ADD COLUMN IF NOT EXISTS "QPI" double precision;
ALTER TABLE "tbObraPresupMedicion" ADD COLUMN IF NOT EXISTS "Largo" double precision;
ALTER TABLE "tbObraPresupMedicion" ADD COLUMN IF NOT EXISTS "Alto" double precision;
ALTER TABLE "tbObraPresupMedicion" ADD COLUMN IF NOT EXISTS "Ancho" double precision;
ALTER TABLE "tbObraPresupMedicion" ADD COLUMN IF NOT EXISTS "Total" double precision;
ALTER TABLE "tbObraPresupMedicion" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraPresupMedicion" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraPresupMedicion" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraPresupVarios
CREATE TABLE IF NOT EXISTS "tbObraPresupVarios" ("IDLineaVarios" integer NOT NULL, PRIMARY KEY ("IDLineaVarios"));
ALTER TABLE "tbObraPresupVarios" ADD COLUMN IF NOT EXISTS "Secuencia" integer;
ALTER TABLE "tbObraPresupVarios" ADD COLUMN IF NOT EXISTS "TipoIncremento" integer;
ALTER TABLE "tbObraPresupVarios" ADD COLUMN IF NOT EXISTS "Facturable" boolean;
ALTER TABLE "tbObraPresupVarios" ADD COLUMN IF NOT EXISTS "TipoFacturacion" integer;
ALTER TABLE "tbObraPresupVarios" ADD COLUMN IF NOT EXISTS "Facturado" boolean;
ALTER TABLE "tbObraPresupVarios" ADD COLUMN IF NOT EXISTS "IDTrabajoIncremento" integer;
ALTER TABLE "tbObraPresupVarios" ADD COLUMN IF NOT EXISTS "Texto" text;
ALTER TABLE "tbObraPresupVarios" ADD COLUMN IF NOT EXISTS "CContable" varchar(300);
ALTER TABLE "tbObraPresupVarios" ADD COLUMN IF NOT EXISTS "Manual" boolean;
ALTER TABLE "tbObraPresupVarios" ADD COLUMN IF NOT EXISTS "QUnidad" double precision;
ALTER TABLE "tbObraPresupVarios" ADD COLUMN IF NOT EXISTS "PrecioVentaA" double precision;
ALTER TABLE "tbObraPresupVarios" ADD COLUMN IF NOT EXISTS "Dto1" double precision;
ALTER TABLE "tbObraPresupVarios" ADD COLUMN IF NOT EXISTS "Dto2" double precision;
ALTER TABLE "tbObraPresupVarios" ADD COLUMN IF NOT EXISTS "Dto3" double precision;
ALTER TABLE "tbObraPresupVarios" ADD COLUMN IF NOT EXISTS "DtoVenta1" double precision;
ALTER TABLE "tbObraPresupVarios" ADD COLUMN IF NOT EXISTS "DtoVenta2" double precision;
ALTER TABLE "tbObraPresupVarios" ADD COLUMN IF NOT EXISTS "DtoVenta3" double precision;
ALTER TABLE "tbObraPresupVarios" ADD COLUMN IF NOT EXISTS "UDValoracion" double precision;
ALTER TABLE "tbObraPresupVarios" ADD COLUMN IF NOT EXISTS "IDArticulo" varchar(25);
ALTER TABLE "tbObraPresupVarios" ADD COLUMN IF NOT EXISTS "IDLineaPadre" integer;
ALTER TABLE "tbObraPresupVarios" ADD COLUMN IF NOT EXISTS "Estado" integer;
ALTER TABLE "tbObraPresupVarios" ADD COLUMN IF NOT EXISTS "CodTrabajo" varchar(300);
ALTER TABLE "tbObraPresupVarios" ADD COLUMN IF NOT EXISTS "HorasUnidad" double precision;
ALTER TABLE "tbObraPresupVarios" ADD COLUMN IF NOT EXISTS "IDPresup" integer;
ALTER TABLE "tbObraPresupVarios" ADD COLUMN IF NOT EXISTS "IDTrabajoPresup" integer;
ALTER TABLE "tbObraPresupVarios" ADD COLUMN IF NOT EXISTS "QPresup" double precision;
ALTER TABLE "tbObraPresupVarios" ADD COLUMN IF NOT EXISTS "QPresupTrabajo" double precision;
ALTER TABLE "tbObraPresupVarios" ADD COLUMN IF NOT EXISTS "MargenPresup" double precision;
ALTER TABLE "tbObraPresupVarios" ADD COLUMN IF NOT EXISTS "IDVarios" varchar(25);
ALTER TABLE "tbObraPresupVarios" ADD COLUMN IF NOT EXISTS "DescVarios" varchar(300);
ALTER TABLE "tbObraPresupVarios" ADD COLUMN IF NOT EXISTS "ImpPresupVariosA" double precision;
ALTER TABLE "tbObraPresupVarios" ADD COLUMN IF NOT EXISTS "ImpPresupVariosVentaA" double precision;
ALTER TABLE "tbObraPresupVarios" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraPresupVarios" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraPresupVarios" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraPromoClaseLocal
CREATE TABLE IF NOT EXISTS "tbObraPromoClaseLocal" ("IDClaseLocal" varchar(25) NOT NULL, PRIMARY KEY ("IDClaseLocal"));
ALTER TABLE "tbObraPromoClaseLocal" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraPromoClaseLocal" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraPromoClaseLocal" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraPromoClaseVencimiento
CREATE TABLE IF NOT EXISTS "tbObraPromoClaseVencimiento" ("IDPromoClaseVencimiento" integer NOT NULL, PRIMARY KEY ("IDPromoClaseVencimiento"));
ALTER TABLE "tbObraPromoClaseVencimiento" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraPromoClaseVencimiento" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraPromoClaseVencimiento" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraPromoClienteComprador
CREATE TABLE IF NOT EXISTS "tbObraPromoClienteComprador" ("IDComprador" integer NOT NULL, PRIMARY KEY ("IDComprador"));
ALTER TABLE "tbObraPromoClienteComprador" ADD COLUMN IF NOT EXISTS "CodPostal" varchar(300);
ALTER TABLE "tbObraPromoClienteComprador" ADD COLUMN IF NOT EXISTS "DescComprador" varchar(300);
ALTER TABLE "tbObraPromoClienteComprador" ADD COLUMN IF NOT EXISTS "Direccion" varchar(300);
ALTER TABLE "tbObraPromoClienteComprador" ADD COLUMN IF NOT EXISTS "DniContacto" varchar(300);
ALTER TABLE "tbObraPromoClienteComprador" ADD COLUMN IF NOT EXISTS "Email" varchar(300);
ALTER TABLE "tbObraPromoClienteComprador" ADD COLUMN IF NOT EXISTS "Fax" varchar(300);
ALTER TABLE "tbObraPromoClienteComprador" ADD COLUMN IF NOT EXISTS "IDCliente" varchar(25);
ALTER TABLE "tbObraPromoClienteComprador" ADD COLUMN IF NOT EXISTS "IDPais" varchar(25);
ALTER TABLE "tbObraPromoClienteComprador" ADD COLUMN IF NOT EXISTS "Marca" varchar(300);
ALTER TABLE "tbObraPromoClienteComprador" ADD COLUMN IF NOT EXISTS "OrdenContrato" varchar(300);
ALTER TABLE "tbObraPromoClienteComprador" ADD COLUMN IF NOT EXISTS "Poblacion" varchar(300);
ALTER TABLE "tbObraPromoClienteComprador" ADD COLUMN IF NOT EXISTS "Provincia" varchar(300);
ALTER TABLE "tbObraPromoClienteComprador" ADD COLUMN IF NOT EXISTS "Telefono" varchar(300);
ALTER TABLE "tbObraPromoClienteComprador" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraPromoClienteComprador" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraPromoClienteComprador" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraPromoLocal
CREATE TABLE IF NOT EXISTS "tbObraPromoLocal" ("IDLocal" integer NOT NULL, PRIMARY KEY ("IDLocal"));
ALTER TABLE "tbObraPromoLocal" ADD COLUMN IF NOT EXISTS "DescLocal" varchar(300);
ALTER TABLE "tbObraPromoLocal" ADD COLUMN IF NOT EXISTS "DescTipoLocal" varchar(300);
ALTER TABLE "tbObraPromoLocal" ADD COLUMN IF NOT EXISTS "DocContratoLocal" varchar(300);
ALTER TABLE "tbObraPromoLocal" ADD COLUMN IF NOT EXISTS "IDTipoLocal" varchar(25);
ALTER TABLE "tbObraPromoLocal" ADD COLUMN IF NOT EXISTS "QFichasGeneradas" integer;
ALTER TABLE "tbObraPromoLocal" ADD COLUMN IF NOT EXISTS "QVendida" double precision;
ALTER TABLE "tbObraPromoLocal" ADD COLUMN IF NOT EXISTS "Vendido" boolean;
ALTER TABLE "tbObraPromoLocal" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraPromoLocal" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraPromoLocal" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraPromoLocalClienteComprador
CREATE TABLE IF NOT EXISTS "tbObraPromoLocalClienteComprador" ("IDLocalClienteComprador" integer NOT NULL, PRIMARY KEY ("IDLocalClienteComprador"));
ALTER TABLE "tbObraPromoLocalClienteComprador" ADD COLUMN IF NOT EXISTS "IDCliente" varchar(25);
ALTER TABLE "tbObraPromoLocalClienteComprador" ADD COLUMN IF NOT EXISTS "IDComprador" integer;
ALTER TABLE "tbObraPromoLocalClienteComprador" ADD COLUMN IF NOT EXISTS "IDLocal" integer;
ALTER TABLE "tbObraPromoLocalClienteComprador" ADD COLUMN IF NOT EXISTS "Marca" varchar(300);
ALTER TABLE "tbObraPromoLocalClienteComprador" ADD COLUMN IF NOT EXISTS "OrdenContrato" varchar(300);
ALTER TABLE "tbObraPromoLocalClienteComprador" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraPromoLocalClienteComprador" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraPromoLocalClienteComprador" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraPromoLocalTrabajos
CREATE TABLE IF NOT EXISTS "tbObraPromoLocalTrabajos" ("IDLocal" integer NOT NULL, "IDTrabajo" integer NOT NULL, PRIMARY KEY ("IDLocal", "IDTrabajo"));
ALTER TABLE "tbObraPromoLocalTrabajos" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraPromoLocalTrabajos" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraPromoLocalTrabajos" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraPromoLocalVencimiento
CREATE TABLE IF NOT EXISTS "tbObraPromoLocalVencimiento" ("IDLocalVencimiento" integer NOT NULL, PRIMARY KEY ("IDLocalVencimiento"));
ALTER TABLE "tbObraPromoLocalVencimiento" ADD COLUMN IF NOT EXISTS "Facturado" boolean;
ALTER TABLE "tbObraPromoLocalVencimiento" ADD COLUMN IF NOT EXISTS "IDTipoIVA" varchar(25);
ALTER TABLE "tbObraPromoLocalVencimiento" ADD COLUMN IF NOT EXISTS "ImpVencimientoA" double precision;
ALTER TABLE "tbObraPromoLocalVencimiento" ADD COLUMN IF NOT EXISTS "ImpVentaA" double precision;
ALTER TABLE "tbObraPromoLocalVencimiento" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraPromoLocalVencimiento" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraPromoLocalVencimiento" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraPromoTipoLocal
CREATE TABLE IF NOT EXISTS "tbObraPromoTipoLocal" ("IDTipoLocal" varchar(25) NOT NULL, PRIMARY KEY ("IDTipoLocal"));
ALTER TABLE "tbObraPromoTipoLocal" ADD COLUMN IF NOT EXISTS "IDTipoIVA" varchar(25);
ALTER TABLE "tbObraPromoTipoLocal" ADD COLUMN IF NOT EXISTS "ImpVentaA" double precision;
ALTER TABLE "tbObraPromoTipoLocal" ADD COLUMN IF NOT EXISTS "PrecioGarajeA" double precision;
ALTER TABLE "tbObraPromoTipoLocal" ADD COLUMN IF NOT EXISTS "PrecioTrasteroA" double precision;
ALTER TABLE "tbObraPromoTipoLocal" ADD COLUMN IF NOT EXISTS "PrecioViviendaA" double precision;
ALTER TABLE "tbObraPromoTipoLocal" ADD COLUMN IF NOT EXISTS "QConstruida" double precision;
ALTER TABLE "tbObraPromoTipoLocal" ADD COLUMN IF NOT EXISTS "TotalLocales" double precision;
ALTER TABLE "tbObraPromoTipoLocal" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraPromoTipoLocal" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraPromoTipoLocal" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraPromoTipoLocalVencimiento
CREATE TABLE IF NOT EXISTS "tbObraPromoTipoLocalVencimiento" ("IDTipoLocalVencimiento" integer NOT NULL, PRIMARY KEY ("IDTipoLocalVencimiento"));
ALTER TABLE "tbObraPromoTipoLocalVencimiento" ADD COLUMN IF NOT EXISTS "IDTipoIVA" varchar(25);
ALTER TABLE "tbObraPromoTipoLocalVencimiento" ADD COLUMN IF NOT EXISTS "ImpVencimientoA" double precision;
ALTER TABLE "tbObraPromoTipoLocalVencimiento" ADD COLUMN IF NOT EXISTS "ImpVentaA" double precision;
ALTER TABLE "tbObraPromoTipoLocalVencimiento" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraPromoTipoLocalVencimiento" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraPromoTipoLocalVencimiento" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraPromoTipoVencimiento
CREATE TABLE IF NOT EXISTS "tbObraPromoTipoVencimiento" ("IDPromoTipoVencimiento" integer NOT NULL, PRIMARY KEY ("IDPromoTipoVencimiento"));
ALTER TABLE "tbObraPromoTipoVencimiento" ADD COLUMN IF NOT EXISTS "ImpVentaA" double precision;
ALTER TABLE "tbObraPromoTipoVencimiento" ADD COLUMN IF NOT EXISTS "ImporteA" double precision;
ALTER TABLE "tbObraPromoTipoVencimiento" ADD COLUMN IF NOT EXISTS "NumEfectos" integer;
ALTER TABLE "tbObraPromoTipoVencimiento" ADD COLUMN IF NOT EXISTS "TotalImporteCadencia" double precision;
ALTER TABLE "tbObraPromoTipoVencimiento" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraPromoTipoVencimiento" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraPromoTipoVencimiento" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraPromoVencimiento
CREATE TABLE IF NOT EXISTS "tbObraPromoVencimiento" ("IDPromoVencimiento" integer NOT NULL, PRIMARY KEY ("IDPromoVencimiento"));
ALTER TABLE "tbObraPromoVencimiento" ADD COLUMN IF NOT EXISTS "IDLocal" integer;
ALTER TABLE "tbObraPromoVencimiento" ADD COLUMN IF NOT EXISTS "IDPromoClaseVencimiento" integer;
ALTER TABLE "tbObraPromoVencimiento" ADD COLUMN IF NOT EXISTS "ImpAbonadoA" double precision;
ALTER TABLE "tbObraPromoVencimiento" ADD COLUMN IF NOT EXISTS "ImpVentaA" double precision;
ALTER TABLE "tbObraPromoVencimiento" ADD COLUMN IF NOT EXISTS "ImporteA" double precision;
ALTER TABLE "tbObraPromoVencimiento" ADD COLUMN IF NOT EXISTS "NumEfectos" integer;
ALTER TABLE "tbObraPromoVencimiento" ADD COLUMN IF NOT EXISTS "TipoVencimiento" integer;
ALTER TABLE "tbObraPromoVencimiento" ADD COLUMN IF NOT EXISTS "TotalImporteCadencia" double precision;
ALTER TABLE "tbObraPromoVencimiento" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraPromoVencimiento" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraPromoVencimiento" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraProveedor
CREATE TABLE IF NOT EXISTS "tbObraProveedor" ("IDObraProveedor" integer NOT NULL, PRIMARY KEY ("IDObraProveedor"));
ALTER TABLE "tbObraProveedor" ADD COLUMN IF NOT EXISTS "IDObra" integer;
ALTER TABLE "tbObraProveedor" ADD COLUMN IF NOT EXISTS "IDProveedor" varchar(25);
ALTER TABLE "tbObraProveedor" ADD COLUMN IF NOT EXISTS "Impuestos" integer;
ALTER TABLE "tbObraProveedor" ADD COLUMN IF NOT EXISTS "TipoRetencion" integer;
ALTER TABLE "tbObraProveedor" ADD COLUMN IF NOT EXISTS "FechaRetencion" timestamp;
ALTER TABLE "tbObraProveedor" ADD COLUMN IF NOT EXISTS "Periodo" integer;
ALTER TABLE "tbObraProveedor" ADD COLUMN IF NOT EXISTS "TipoPeriodo" integer;
ALTER TABLE "tbObraProveedor" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraProveedor" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraProveedor" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraRepresentante
CREATE TABLE IF NOT EXISTS "tbObraRepresentante" ("IDObraRepresentante" integer NOT NULL, PRIMARY KEY ("IDObraRepresentante"));
ALTER TABLE "tbObraRepresentante" ADD COLUMN IF NOT EXISTS "IDObra" integer;
ALTER TABLE "tbObraRepresentante" ADD COLUMN IF NOT EXISTS "IDRepresentante" varchar(25);
ALTER TABLE "tbObraRepresentante" ADD COLUMN IF NOT EXISTS "DescRepresentante" varchar(300);
ALTER TABLE "tbObraRepresentante" ADD COLUMN IF NOT EXISTS "Tipo" integer;
ALTER TABLE "tbObraRepresentante" ADD COLUMN IF NOT EXISTS "Comision" varchar(300);
ALTER TABLE "tbObraRepresentante" ADD COLUMN IF NOT EXISTS "DescArticulo" varchar(300);
ALTER TABLE "tbObraRepresentante" ADD COLUMN IF NOT EXISTS "DescFamilia" varchar(300);
ALTER TABLE "tbObraRepresentante" ADD COLUMN IF NOT EXISTS "DescSubFamilia" varchar(300);
ALTER TABLE "tbObraRepresentante" ADD COLUMN IF NOT EXISTS "DescTipo" varchar(300);
ALTER TABLE "tbObraRepresentante" ADD COLUMN IF NOT EXISTS "IDArticulo" varchar(25);
ALTER TABLE "tbObraRepresentante" ADD COLUMN IF NOT EXISTS "IDFamilia" varchar(25);
ALTER TABLE "tbObraRepresentante" ADD COLUMN IF NOT EXISTS "IDSubFamilia" varchar(25);
ALTER TABLE "tbObraRepresentante" ADD COLUMN IF NOT EXISTS "IDTipo" varchar(25);
ALTER TABLE "tbObraRepresentante" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraRepresentante" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraRepresentante" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraSubSubtipoTrabajo
CREATE TABLE IF NOT EXISTS "tbObraSubSubtipoTrabajo" ("IDTipoObra" varchar(25) NOT NULL, "IDTipoTrabajo" varchar(25) NOT NULL, "IDSubtipoTrabajo" varchar(25) NOT NULL, "IDSubSubtipoTrabajo" varchar(25) NOT NULL, PRIMARY KEY ("IDTipoObra", "IDTipoTrabajo", "IDSubtipoTrabajo", "IDSubSubtipoTrabajo"));
ALTER TABLE "tbObraSubSubtipoTrabajo" ADD COLUMN IF NOT EXISTS "DescSubSubtipoTrabajo" varchar(300);
ALTER TABLE "tbObraSubSubtipoTrabajo" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraSubSubtipoTrabajo" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraSubSubtipoTrabajo" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraSubtipoTrabajo
CREATE TABLE IF NOT EXISTS "tbObraSubtipoTrabajo" ("IDTipoObra" varchar(25) NOT NULL, "IDTipoTrabajo" varchar(25) NOT NULL, "IDSubtipoTrabajo" varchar(25) NOT NULL, PRIMARY KEY ("IDTipoObra", "IDTipoTrabajo", "IDSubtipoTrabajo"));
ALTER TABLE "tbObraSubtipoTrabajo" ADD COLUMN IF NOT EXISTS "DescSubtipoTrabajo" varchar(300);
ALTER TABLE "tbObraSubtipoTrabajo" ADD COLUMN IF NOT EXISTS "BdgAnalisis" varchar(300);
ALTER TABLE "tbObraSubtipoTrabajo" ADD COLUMN IF NOT EXISTS "FechaDesde" timestamp;
ALTER TABLE "tbObraSubtipoTrabajo" ADD COLUMN IF NOT EXISTS "FechaHasta" timestamp;
ALTER TABLE "tbObraSubtipoTrabajo" ADD COLUMN IF NOT EXISTS "IDAnalisis" varchar(25);
ALTER TABLE "tbObraSubtipoTrabajo" ADD COLUMN IF NOT EXISTS "Inversion" boolean;
ALTER TABLE "tbObraSubtipoTrabajo" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraSubtipoTrabajo" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraSubtipoTrabajo" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraTarea
CREATE TABLE IF NOT EXISTS "tbObraTarea" ("IDTarea" integer NOT NULL, PRIMARY KEY ("IDTarea"));
ALTER TABLE "tbObraTarea" ADD COLUMN IF NOT EXISTS "IDObra" integer;
ALTER TABLE "tbObraTarea" ADD COLUMN IF NOT EXISTS "IDTrabajo" integer;
ALTER TABLE "tbObraTarea" ADD COLUMN IF NOT EXISTS "DescTarea" varchar(300);
ALTER TABLE "tbObraTarea" ADD COLUMN IF NOT EXISTS "Estado" integer;
ALTER TABLE "tbObraTarea" ADD COLUMN IF NOT EXISTS "FechaFinPrev" timestamp;
ALTER TABLE "tbObraTarea" ADD COLUMN IF NOT EXISTS "FechaInicioPrev" timestamp;
ALTER TABLE "tbObraTarea" ADD COLUMN IF NOT EXISTS "FechaTarea" timestamp;
ALTER TABLE "tbObraTarea" ADD COLUMN IF NOT EXISTS "HorasPrev" double precision;
ALTER TABLE "tbObraTarea" ADD COLUMN IF NOT EXISTS "IDContador" varchar(25);
ALTER TABLE "tbObraTarea" ADD COLUMN IF NOT EXISTS "IDIncidencia" varchar(25);
ALTER TABLE "tbObraTarea" ADD COLUMN IF NOT EXISTS "IDOficio" varchar(25);
ALTER TABLE "tbObraTarea" ADD COLUMN IF NOT EXISTS "IDOperario" varchar(25);
ALTER TABLE "tbObraTarea" ADD COLUMN IF NOT EXISTS "IDOperarioSolicitante" varchar(25);
ALTER TABLE "tbObraTarea" ADD COLUMN IF NOT EXISTS "IDTareaPredefinida" integer;
ALTER TABLE "tbObraTarea" ADD COLUMN IF NOT EXISTS "IDTipoTarea" varchar(25);
ALTER TABLE "tbObraTarea" ADD COLUMN IF NOT EXISTS "Importe" double precision;
ALTER TABLE "tbObraTarea" ADD COLUMN IF NOT EXISTS "Incidencia" boolean;
ALTER TABLE "tbObraTarea" ADD COLUMN IF NOT EXISTS "Max" varchar(300);
ALTER TABLE "tbObraTarea" ADD COLUMN IF NOT EXISTS "NTarea" varchar(300);
ALTER TABLE "tbObraTarea" ADD COLUMN IF NOT EXISTS "Precio" double precision;
ALTER TABLE "tbObraTarea" ADD COLUMN IF NOT EXISTS "Prioridad" integer;
ALTER TABLE "tbObraTarea" ADD COLUMN IF NOT EXISTS "Secuencia" integer;
ALTER TABLE "tbObraTarea" ADD COLUMN IF NOT EXISTS "Texto" text;
ALTER TABLE "tbObraTarea" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraTarea" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraTarea" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraTarifaAlquiler
CREATE TABLE IF NOT EXISTS "tbObraTarifaAlquiler" ("IDObraTarifaAlquiler" integer NOT NULL, PRIMARY KEY ("IDObraTarifaAlquiler"));
ALTER TABLE "tbObraTarifaAlquiler" ADD COLUMN IF NOT EXISTS "IDObra" integer;
ALTER TABLE "tbObraTarifaAlquiler" ADD COLUMN IF NOT EXISTS "Tipo" integer;
ALTER TABLE "tbObraTarifaAlquiler" ADD COLUMN IF NOT EXISTS "TipoDato" integer;
ALTER TABLE "tbObraTarifaAlquiler" ADD COLUMN IF NOT EXISTS "IDArticulo" varchar(25);
ALTER TABLE "tbObraTarifaAlquiler" ADD COLUMN IF NOT EXISTS "DescArticulo" varchar(300);
ALTER TABLE "tbObraTarifaAlquiler" ADD COLUMN IF NOT EXISTS "IDTipo" varchar(25);
ALTER TABLE "tbObraTarifaAlquiler" ADD COLUMN IF NOT EXISTS "DescTipo" varchar(300);
ALTER TABLE "tbObraTarifaAlquiler" ADD COLUMN IF NOT EXISTS "IDFamilia" varchar(25);
ALTER TABLE "tbObraTarifaAlquiler" ADD COLUMN IF NOT EXISTS "DescFamilia" varchar(300);
ALTER TABLE "tbObraTarifaAlquiler" ADD COLUMN IF NOT EXISTS "IDTarifa" varchar(25);
ALTER TABLE "tbObraTarifaAlquiler" ADD COLUMN IF NOT EXISTS "DescTarifa" varchar(300);
ALTER TABLE "tbObraTarifaAlquiler" ADD COLUMN IF NOT EXISTS "Orden" integer;
ALTER TABLE "tbObraTarifaAlquiler" ADD COLUMN IF NOT EXISTS "Precio" double precision;
ALTER TABLE "tbObraTarifaAlquiler" ADD COLUMN IF NOT EXISTS "Dto1" double precision;
ALTER TABLE "tbObraTarifaAlquiler" ADD COLUMN IF NOT EXISTS "Dto2" double precision;
ALTER TABLE "tbObraTarifaAlquiler" ADD COLUMN IF NOT EXISTS "Dto3" double precision;
ALTER TABLE "tbObraTarifaAlquiler" ADD COLUMN IF NOT EXISTS "UDValoracion" double precision;
ALTER TABLE "tbObraTarifaAlquiler" ADD COLUMN IF NOT EXISTS "PorcentajeSeguro" double precision;
ALTER TABLE "tbObraTarifaAlquiler" ADD COLUMN IF NOT EXISTS "ImporteFijo" double precision;
ALTER TABLE "tbObraTarifaAlquiler" ADD COLUMN IF NOT EXISTS "PrecioSeguroFactAlquiler" double precision;
ALTER TABLE "tbObraTarifaAlquiler" ADD COLUMN IF NOT EXISTS "TipoCalculoSeguro" integer;
ALTER TABLE "tbObraTarifaAlquiler" ADD COLUMN IF NOT EXISTS "Especial" boolean;
ALTER TABLE "tbObraTarifaAlquiler" ADD COLUMN IF NOT EXISTS "SinDtoEnAlquiler" boolean;
ALTER TABLE "tbObraTarifaAlquiler" ADD COLUMN IF NOT EXISTS "TipoFactAlquiler" integer;
ALTER TABLE "tbObraTarifaAlquiler" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraTarifaAlquiler" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraTarifaAlquiler" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraTipo
CREATE TABLE IF NOT EXISTS "tbObraTipo" ("IDTipoObra" varchar(25) NOT NULL, PRIMARY KEY ("IDTipoObra"));
ALTER TABLE "tbObraTipo" ADD COLUMN IF NOT EXISTS "DescTipoObra" varchar(300);
ALTER TABLE "tbObraTipo" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraTipo" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraTipo" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraTipoTrabajo
CREATE TABLE IF NOT EXISTS "tbObraTipoTrabajo" ("IDTipoObra" varchar(25) NOT NULL, "IDTipoTrabajo" varchar(25) NOT NULL, PRIMARY KEY ("IDTipoObra", "IDTipoTrabajo"));
ALTER TABLE "tbObraTipoTrabajo" ADD COLUMN IF NOT EXISTS "DescTipoTrabajo" varchar(300);
ALTER TABLE "tbObraTipoTrabajo" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraTipoTrabajo" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraTipoTrabajo" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraTrabajo
CREATE TABLE IF NOT EXISTS "tbObraTrabajo" ("IDTrabajo" integer NOT NULL, PRIMARY KEY ("IDTrabajo"));
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "IDObra" integer;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "CodTrabajo" varchar(300);
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "DescTrabajo" varchar(300);
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "IDTrabajoPadre" integer;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "Nivel" integer;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "Secuencia" integer;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "TipoLinea" integer;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "Estado" integer;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "QPrev" double precision;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "QUnidad" double precision;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "QReal" double precision;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "QTotalCertificada" double precision;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "IDTipoObra" varchar(25);
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "IDTipoTrabajo" varchar(25);
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "IDSubtipoTrabajo" varchar(25);
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "SubSubTipoTrabajo" varchar(300);
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "Facturable" boolean;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "TipoFacturacion" integer;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "FechaInicio" timestamp;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "FechaFin" timestamp;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "IDUdMedida" varchar(25);
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "ImpPrevTrabajoA" double precision;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "ImpPrevTrabajoVentaA" double precision;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "ImpPrevQTrabajoA" double precision;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "ImpPrevQTrabajoVentaA" double precision;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "ImpRealTrabajoA" double precision;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "ImpFactTrabajoA" double precision;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "MargenPrevTrabajo" double precision;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "MargenRealTrabajo" double precision;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "NoAcumular" boolean;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "IDTrabajoControlRelacionado" integer;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "Fianza" double precision;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "FianzaContabilizada" boolean;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "FianzaCompensada" boolean;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "FechaOrden" timestamp;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "IDCobroContabilizacion" integer;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "IDCobroCompensacion" integer;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "CContable" varchar(300);
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "IDArticulo" varchar(25);
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "Periodificable" boolean;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "PorcIncrDecrPerido" double precision;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "Inversion" boolean;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "TipoFactAlquiler" integer;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "IDTrabajoPresup" integer;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "ImpPrevMatA" double precision;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "ImpPrevMatVentaA" double precision;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "ImpPrevQMatA" double precision;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "ImpPrevQMatVentaA" double precision;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "ImpRealMatA" double precision;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "ImpFactMatA" double precision;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "ImpPrevModA" double precision;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "ImpPrevModVentaA" double precision;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "ImpPrevQModA" double precision;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "ImpPrevQModVentaA" double precision;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "ImpRealModA" double precision;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "ImpFactModA" double precision;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "ImpPrevCentrosA" double precision;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "ImpPrevCentrosVentaA" double precision;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "ImpPrevQCentrosA" double precision;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "ImpPrevQCentrosVentaA" double precision;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "ImpRealCentrosA" double precision;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "ImpFactCentrosA" double precision;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "ImpPrevGastosA" double precision;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "ImpPrevGastosVentaA" double precision;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "ImpPrevQGastosA" double precision;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "ImpPrevQGastosVentaA" double precision;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "ImpRealGastosA" double precision;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "ImpFactGastosA" double precision;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "ImpPrevVariosA" double precision;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "ImpPrevVariosVentaA" double precision;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "ImpPrevQVariosA" double precision;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "ImpPrevQVariosVentaA" double precision;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "ImpRealVariosA" double precision;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "ImpFactVariosA" double precision;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "AplicarSobreUltimo" varchar(300);
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "AvanceCalculado" double precision;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "AvanceEstimado" double precision;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "Borrar" boolean;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "Centros" varchar(300);
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "CentrosControl" varchar(300);
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "CodPostal" varchar(300);
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "DescSituacionActividad" varchar(300);
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "DescSubTipoTrabajo" varchar(300);
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "DescTipoActividad" varchar(300);
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "DescTipoTrabajo" varchar(300);
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "Direccion" varchar(300);
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "DuracionPrev" integer;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "Fecha" timestamp;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "FechaActividad" timestamp;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "FechaAlta" timestamp;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "FechaAltaActividad" timestamp;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "Gastos" varchar(300);
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "GastosControl" varchar(300);
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "Hijos" text;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "Hora" timestamp;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "HoraActividad" varchar(300);
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "IDActividad" varchar(25);
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "IDAlbaran" integer;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "IDCentroGestion" varchar(25);
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "IDCliente" varchar(25);
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "IDCondicionPago" varchar(25);
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "IDContador" varchar(25);
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "IDContadorCodTrabajo" varchar(25);
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "IDDiaPago" varchar(25);
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "IDDireccion" integer;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "IDFormaPago" varchar(25);
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "IDMoneda" varchar(25);
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "IDOperarioOS" varchar(25);
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "IDPersona" integer;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "IDProveedor" varchar(25);
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "IDSituacionActividad" varchar(25);
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "IDTipoActividad" varchar(25);
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "IDTipoAlbaran" varchar(25);
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "IDTipoIva" varchar(25);
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "IDTipoVencimiento" integer;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "IDTrabajoOrigen" integer;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "ListaMaterial" varchar(300);
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "MOD" varchar(300);
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "MODControl" varchar(300);
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "Material" varchar(300);
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "MaterialControl" varchar(300);
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "Medicion" varchar(300);
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "MedicionControl" varchar(300);
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "Nombre" varchar(300);
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "NumeroPedido" varchar(300);
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "Periodo" integer;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "Poblacion" varchar(300);
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "Provincia" varchar(300);
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "QPrevPadre" double precision;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "Qpendiente" double precision;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "Telefono1" varchar(300);
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "Texto" text;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "TextoActividad" text;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "TextoContacto" text;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "TipoMnto" integer;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "TipoPeriodo" integer;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "ValorProvisional" double precision;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "Varios" varchar(300);
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "VariosControl" varchar(300);
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraTrabajoAnalitica
CREATE TABLE IF NOT EXISTS "tbObraTrabajoAnalitica" ("IDTrabajo" integer NOT NULL, "IDCentroCoste" varchar(25) NOT NULL, PRIMARY KEY ("IDTrabajo", "IDCentroCoste"));
ALTER TABLE "tbObraTrabajoAnalitica" ADD COLUMN IF NOT EXISTS "Porcentaje" double precision;
ALTER TABLE "tbObraTrabajoAnalitica" ADD COLUMN IF NOT EXISTS "Importe" double precision;
ALTER TABLE "tbObraTrabajoAnalitica" ADD COLUMN IF NOT EXISTS "ImporteA" double precision;
ALTER TABLE "tbObraTrabajoAnalitica" ADD COLUMN IF NOT EXISTS "ImporteB" double precision;
ALTER TABLE "tbObraTrabajoAnalitica" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraTrabajoAnalitica" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraTrabajoAnalitica" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraTrabajoAvance
CREATE TABLE IF NOT EXISTS "tbObraTrabajoAvance" ("IDAvance" integer NOT NULL, PRIMARY KEY ("IDAvance"));
ALTER TABLE "tbObraTrabajoAvance" ADD COLUMN IF NOT EXISTS "IDTrabajo" integer;
ALTER TABLE "tbObraTrabajoAvance" ADD COLUMN IF NOT EXISTS "FechaInicio" timestamp;
ALTER TABLE "tbObraTrabajoAvance" ADD COLUMN IF NOT EXISTS "FechaFin" timestamp;
ALTER TABLE "tbObraTrabajoAvance" ADD COLUMN IF NOT EXISTS "AvanceAutomatico" boolean;
ALTER TABLE "tbObraTrabajoAvance" ADD COLUMN IF NOT EXISTS "Cerrado" boolean;
ALTER TABLE "tbObraTrabajoAvance" ADD COLUMN IF NOT EXISTS "AvancePrevisto" double precision;
ALTER TABLE "tbObraTrabajoAvance" ADD COLUMN IF NOT EXISTS "AvanceRealCliente" double precision;
ALTER TABLE "tbObraTrabajoAvance" ADD COLUMN IF NOT EXISTS "AvanceRealProduccion" double precision;
ALTER TABLE "tbObraTrabajoAvance" ADD COLUMN IF NOT EXISTS "PorcentajePrevisto" double precision;
ALTER TABLE "tbObraTrabajoAvance" ADD COLUMN IF NOT EXISTS "PorcentajeRealCliente" double precision;
ALTER TABLE "tbObraTrabajoAvance" ADD COLUMN IF NOT EXISTS "PorcentajeRealProduccion" double precision;
ALTER TABLE "tbObraTrabajoAvance" ADD COLUMN IF NOT EXISTS "QPrevTrabajo" double precision;
ALTER TABLE "tbObraTrabajoAvance" ADD COLUMN IF NOT EXISTS "Periodo" integer;
ALTER TABLE "tbObraTrabajoAvance" ADD COLUMN IF NOT EXISTS "TipoPeriodo" integer;
ALTER TABLE "tbObraTrabajoAvance" ADD COLUMN IF NOT EXISTS "AvReal" double precision;
ALTER TABLE "tbObraTrabajoAvance" ADD COLUMN IF NOT EXISTS "PeriodoRecalculado" boolean;
ALTER TABLE "tbObraTrabajoAvance" ADD COLUMN IF NOT EXISTS "AvancePrevistoCliente" double precision;
ALTER TABLE "tbObraTrabajoAvance" ADD COLUMN IF NOT EXISTS "PorcentajePrevistoCliente" double precision;
ALTER TABLE "tbObraTrabajoAvance" ADD COLUMN IF NOT EXISTS "AvancePrevistoProduccion" double precision;
ALTER TABLE "tbObraTrabajoAvance" ADD COLUMN IF NOT EXISTS "PorcentajePrevistoProduccion" double precision;
ALTER TABLE "tbObraTrabajoAvance" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraTrabajoAvance" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraTrabajoAvance" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraTrabajoFacturacion
CREATE TABLE IF NOT EXISTS "tbObraTrabajoFacturacion" ("IDVencimiento" integer NOT NULL, PRIMARY KEY ("IDVencimiento"));
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "IDObra" integer;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "IDTrabajo" integer;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "IDTipoVencimiento" integer;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "FechaVencimiento" timestamp;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "DescVencimiento" varchar(300);
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "IDArticulo" varchar(25);
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "DescArticulo" varchar(300);
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "IDLineaMaterial" integer;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "IDLineaMOD" integer;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "IDLineaCentro" integer;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "IDLineaGasto" integer;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "IDLineaVarios" integer;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "IDLineaMaterialControl" integer;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "IDLineaMODControl" integer;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "IDLineaGastoControl" integer;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "IDFormaPago" varchar(25);
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "IDCondicionPago" varchar(25);
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "IDDiaPago" varchar(25);
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "IDMoneda" varchar(25);
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "CambioA" double precision;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "CambioB" double precision;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "SeguroCambio" boolean;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "IDTipoIva" varchar(25);
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "IdClienteBanco" integer;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "IDCliente" varchar(25);
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "QInterna" double precision;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "PrecioVtoA" double precision;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "ImpVencimientoA" double precision;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "ImpIvaA" double precision;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "ImpTotalA" double precision;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "TipoFactura" integer;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "Facturado" boolean;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "IDFactura" integer;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "IDLineaFactura" integer;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "CContable" varchar(300);
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "IDCContable" varchar(25);
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "CerrarAlbaranAlquiler" boolean;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "ConsumoAlquiler" boolean;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "DescConcepto" varchar(300);
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "DescMaterial" varchar(300);
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "DescObra" varchar(300);
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "DescTrabajo" varchar(300);
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "DiaFacturacion" integer;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "Dto1" double precision;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "Dto2" double precision;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "Dto3" double precision;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "DtoVenta1" double precision;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "DtoVenta2" double precision;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "DtoVenta3" double precision;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "EnMonedaA" boolean;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "Especial" boolean;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "EstadoFactura" integer;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "FactDiasMinimosObra" boolean;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "FechaAlbaran" timestamp;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "FechaAlquiler" timestamp;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "FechaDesdeAlquiler" timestamp;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "FechaDesdeFacturar" timestamp;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "FechaHastaAlquiler" timestamp;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "FechaHastaFacturar" timestamp;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "HorasFactMod" double precision;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "IDAlbaran" integer;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "IDAlbaranRetorno" integer;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "IDAlbaranVentaOrigen" integer;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "IDAlmacen" varchar(25);
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "IDCentroGestion" varchar(25);
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "IDConcepto" varchar(25);
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "IDLineaAlbaran" integer;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "IDLineaAlbaranRetorno" integer;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "IDLineaAlbaranVentaOrigen" integer;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "IDMaterial" varchar(25);
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "IDMntoOTControl" integer;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "IDOT" integer;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "ImpFactGastoA" double precision;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "ImpPrevQTrabajoVentaA" double precision;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "ImpVencimiento" double precision;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "Importe" double precision;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "ImporteTotalTrabajoA" double precision;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "ImporteVentaA" double precision;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "Lote" varchar(300);
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "MarcaVencimientos" boolean;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "MntoOTControlLinea" varchar(300);
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "NrOT" varchar(300);
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "Pagado" boolean;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "Precio" double precision;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "PrecioA" double precision;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "PrecioVenta" double precision;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "PrecioVentaA" double precision;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "PrecioVto" double precision;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "QAFacturar" double precision;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "QConsumida" double precision;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "QFacturada" double precision;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "QReal" double precision;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "QServida" double precision;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "QTiempo" double precision;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "QTiempoIncidencias" double precision;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "Regalo" boolean;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "Seguimiento" text;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "TiempoOperario" double precision;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "Tipo" integer;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "TipoFactAlquiler" integer;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraTrabajoFacturacion" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraTrabajoIncidenciasAlq
CREATE TABLE IF NOT EXISTS "tbObraTrabajoIncidenciasAlq" ("IDTrabajoIncidenciasAlq" integer NOT NULL, PRIMARY KEY ("IDTrabajoIncidenciasAlq"));
ALTER TABLE "tbObraTrabajoIncidenciasAlq" ADD COLUMN IF NOT EXISTS "IDObra" integer;
ALTER TABLE "tbObraTrabajoIncidenciasAlq" ADD COLUMN IF NOT EXISTS "IDTrabajo" integer;
ALTER TABLE "tbObraTrabajoIncidenciasAlq" ADD COLUMN IF NOT EXISTS "CodTrabajo" varchar(300);
ALTER TABLE "tbObraTrabajoIncidenciasAlq" ADD COLUMN IF NOT EXISTS "IDObraIncidenciasAlq" integer;
ALTER TABLE "tbObraTrabajoIncidenciasAlq" ADD COLUMN IF NOT EXISTS "IDIncidenciasAlquiler" varchar(25);
ALTER TABLE "tbObraTrabajoIncidenciasAlq" ADD COLUMN IF NOT EXISTS "DescIncidenciasAlquiler" varchar(300);
ALTER TABLE "tbObraTrabajoIncidenciasAlq" ADD COLUMN IF NOT EXISTS "FechaIncidencia" timestamp;
ALTER TABLE "tbObraTrabajoIncidenciasAlq" ADD COLUMN IF NOT EXISTS "Texto" text;
ALTER TABLE "tbObraTrabajoIncidenciasAlq" ADD COLUMN IF NOT EXISTS "AfectaFactura" integer;
ALTER TABLE "tbObraTrabajoIncidenciasAlq" ADD COLUMN IF NOT EXISTS "PorcentajeFact" double precision;
ALTER TABLE "tbObraTrabajoIncidenciasAlq" ADD COLUMN IF NOT EXISTS "Imprimible" boolean;
ALTER TABLE "tbObraTrabajoIncidenciasAlq" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraTrabajoIncidenciasAlq" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraTrabajoIncidenciasAlq" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraTrabajoOperario
CREATE TABLE IF NOT EXISTS "tbObraTrabajoOperario" ("IDTrabajoOpe" integer NOT NULL, PRIMARY KEY ("IDTrabajoOpe"));
ALTER TABLE "tbObraTrabajoOperario" ADD COLUMN IF NOT EXISTS "IDObra" integer;
ALTER TABLE "tbObraTrabajoOperario" ADD COLUMN IF NOT EXISTS "IDTrabajo" integer;
ALTER TABLE "tbObraTrabajoOperario" ADD COLUMN IF NOT EXISTS "IDOperario" varchar(25);
ALTER TABLE "tbObraTrabajoOperario" ADD COLUMN IF NOT EXISTS "IDOficio" varchar(25);
ALTER TABLE "tbObraTrabajoOperario" ADD COLUMN IF NOT EXISTS "DescOficio" varchar(300);
ALTER TABLE "tbObraTrabajoOperario" ADD COLUMN IF NOT EXISTS "DescOperario" varchar(300);
ALTER TABLE "tbObraTrabajoOperario" ADD COLUMN IF NOT EXISTS "HorasPrev" double precision;
ALTER TABLE "tbObraTrabajoOperario" ADD COLUMN IF NOT EXISTS "HorasPrevMod" double precision;
ALTER TABLE "tbObraTrabajoOperario" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraTrabajoOperario" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraTrabajoOperario" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraTrabajoPresup
CREATE TABLE IF NOT EXISTS "tbObraTrabajoPresup" ("IDTrabajoPresup" integer NOT NULL, PRIMARY KEY ("IDTrabajoPresup"));
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "IDPresup" integer;
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "NumeroPedido" varchar(300);
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "CodTrabajo" varchar(300);
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "DescTrabajo" varchar(300);
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "IDTrabajoPresupPadre" integer;
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "Nivel" integer;
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "Secuencia" integer;
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "TipoLinea" integer;
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "QPresup" double precision;
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "QUnidad" double precision;
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "IDTipoObra" varchar(25);
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "IDTipoTrabajo" varchar(25);
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "IDSubtipoTrabajo" varchar(25);
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "ImpPresupTrabajoA" double precision;
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "ImpPresupTrabajoVentaA" double precision;
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "ImpPresupQTrabajoA" double precision;
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "ImpPresupQTrabajoVentaA" double precision;
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "MargenPresupTrabajo" double precision;
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "NoAcumular" boolean;
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "IDUdMedida" varchar(25);
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "Texto" text;
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "Facturable" boolean;
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "TipoFacturacion" integer;
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "IDArticulo" varchar(25);
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "ImpPresupMatA" double precision;
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "ImpPresupMatVentaA" double precision;
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "ImpPresupQMatA" double precision;
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "ImpPresupQMatVentaA" double precision;
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "ImpPresupModA" double precision;
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "ImpPresupModVentaA" double precision;
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "ImpPresupQModA" double precision;
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "ImpPresupQModVentaA" double precision;
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "ImpPresupCentrosA" double precision;
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "ImpPresupCentrosVentaA" double precision;
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "ImpPresupQCentrosA" double precision;
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "ImpPresupQCentrosVentaA" double precision;
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "ImpPresupGastosA" double precision;
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "ImpPresupGastosVentaA" double precision;
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "ImpPresupQGastosA" double precision;
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "ImpPresupQGastosVentaA" double precision;
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "ImpPresupVariosA" double precision;
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "ImpPresupVariosVentaA" double precision;
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "ImpPresupQVariosA" double precision;
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "ImpPresupQVariosVentaA" double precision;
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "Borrar" boolean;
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "Centros" varchar(300);
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "DescSubTipoTrabajo" varchar(300);
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "DescTipoTrabajo" varchar(300);
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "Estado" integer;
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "FechaFin" timestamp;
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "FechaInicio" timestamp;
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "Gastos" varchar(300);
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "IDTrabajo" integer;
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "MOD" varchar(300);
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "MargenTrabajo" double precision;
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "Material" varchar(300);
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "Medicion" varchar(300);
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "QPresupPadre" double precision;
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "SubSubTipoTrabajo" varchar(300);
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "Varios" varchar(300);
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraTrabajoTipoFacturacion
CREATE TABLE IF NOT EXISTS "tbObraTrabajoTipoFacturacion" ("IDTipoVencimiento" integer NOT NULL, PRIMARY KEY ("IDTipoVencimiento"));
ALTER TABLE "tbObraTrabajoTipoFacturacion" ADD COLUMN IF NOT EXISTS "IDObra" integer;
ALTER TABLE "tbObraTrabajoTipoFacturacion" ADD COLUMN IF NOT EXISTS "IDTrabajo" integer;
ALTER TABLE "tbObraTrabajoTipoFacturacion" ADD COLUMN IF NOT EXISTS "DescVencimiento" varchar(300);
ALTER TABLE "tbObraTrabajoTipoFacturacion" ADD COLUMN IF NOT EXISTS "FechaInicio" timestamp;
ALTER TABLE "tbObraTrabajoTipoFacturacion" ADD COLUMN IF NOT EXISTS "TipoCadencia" integer;
ALTER TABLE "tbObraTrabajoTipoFacturacion" ADD COLUMN IF NOT EXISTS "Cadencia" integer;
ALTER TABLE "tbObraTrabajoTipoFacturacion" ADD COLUMN IF NOT EXISTS "NumEfectos" integer;
ALTER TABLE "tbObraTrabajoTipoFacturacion" ADD COLUMN IF NOT EXISTS "ImporteA" double precision;
ALTER TABLE "tbObraTrabajoTipoFacturacion" ADD COLUMN IF NOT EXISTS "ImporteTrabajoA" double precision;
ALTER TABLE "tbObraTrabajoTipoFacturacion" ADD COLUMN IF NOT EXISTS "Periodificable" boolean;
ALTER TABLE "tbObraTrabajoTipoFacturacion" ADD COLUMN IF NOT EXISTS "CriterioGeneracion" integer;
ALTER TABLE "tbObraTrabajoTipoFacturacion" ADD COLUMN IF NOT EXISTS "IDTipoVencimientoOrigen" integer;
ALTER TABLE "tbObraTrabajoTipoFacturacion" ADD COLUMN IF NOT EXISTS "PorcIncrDecrPerido" double precision;
ALTER TABLE "tbObraTrabajoTipoFacturacion" ADD COLUMN IF NOT EXISTS "IDArticulo" varchar(25);
ALTER TABLE "tbObraTrabajoTipoFacturacion" ADD COLUMN IF NOT EXISTS "ImpPrevQTrabajoVentaA" double precision;
ALTER TABLE "tbObraTrabajoTipoFacturacion" ADD COLUMN IF NOT EXISTS "ImpTrabajoA" double precision;
ALTER TABLE "tbObraTrabajoTipoFacturacion" ADD COLUMN IF NOT EXISTS "ImpVencimientoA" double precision;
ALTER TABLE "tbObraTrabajoTipoFacturacion" ADD COLUMN IF NOT EXISTS "RSImporteCadencia" varchar(300);
ALTER TABLE "tbObraTrabajoTipoFacturacion" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraTrabajoTipoFacturacion" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraTrabajoTipoFacturacion" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraTramo
CREATE TABLE IF NOT EXISTS "tbObraTramo" ("IDTramo" integer NOT NULL, PRIMARY KEY ("IDTramo"));
ALTER TABLE "tbObraTramo" ADD COLUMN IF NOT EXISTS "IDObra" integer;
ALTER TABLE "tbObraTramo" ADD COLUMN IF NOT EXISTS "Desde" varchar(300);
ALTER TABLE "tbObraTramo" ADD COLUMN IF NOT EXISTS "FechaFinCab" timestamp;
ALTER TABLE "tbObraTramo" ADD COLUMN IF NOT EXISTS "FechaIniCab" timestamp;
ALTER TABLE "tbObraTramo" ADD COLUMN IF NOT EXISTS "Hasta" varchar(300);
ALTER TABLE "tbObraTramo" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraTramo" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraTramo" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraVarios
CREATE TABLE IF NOT EXISTS "tbObraVarios" ("IDLineaVarios" integer NOT NULL, PRIMARY KEY ("IDLineaVarios"));
ALTER TABLE "tbObraVarios" ADD COLUMN IF NOT EXISTS "Secuencia" integer;
ALTER TABLE "tbObraVarios" ADD COLUMN IF NOT EXISTS "TipoIncremento" integer;
ALTER TABLE "tbObraVarios" ADD COLUMN IF NOT EXISTS "Facturable" boolean;
ALTER TABLE "tbObraVarios" ADD COLUMN IF NOT EXISTS "TipoFacturacion" integer;
ALTER TABLE "tbObraVarios" ADD COLUMN IF NOT EXISTS "Facturado" boolean;
ALTER TABLE "tbObraVarios" ADD COLUMN IF NOT EXISTS "IDTrabajoIncremento" integer;
ALTER TABLE "tbObraVarios" ADD COLUMN IF NOT EXISTS "Texto" text;
ALTER TABLE "tbObraVarios" ADD COLUMN IF NOT EXISTS "CContable" varchar(300);
ALTER TABLE "tbObraVarios" ADD COLUMN IF NOT EXISTS "Manual" boolean;
ALTER TABLE "tbObraVarios" ADD COLUMN IF NOT EXISTS "QUnidad" double precision;
ALTER TABLE "tbObraVarios" ADD COLUMN IF NOT EXISTS "PrecioVentaA" double precision;
ALTER TABLE "tbObraVarios" ADD COLUMN IF NOT EXISTS "Dto1" double precision;
ALTER TABLE "tbObraVarios" ADD COLUMN IF NOT EXISTS "Dto2" double precision;
ALTER TABLE "tbObraVarios" ADD COLUMN IF NOT EXISTS "Dto3" double precision;
ALTER TABLE "tbObraVarios" ADD COLUMN IF NOT EXISTS "DtoVenta1" double precision;
ALTER TABLE "tbObraVarios" ADD COLUMN IF NOT EXISTS "DtoVenta2" double precision;
ALTER TABLE "tbObraVarios" ADD COLUMN IF NOT EXISTS "DtoVenta3" double precision;
ALTER TABLE "tbObraVarios" ADD COLUMN IF NOT EXISTS "UDValoracion" double precision;
ALTER TABLE "tbObraVarios" ADD COLUMN IF NOT EXISTS "IDArticulo" varchar(25);
ALTER TABLE "tbObraVarios" ADD COLUMN IF NOT EXISTS "IDLineaPadre" integer;
ALTER TABLE "tbObraVarios" ADD COLUMN IF NOT EXISTS "Estado" integer;
ALTER TABLE "tbObraVarios" ADD COLUMN IF NOT EXISTS "CodTrabajo" varchar(300);
ALTER TABLE "tbObraVarios" ADD COLUMN IF NOT EXISTS "HorasUnidad" double precision;
ALTER TABLE "tbObraVarios" ADD COLUMN IF NOT EXISTS "IDObra" integer;
ALTER TABLE "tbObraVarios" ADD COLUMN IF NOT EXISTS "IDTrabajo" integer;
ALTER TABLE "tbObraVarios" ADD COLUMN IF NOT EXISTS "QPrev" double precision;
ALTER TABLE "tbObraVarios" ADD COLUMN IF NOT EXISTS "QPrevTrabajo" double precision;
ALTER TABLE "tbObraVarios" ADD COLUMN IF NOT EXISTS "MargenPrev" double precision;
ALTER TABLE "tbObraVarios" ADD COLUMN IF NOT EXISTS "FechaInicio" timestamp;
ALTER TABLE "tbObraVarios" ADD COLUMN IF NOT EXISTS "FechaFin" timestamp;
ALTER TABLE "tbObraVarios" ADD COLUMN IF NOT EXISTS "IDVencimiento" integer;
ALTER TABLE "tbObraVarios" ADD COLUMN IF NOT EXISTS "IDTipoVencimiento" integer;
ALTER TABLE "tbObraVarios" ADD COLUMN IF NOT EXISTS "IDVarios" varchar(25);
ALTER TABLE "tbObraVarios" ADD COLUMN IF NOT EXISTS "DescVarios" varchar(300);
ALTER TABLE "tbObraVarios" ADD COLUMN IF NOT EXISTS "ImpPrevVariosA" double precision;
ALTER TABLE "tbObraVarios" ADD COLUMN IF NOT EXISTS "ImpPrevVariosVentaA" double precision;
ALTER TABLE "tbObraVarios" ADD COLUMN IF NOT EXISTS "ImpRealVariosA" double precision;
ALTER TABLE "tbObraVarios" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraVarios" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraVarios" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbObraVariosControl
CREATE TABLE IF NOT EXISTS "tbObraVariosControl" ("IDLineaVariosControl" integer NOT NULL, PRIMARY KEY ("IDLineaVariosControl"));
ALTER TABLE "tbObraVariosControl" ADD COLUMN IF NOT EXISTS "IDObra" integer;
ALTER TABLE "tbObraVariosControl" ADD COLUMN IF NOT EXISTS "IDTrabajo" integer;
ALTER TABLE "tbObraVariosControl" ADD COLUMN IF NOT EXISTS "NObra" varchar(300);
ALTER TABLE "tbObraVariosControl" ADD COLUMN IF NOT EXISTS "CodTrabajo" varchar(300);
ALTER TABLE "tbObraVariosControl" ADD COLUMN IF NOT EXISTS "DescTrabajo" varchar(300);
ALTER TABLE "tbObraVariosControl" ADD COLUMN IF NOT EXISTS "Fecha" timestamp;
ALTER TABLE "tbObraVariosControl" ADD COLUMN IF NOT EXISTS "Facturable" boolean;
ALTER TABLE "tbObraVariosControl" ADD COLUMN IF NOT EXISTS "Facturado" boolean;
ALTER TABLE "tbObraVariosControl" ADD COLUMN IF NOT EXISTS "IDVencimiento" integer;
ALTER TABLE "tbObraVariosControl" ADD COLUMN IF NOT EXISTS "IDLineaAlbaran" integer;
ALTER TABLE "tbObraVariosControl" ADD COLUMN IF NOT EXISTS "TipoFacturacion" integer;
ALTER TABLE "tbObraVariosControl" ADD COLUMN IF NOT EXISTS "Texto" text;
ALTER TABLE "tbObraVariosControl" ADD COLUMN IF NOT EXISTS "Estado" integer;
ALTER TABLE "tbObraVariosControl" ADD COLUMN IF NOT EXISTS "PrecioVentaA" double precision;
ALTER TABLE "tbObraVariosControl" ADD COLUMN IF NOT EXISTS "DtoVenta1" double precision;
ALTER TABLE "tbObraVariosControl" ADD COLUMN IF NOT EXISTS "DtoVenta2" double precision;
ALTER TABLE "tbObraVariosControl" ADD COLUMN IF NOT EXISTS "DtoVenta3" double precision;
ALTER TABLE "tbObraVariosControl" ADD COLUMN IF NOT EXISTS "ImpVencimientoA" double precision;
ALTER TABLE "tbObraVariosControl" ADD COLUMN IF NOT EXISTS "IDLineaVarios" integer;
ALTER TABLE "tbObraVariosControl" ADD COLUMN IF NOT EXISTS "IDVarios" varchar(25);
ALTER TABLE "tbObraVariosControl" ADD COLUMN IF NOT EXISTS "DescVarios" varchar(300);
ALTER TABLE "tbObraVariosControl" ADD COLUMN IF NOT EXISTS "ImpRealVariosA" double precision;
ALTER TABLE "tbObraVariosControl" ADD COLUMN IF NOT EXISTS "Contabilizado" boolean;
ALTER TABLE "tbObraVariosControl" ADD COLUMN IF NOT EXISTS "IDParteAgrupadoVarios" integer;
ALTER TABLE "tbObraVariosControl" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbObraVariosControl" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbObraVariosControl" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbTareaTipoObra
CREATE TABLE IF NOT EXISTS "tbTareaTipoObra" ("IDTipoObra" varchar(25) NOT NULL, "IDTarea" integer NOT NULL, PRIMARY KEY ("IDTipoObra", "IDTarea"));
ALTER TABLE "tbTareaTipoObra" ADD COLUMN IF NOT EXISTS "IDTareaTipoObra" varchar(25);
ALTER TABLE "tbTareaTipoObra" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbTareaTipoObra" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbTareaTipoObra" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbMaestroVarios (077 Negocio)
CREATE TABLE IF NOT EXISTS "tbMaestroVarios" ("IDVarios" varchar(25) NOT NULL, PRIMARY KEY ("IDVarios"));
ALTER TABLE "tbMaestroVarios" ADD COLUMN IF NOT EXISTS "DescVarios" varchar(300);
ALTER TABLE "tbMaestroVarios" ADD COLUMN IF NOT EXISTS "CCVenta" varchar(300);
ALTER TABLE "tbMaestroVarios" ADD COLUMN IF NOT EXISTS "CCCompra" varchar(300);
ALTER TABLE "tbMaestroVarios" ADD COLUMN IF NOT EXISTS "ImporteA" double precision;
ALTER TABLE "tbMaestroVarios" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbMaestroVarios" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbMaestroVarios" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbMaestroCentro (077 Negocio)
CREATE TABLE IF NOT EXISTS "tbMaestroCentro" ("IDCentro" varchar(25) NOT NULL, PRIMARY KEY ("IDCentro"));
ALTER TABLE "tbMaestroCentro" ADD COLUMN IF NOT EXISTS "DescCentro" varchar(300);
ALTER TABLE "tbMaestroCentro" ADD COLUMN IF NOT EXISTS "TasaEjecucionA" double precision;
ALTER TABLE "tbMaestroCentro" ADD COLUMN IF NOT EXISTS "TasaEjecucionB" double precision;
ALTER TABLE "tbMaestroCentro" ADD COLUMN IF NOT EXISTS "TasaPreparacionA" double precision;
ALTER TABLE "tbMaestroCentro" ADD COLUMN IF NOT EXISTS "TasaPreparacionB" double precision;
ALTER TABLE "tbMaestroCentro" ADD COLUMN IF NOT EXISTS "TasaManoObraA" double precision;
ALTER TABLE "tbMaestroCentro" ADD COLUMN IF NOT EXISTS "TasaManoObraB" double precision;
ALTER TABLE "tbMaestroCentro" ADD COLUMN IF NOT EXISTS "FactorAfectaPreparacion" boolean;
ALTER TABLE "tbMaestroCentro" ADD COLUMN IF NOT EXISTS "ProgOrden" integer;
ALTER TABLE "tbMaestroCentro" ADD COLUMN IF NOT EXISTS "ProgVisible" boolean;
ALTER TABLE "tbMaestroCentro" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbMaestroCentro" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbMaestroCentro" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbClienteBanco (077 Negocio)
CREATE TABLE IF NOT EXISTS "tbClienteBanco" ("IDClienteBanco" integer NOT NULL, PRIMARY KEY ("IDClienteBanco"));
ALTER TABLE "tbClienteBanco" ADD COLUMN IF NOT EXISTS "IDCliente" varchar(25);
ALTER TABLE "tbClienteBanco" ADD COLUMN IF NOT EXISTS "IDBanco" varchar(25);
ALTER TABLE "tbClienteBanco" ADD COLUMN IF NOT EXISTS "Sucursal" varchar(300);
ALTER TABLE "tbClienteBanco" ADD COLUMN IF NOT EXISTS "DigitoControl" varchar(300);
ALTER TABLE "tbClienteBanco" ADD COLUMN IF NOT EXISTS "NCuenta" varchar(300);
ALTER TABLE "tbClienteBanco" ADD COLUMN IF NOT EXISTS "Predeterminado" boolean;
ALTER TABLE "tbClienteBanco" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbClienteBanco" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbClienteBanco" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbHistoricoEstadoActivo (077 Negocio)
CREATE TABLE IF NOT EXISTS "tbHistoricoEstadoActivo" ("IDHistoricoEstado" integer NOT NULL, PRIMARY KEY ("IDHistoricoEstado"));
ALTER TABLE "tbHistoricoEstadoActivo" ADD COLUMN IF NOT EXISTS "IDActivo" varchar(25);
ALTER TABLE "tbHistoricoEstadoActivo" ADD COLUMN IF NOT EXISTS "IDEstadoActivo" varchar(25);
ALTER TABLE "tbHistoricoEstadoActivo" ADD COLUMN IF NOT EXISTS "Fecha" timestamp;
ALTER TABLE "tbHistoricoEstadoActivo" ADD COLUMN IF NOT EXISTS "IDOperario" varchar(25);
ALTER TABLE "tbHistoricoEstadoActivo" ADD COLUMN IF NOT EXISTS "Texto" text;
ALTER TABLE "tbHistoricoEstadoActivo" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbHistoricoEstadoActivo" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbHistoricoEstadoActivo" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- tbClienteAnalisisRiesgo (077 Negocio)
CREATE TABLE IF NOT EXISTS "tbClienteAnalisisRiesgo" ("IDCliente" varchar(25) NOT NULL, PRIMARY KEY ("IDCliente"));
ALTER TABLE "tbClienteAnalisisRiesgo" ADD COLUMN IF NOT EXISTS "DescCliente" varchar(300);
ALTER TABLE "tbClienteAnalisisRiesgo" ADD COLUMN IF NOT EXISTS "RiesgoConcedido" double precision;
ALTER TABLE "tbClienteAnalisisRiesgo" ADD COLUMN IF NOT EXISTS "PdtePedidos" varchar(300);
ALTER TABLE "tbClienteAnalisisRiesgo" ADD COLUMN IF NOT EXISTS "PdteAlbaranes" varchar(300);
ALTER TABLE "tbClienteAnalisisRiesgo" ADD COLUMN IF NOT EXISTS "PdteFacturas" varchar(300);
ALTER TABLE "tbClienteAnalisisRiesgo" ADD COLUMN IF NOT EXISTS "PdteFacturarMatAlquilado" varchar(300);
ALTER TABLE "tbClienteAnalisisRiesgo" ADD COLUMN IF NOT EXISTS "RiesgoVivo" double precision;
ALTER TABLE "tbClienteAnalisisRiesgo" ADD COLUMN IF NOT EXISTS "PorAplicar" varchar(300);
ALTER TABLE "tbClienteAnalisisRiesgo" ADD COLUMN IF NOT EXISTS "Excedido" integer;
ALTER TABLE "tbClienteAnalisisRiesgo" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbClienteAnalisisRiesgo" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbClienteAnalisisRiesgo" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(300);

-- Columns the project and rental rules read of other parts' tables.
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "CCVenta" varchar(300);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "GrupoFactura" boolean;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "FacturarTasaResiduos" boolean;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "AlbaranValorado" boolean;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "TipoGeneracionSeguros" integer;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "PortesEspSalidas" boolean;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "PortesEspRetornos" boolean;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "CondicionesEspPortes" text;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "DiaFacturacion" integer;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "FianzaObligatoria" boolean;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "IDClasificacionObra" varchar(25);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "GrupoRiesgo" boolean;
ALTER TABLE "tbMaestroProveedor" ADD COLUMN IF NOT EXISTS "IDTipoIva" varchar(25);
ALTER TABLE "tbMaestroProveedor" ADD COLUMN IF NOT EXISTS "CCCompra" varchar(300);
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "UDValoracion" double precision;
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "TipoFactAlquiler" integer;
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "IDConcepto" varchar(25);
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "IDArticuloFacturacion" varchar(25);
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "DiasMinimosAlquiler" integer;
ALTER TABLE "tbMaestroTipoIva" ADD COLUMN IF NOT EXISTS "Obsoleto" boolean;
ALTER TABLE "tbHoraCategoria" ADD COLUMN IF NOT EXISTS "Predeterminada" boolean;
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "IDOficio" varchar(25);
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "IDCategoria" varchar(25);
ALTER TABLE "tbMaestroCentroGestion" ADD COLUMN IF NOT EXISTS "IDContadorAvisos" varchar(25);
-- Views the project rules read.

-- Certifications (ObraCertificacion's state checks).
CREATE OR REPLACE VIEW "vObraCertificacion" AS
SELECT c."IDCertificacion", c."IDObra", c."NCertificacion", c."DescCertificacion", c."FechaCreacion", c."Estado",
       c."TipoCertificacion", c."CopiaGenerada"
  FROM "tbObraCertificacion" c;

-- The job lines of the certifications with the type they certify (their own, else their
-- certification's), for the cumulative progress of a job (ObraCertificacionTrabajo.RecalcularMedidas).
CREATE OR REPLACE VIEW "vObraCertificacionTrabajo" AS
SELECT ct."IDLineaCertificacionTrabajo", ct."IDCertificacion", ct."IDObra", ct."IDTrabajo",
       coalesce(ct."IDTipoCertificacion", c."TipoCertificacion") AS "IDTipoCertificacion", c."Estado",
       ct."QPrev", ct."QPI", ct."PIPorc", ct."PIOrigen", ct."PIPorcOrigen", ct."Total"
  FROM "tbObraCertificacionTrabajo" ct
  JOIN "tbObraCertificacion" c ON c."IDCertificacion" = ct."IDCertificacion";

-- The job lines of a certification as the certification screen lists them, with their job.
CREATE OR REPLACE VIEW "vfrmObraCertificacionTrabajo" AS
SELECT ct."IDLineaCertificacionTrabajo", ct."IDCertificacion", ct."IDObra", ct."IDTrabajo", ct."IDTipoCertificacion", ct."QPrev",
       ct."QPI", ct."PIPorc", ct."PIOrigen", ct."PIPorcOrigen", ct."Largo", ct."Alto", ct."Ancho", ct."Total",
       ct."ImpPrevTrabajoA", ct."ImpPrevTrabajoVentaA", t."CodTrabajo", t."DescTrabajo", t."TipoLinea", t."IDTrabajoPadre", t."Nivel"
  FROM "tbObraCertificacionTrabajo" ct
  JOIN "tbObraTrabajo" t ON t."IDTrabajo" = ct."IDTrabajo";

-- The measurement lines of the certifications with their certification's type.
CREATE OR REPLACE VIEW "vObraCertificacionMedicion" AS
SELECT cm."IDLineaCertificacion", cm."IDCertificacion", cm."IDObra", cm."IDTrabajo", cm."IDLineaMedicion",
       cm."IDLineaCertificacionTrabajo", coalesce(cm."IDTipoCertificacion", c."TipoCertificacion") AS "IDTipoCertificacion", cm."QPI",
       cm."PIPorc", cm."PIOrigen", cm."PIPorcOrigen", cm."PIMedicion", cm."PIOrigenMedicion", cm."Largo", cm."Alto", cm."Ancho", cm."Total",
       c."TipoCertificacion"
  FROM "tbObraCertificacionMedicion" cm
  JOIN "tbObraCertificacion" c ON c."IDCertificacion" = cm."IDCertificacion";

-- What a deleted certification resets on the jobs of its project (ObraCertificacion.BorradoCertificacion
-- updates it): their certified quantity and actual amount.
CREATE OR REPLACE VIEW "vNegBorrarCertificacion" AS
SELECT t."IDTrabajo", t."IDObra", t."QReal", t."QTotalCertificada", t."ImpRealTrabajoA"
  FROM "tbObraTrabajo" t;

-- The leaf jobs (those without children) below each job of a project, as a comma-separated list of
-- their ids (Hijos); empty for a job without children.
CREATE OR REPLACE VIEW "vNegAsignaTrabajoControlRelacionadoMultinivel" AS
WITH RECURSIVE d(raiz, id) AS (
    SELECT t."IDTrabajo", h."IDTrabajo" FROM "tbObraTrabajo" t JOIN "tbObraTrabajo" h ON h."IDTrabajoPadre" = t."IDTrabajo"
    UNION ALL
    SELECT d.raiz, h."IDTrabajo" FROM d JOIN "tbObraTrabajo" h ON h."IDTrabajoPadre" = d.id
)
SELECT t."IDTrabajo", t."IDObra", t."IDTrabajoPadre", t."Nivel",
       (SELECT string_agg(d.id::text, ',' ORDER BY d.id) FROM d
         WHERE d.raiz = t."IDTrabajo" AND NOT EXISTS (SELECT 1 FROM "tbObraTrabajo" x WHERE x."IDTrabajoPadre" = d.id)) AS "Hijos"
  FROM "tbObraTrabajo" t;

-- The client jobs a control job is linked to (ObraTrabajo.VincularTrabajoControlRelacionado): the jobs
-- themselves, saved back as ObraTrabajo.
CREATE OR REPLACE VIEW "vNegAsignaTrabajoControlRelacionado" AS
SELECT t.* FROM "tbObraTrabajo" t;

-- The certification job lines with their job's kinds and its leaf children (a chapter certified by
-- chapters passes its percentage down to them: ProcesoObra.ActualizarCertificacionPorCapitulos).
CREATE OR REPLACE VIEW "vNegObraCertificacionTrabajosHijos" AS
SELECT ct."IDLineaCertificacionTrabajo", ct."IDCertificacion", ct."IDObra", ct."IDTrabajo", ct."PIPorcOrigen", ct."PIPorc",
       t."TipoLinea", t."IDTipoObra", t."IDTipoTrabajo", t."IDSubtipoTrabajo", t."SubSubTipoTrabajo", m."Hijos"
  FROM "tbObraCertificacionTrabajo" ct
  JOIN "tbObraTrabajo" t ON t."IDTrabajo" = ct."IDTrabajo"
  JOIN "vNegAsignaTrabajoControlRelacionadoMultinivel" m ON m."IDTrabajo" = ct."IDTrabajo";

-- The material lines of a budget with its client, which a project made from it copies
-- (ObraCabecera.GenerarObraMaterial).
CREATE OR REPLACE VIEW "frmObraPresupMaterial" AS
SELECT m.*, p."IDCliente" AS "IDClientePresup"
  FROM "tbObraPresupMaterial" m
  JOIN "tbObraPresupCabecera" p ON p."IDPresup" = m."IDPresup";

-- The periodifiable billing schedules of the jobs with the job's sale amount for its quantity
-- (ObraTrabajoFacturacion.GetImporteTotalGeneracionVencimientos).
CREATE OR REPLACE VIEW "vCIObraHitosPeriodificables" AS
SELECT tf."IDTipoVencimiento", tf."IDTrabajo", t."IDObra", t."ImpPrevQTrabajoVentaA" AS "ImporteTotalTrabajoA"
  FROM "tbObraTrabajoTipoFacturacion" tf
  JOIN "tbObraTrabajo" t ON t."IDTrabajo" = tf."IDTrabajo"
 WHERE coalesce(tf."Periodificable", false);

-- The rental incidents of a material line and of a job with the kind of day they fall on in the
-- project's calendar (TipoDia: 0 working, 1 holiday; a day not in the calendar is a working day), for
-- the days they take from or add to the billed period (IncidenciasAlquiler.NumDiasIncidenciasAlquilerFacturacion).
CREATE OR REPLACE VIEW "vFrmMntoInicidenciasAlqDiasLaborablesMaterial" AS
SELECT i."IDLineaMaterialIncidenciasAlq", i."IDObra", i."IDTrabajo", i."IDLineaMaterial", i."IDMaterial", i."IDIncidenciasAlquiler",
       i."DescIncidenciasAlquiler", i."FechaIncidencia", i."AfectaFactura", i."PorcentajeFact", i."Imprimible", i."Texto",
       coalesce(c."TipoDia", 0) AS "TipoDia"
  FROM "tbObraMaterialIncidenciasAlq" i
  LEFT JOIN "tbCalendarioObra" c ON c."IDObra" = i."IDObra" AND c."Fecha"::date = i."FechaIncidencia"::date;

CREATE OR REPLACE VIEW "vFrmMntoInicidenciasAlqDiasLaborablesTrabajo" AS
SELECT i."IDTrabajoIncidenciasAlq", i."IDObra", i."IDTrabajo", i."CodTrabajo", i."IDIncidenciasAlquiler",
       i."DescIncidenciasAlquiler", i."FechaIncidencia", i."AfectaFactura", i."PorcentajeFact", i."Imprimible", i."Texto",
       coalesce(c."TipoDia", 0) AS "TipoDia"
  FROM "tbObraTrabajoIncidenciasAlq" i
  LEFT JOIN "tbCalendarioObra" c ON c."IDObra" = i."IDObra" AND c."Fecha"::date = i."FechaIncidencia"::date;

-- The lines of a budget as the budget screen lists them (042 MntoObraPresup) and as a project made from
-- it checks their concepts (ObraPresupCabecera.ObtenerConceptosNoExistentes, on the lines that are not
-- surcharges: TipoIncremento), with their job's description.
CREATE OR REPLACE VIEW "vFrmObraPresupMateriales" AS
SELECT m.*, t."DescTrabajo", t."Nivel"
  FROM "tbObraPresupMaterial" m
  LEFT JOIN "tbObraTrabajoPresup" t ON t."IDTrabajoPresup" = m."IDTrabajoPresup";

CREATE OR REPLACE VIEW "vFrmObraPresupMOD" AS
SELECT m.*, t."DescTrabajo", t."Nivel"
  FROM "tbObraPresupMOD" m
  LEFT JOIN "tbObraTrabajoPresup" t ON t."IDTrabajoPresup" = m."IDTrabajoPresup";

CREATE OR REPLACE VIEW "vFrmObraPresupCentro" AS
SELECT c.*, t."DescTrabajo", t."Nivel"
  FROM "tbObraPresupCentro" c
  LEFT JOIN "tbObraTrabajoPresup" t ON t."IDTrabajoPresup" = c."IDTrabajoPresup";

-- The budget jobs a project job was made from (ObraPresupCabecera: a budget whose project keeps them
-- cannot go back to pending).
CREATE OR REPLACE VIEW "vNegPresupConTrabajosAsociadosAObra" AS
SELECT tp."IDPresup", tp."IDTrabajoPresup", tp."CodTrabajo", t."IDTrabajo", t."IDObra"
  FROM "tbObraTrabajoPresup" tp
  JOIN "tbObraTrabajo" t ON t."IDTrabajoPresup" = tp."IDTrabajoPresup";

-- The jobs with their project's number and description (the job searches; ObraMODControl,
-- GeneralObras.ComprobarTTerminado).
CREATE OR REPLACE VIEW "vSearchObraTrabajo" AS
SELECT t.*, o."NObra", o."DescObra", o."TipoMnto" AS "TipoMntoObra"
  FROM "tbObraTrabajo" t
  JOIN "tbObraCabecera" o ON o."IDObra" = t."IDObra";

-- A client's bank accounts with their bank's name (ObraCabecera.CambioClienteBanco).
CREATE OR REPLACE VIEW "vNegDescBancoCliente" AS
SELECT cb."IDClienteBanco", cb."IDCliente", cb."IDBanco", b."DescBanco", cb."Sucursal", cb."DigitoControl", cb."NCuenta", cb."Predeterminado"
  FROM "tbClienteBanco" cb
  LEFT JOIN "tbMaestroBanco" b ON b."IDBanco" = cb."IDBanco";

-- The share of a sub-project already charged to projects (ObraCoste.CambioPorcentaje: at most 100).
CREATE OR REPLACE VIEW "vFrmObraCostePorcentajeAsignado" AS
SELECT c."IDObraHija", coalesce(sum(c."PorcImputado"), 0) AS "PorcImputado"
  FROM "tbObraCoste" c
 GROUP BY c."IDObraHija";

-- The periods of a periodic job: its child jobs (ObraTrabajo, the next period is proposed after the
-- last one's end).
CREATE OR REPLACE VIEW "vNegTrabajosPeriodicos" AS
SELECT t."IDTrabajo", t."IDTrabajoPadre", t."IDObra", t."CodTrabajo", t."DescTrabajo", t."Secuencia", t."FechaInicio", t."FechaFin",
       t."ImpPrevTrabajoA", t."ImpPrevTrabajoVentaA", t."QPrev", t."Estado"
  FROM "tbObraTrabajo" t
 WHERE t."IDTrabajoPadre" IS NOT NULL;
