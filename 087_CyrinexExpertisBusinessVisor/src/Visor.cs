/*
 * Reads planning data for a scheduling view and writes the view's edits back. Most read methods
 * ask a DataEngine view or a business helper for a filtered, ordered DataTable.
 * GetCalendarioCentros instead turns calendar rows into CentroSrz objects, each holding a chain of
 * PeriodoSrz linked through NextPeriodo. Edits arrive as serializable objects: OFSrz orders carry
 * OPSrz operations chained through NextOprz, alongside CentroSrz and PedidoSrz entries. Update
 * loads the matching rows with one OR filter per entity, changes them through DataViews sorted by
 * key, and only then saves each loaded table through BusinessHelper.UpdateTable.
 */
using System;
using System.Data;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine.BE.BusinessProcesses;
using Cyrinex.Expertis.Engine.DAL;
using Cyrinex.Expertis.Business.BusinessEnum;
using Cyrinex.Expertis.Business.Negocio;
using Cyrinex.Expertis.Business.Produccion;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace Cyrinex.Expertis.Business.Visor {
    /// <summary>
    /// A work centre together with its calendar. Update writes Visible to ProgVisible and Position
    /// to ProgOrden. GetCalendarioCentros uses only the one-argument constructor, so its centres
    /// keep Position 0 and Visible false.
    /// </summary>
    [Serializable()]
    [OptionText()]
    public class CentroSrz {
        public string IDCentro;
        /// <summary>
        /// Head of the period chain, or null while the centre has no calendar rows;
        /// GetCalendarioCentros appends new periods at the tail.
        /// </summary>
        public PeriodoSrz FirstPeriodo;
        public int Position;
        public bool Visible;
    
        public CentroSrz(string oIDCentro) {
            IDCentro = oIDCentro;
        }
    
        public CentroSrz(string oIDCentro, bool oVisible, int oPosition) : this(oIDCentro) {
            Position = oPosition;
            Visible = oVisible;
        }
    }

    /// <summary>
    /// One calendar interval of a centre, with its factor, linked to the next interval.
    /// </summary>
    [Serializable()]
    [OptionText()]
    public class PeriodoSrz {
        public DateTime StartDate;
        public DateTime EndDate;
        /// <summary>
        /// The constructor rounds the double factor with Math.Round's default to-even rule, so 2.5
        /// becomes 2 and 3.5 becomes 4; the checked cast throws OverflowException outside the int
        /// range.
        /// </summary>
        public int Factor;
        public PeriodoSrz NextPeriodo;
    
        public PeriodoSrz(DateTime dtStartDate, DateTime dtEndDate, double oFactor) {
            StartDate = dtStartDate;
            EndDate = dtEndDate;
            Factor = checked((int)Math.Round(oFactor));
        }
    }

    /// <summary>
    /// A manufacturing order's programmed dates and state, plus the chain of its operations that
    /// Update walks.
    /// </summary>
    [Serializable()]
    [OptionText()]
    public class OFSrz {
        public int IDOrden;
        public DateTime FechaIniProg;
        public DateTime FechaFinProg;
        public enumofEstado EstadoOF;
        /// <summary>
        /// Head of the operation chain; null means the order brings no operation changes.
        /// </summary>
        public OPSrz FirstOpSrz;
    
        public OFSrz(int oIDOrden, DateTime dtFechaInicio, DateTime dtFechaFin, enumofEstado Estado) {
            IDOrden = oIDOrden;
            FechaIniProg = dtFechaInicio;
            FechaFinProg = dtFechaFin;
            EstadoOF = Estado;
        }
    }

    /// <summary>
    /// One route operation: its new dates and state, plus optional centre and timing fields that
    /// Update copies onto the OrdenRuta row.
    /// </summary>
    [Serializable()]
    [OptionText()]
    public class OPSrz {
        public int IDOrdenRuta;
        public DateTime FechaInicio;
        public DateTime FechaFin;
        /// <summary>
        /// An empty string, set by the four-argument constructor, makes Update write only dates and
        /// state; any other value also copies the centre and every field below.
        /// </summary>
        public string IDCentro;
        public enumofEstado Estado;
        /// <summary>
        /// Next operation of the same order; null ends the chain.
        /// </summary>
        public OPSrz NextOprz;
        public int TipoOperacion;
        public double FactorHombre;
        public double TiempoPrep;
        public int UDTiempoPrep;
        public double TiempoEjecUnit;
        public int UdTiempoEjec;
        public double CantidadTiempo;
        public int UdTiempo;
        public string IdUdProduccion;
        public double FactorProduccion;
        public double TiempoCiclo;
        public int UdTiempoCiclo;
        public double LoteCiclo;
        public double PlazoSub;
        public int UdTiempoPlazo;
        public bool Ciclo;
        public string IdCContable;
        public double Rendimiento;
        public int CantidadTiempo100;
    
        /// <summary>
        /// The int state is cast to enumofEstado as is; an undefined value is not rejected here.
        /// </summary>
        public OPSrz(int oIDOrdenRuta, DateTime dtFechaInicio, DateTime dtFechaFin, int oEstado) {
            IDOrdenRuta = oIDOrdenRuta;
            FechaInicio = dtFechaInicio;
            FechaFin = dtFechaFin;
            Estado = ((enumofEstado)(oEstado));
            IDCentro = string.Empty;
        }
    
        public OPSrz(int oIDOrdenRuta, DateTime dtFechaInicio, DateTime dtFechaFin, string oIDCentro, int oEstado) : this(oIDOrdenRuta, dtFechaInicio, dtFechaFin, oEstado) {
            IDCentro = oIDCentro;
        }
    }

    /// <summary>
    /// An order line whose new delivery date Update writes to FechaEntrega.
    /// </summary>
    [Serializable()]
    [OptionText()]
    public class PedidoSrz {
        public int IDLineaPedido;
        public DateTime FechaEntrega;
    
        public PedidoSrz(int oIDLineaPedido, DateTime dtFechaEntrega) {
            IDLineaPedido = oIDLineaPedido;
            FechaEntrega = dtFechaEntrega;
        }
    }

    /// <summary>
    /// Static tasks that each take a request argument and a ServiceProvider; several ignore both
    /// arguments.
    /// </summary>
    [OptionText()]
    public class Visor {
        [Task()]
        public static DataTable GetAllOperaciones(object data, ServiceProvider services) {
            // Asks for operations whose EstadoOF equals Cerrada and whose Desglosado is false,
            // ordered by IdOrden and then Secuencia.
            Filter Filter = new Filter();
            Filter.Add("EstadoOF", FilterOperator.Equal, enumofEstado.Cerrada);
            Filter.Add(new BooleanFilterItem("Desglosado", false));
            
            DataEngine engine = new DataEngine();
            return engine.RetrieveData("vCF_Operaciones", null, Filter, "IdOrden, Secuencia", false);
        }
    
        [Task()]
        public static DataTable GetAllPedidos(object data, ServiceProvider services) {
            // Principal must be true, and a nested OR group admits Estado Presupuesto or Pedido;
            // lines come ordered by IdLineaPedido, then Secuencia descending.
            Filter Filter = new Filter();
            Filter.Add(new BooleanFilterItem("Principal", true));
    
            Filter baseFilter = new Filter(FilterUnionOperator.Or);
            baseFilter.Add("Estado", enumpvlEstado.Presupuesto);
            baseFilter.Add("Estado", enumpvlEstado.Pedido);
            Filter.Add(baseFilter);
    
            DataEngine engine = new DataEngine();
            return engine.RetrieveData("vCF_Pedidos", null, Filter, "IdLineaPedido, Secuencia DESC", false);
        }
    
        [Task()]
        public static DataTable GetOps(int idOrden, ServiceProvider services) {
            // Same conditions as GetAllOperaciones, narrowed further to rows whose OFOrigen equals
            // idOrden.
            Filter Filter = new Filter();
            Filter.Add("EstadoOF", FilterOperator.Equal, enumofEstado.Cerrada);
            Filter.Add(new BooleanFilterItem("Desglosado", false));
            Filter.Add("OFOrigen", idOrden);
    
            DataEngine engine = new DataEngine();
            return engine.RetrieveData("vCF_Operaciones", null, Filter, "IdOrden, Secuencia", false);
        }
    
        [Task()]
        public static DataTable GetAllCentros(object data, ServiceProvider services) {
            // An empty filter loads every centre, ordered by ProgOrden and then IDCentro, the
            // order column that Update writes from CentroSrz.Position.
            Centro helper = new Centro();
            return helper.Filter(new Filter(), "ProgOrden, IDCentro", null);
        }
    
        /// <summary>
        /// Builds one CentroSrz per distinct IDCentro from calendar rows dated on or after the day
        /// before data, each centre's periods chained in row order.
        /// </summary>
        [Task()]
        public static CentroSrz[] GetCalendarioCentros(DateTime data, ServiceProvider services) {
            DataTable resultTable = default(DataTable);
            Filter Filter = default(Filter);
            string Query = default(string);
            CentroSrz newCenter = default(CentroSrz);
            CentroSrz[] arrayCentros = new CentroSrz[0];
            Filter = new Filter();
            // Starting one day early lets a period that begins the day before and runs past
            // midnight into data be returned.
            Filter.Add(new DateFilterItem("Fecha", FilterOperator.GreaterThanOrEqual, data.AddDays(-1)));

            // The WHERE clause is composed from the filter, and the reader result is used as a
            // DataTable.
            DataTable tb = (DataTable)AdminData.Execute("SELECT * from vCF_CalendarioCentros WHERE " + AdminData.ComposeFilter(Filter), ExecuteCommand.ExecuteReader, false);
            resultTable = tb;
            // Query holds the IDCentro of the previous row; starting empty makes the first row
            // with a non-empty id open a centre.
            Query = string.Empty;
            DataRow CurRow = default(DataRow);
            DateTime endHour = default(DateTime);
            DateTime initHour = default(DateTime);
            int I = 0;
            DataRow[] rows = resultTable.Select();
            for (I = 0; I < rows.Length; I++) {
                CurRow = rows[I];
                // When IDCentro differs from the previous row, the CentroSrz already built for
                // that id is reused if there is one; otherwise a new one starts. The query has no
                // ORDER BY, so rows for one centre need not be contiguous.
                if (Operators.ConditionalCompareObjectNotEqual(Query, CurRow["IDCentro"], true)) {
                    Query = Conversions.ToString(CurRow["IDCentro"]);
                    string curId = Query;
                    // The lookup compares ids case-insensitively, so ids differing only in case
                    // share one CentroSrz.
                    newCenter = Array.Find(arrayCentros, c => Operators.CompareString(c.IDCentro, curId, true) == 0);
                    if (newCenter == null) {
                        newCenter = new CentroSrz(Query);
                        // The array grows by one slot per new centre, so centres stay in the order
                        // their ids first appear.
                        arrayCentros = (CentroSrz[])Utils.CopyArray(arrayCentros, new CentroSrz[(arrayCentros.Length + 1)]);
                        arrayCentros[arrayCentros.Length - 1] = newCenter;
                    }
                }

                DateTime curDate = Conversions.ToDate(CurRow["Fecha"]);
                // Takes the calendar day from Fecha and the hour and minute from Inicio; seconds
                // are set to zero.
                initHour = new DateTime(curDate.Year, Conversions.ToDate(CurRow["Fecha"]).Month, Conversions.ToDate(CurRow["Fecha"]).Day, Conversions.ToDate(CurRow["Inicio"]).Hour, Conversions.ToDate(CurRow["Inicio"]).Minute, 0);
               
                endHour = new DateTime(Conversions.ToDate(CurRow["Fecha"]).Year, Conversions.ToDate(CurRow["Fecha"]).Month, Conversions.ToDate(CurRow["Fecha"]).Day, Conversions.ToDate(CurRow["Fin"]).Hour, Conversions.ToDate(CurRow["Fin"]).Minute, 0);
    
                // An end earlier than the start means the period crosses midnight: Inicio 22:00
                // and Fin 06:00 move the end to 06:00 next day, an eight-hour period. Equal times
                // stay as a zero-length period.
                if (DateTime.Compare(endHour, initHour) < 0) {
                    endHour = endHour.AddDays(1);
                }
    
                PeriodoSrz per = new PeriodoSrz(initHour, endHour, Conversions.ToDouble(CurRow["factor"]));
                if (newCenter.FirstPeriodo == null) {
                    newCenter.FirstPeriodo = per;
                } else {
                    // Walks to the tail on every append, so periods keep row order at the cost of
                    // a walk per row.
                    PeriodoSrz lastPer = newCenter.FirstPeriodo;
                    while ((lastPer.NextPeriodo != null)) {
                        lastPer = lastPer.NextPeriodo;
                    }
                    lastPer.NextPeriodo = per;
                }
            }
    
            // Empty when no calendar row matched.
            return arrayCentros;
        }

        [Task()]
        public static DataTable GetAllArticulos(object data, ServiceProvider services) {
            DataEngine engine = new DataEngine();
            // No filter: every article, ordered by IdArticulo.
            return engine.RetrieveData("vCF_Articulos", null, (IFilter)null, "IdArticulo", false);
        }
    
        [Task()]
        public static DataTable GetCentrosAlternativos(object data, ServiceProvider services) {
            DataEngine engine = new DataEngine();
            // No filter: every alternative-centre row, ordered by IdRutaOp.
            return engine.RetrieveData("vCF_CentrosAlternativos", null, (IFilter)null, "IdRutaOp", false);
        }
    
        [Task()]
        public static DataTable GetOFSchemaTable(object data, ServiceProvider services) {
            OrdenFabricacion helper = new OrdenFabricacion();
            // No query is made here; the caller gets whatever table AddNew returns.
            return helper.AddNew();
        }
    
        [Task()]
        public static DataTable GetOrdenRutaSchemaTable(object data, ServiceProvider services) {
            OrdenRuta helper = new OrdenRuta();
            return helper.AddNew();
        }
    
        /// <summary>
        /// Applies edits to orders, operations, centres and order lines, then saves them. Each
        /// array must be non-null but may be empty; when all three are empty nothing is read or
        /// saved and false is returned. Entries whose id finds no row are skipped silently.
        /// </summary>
        [Task()]
        public static bool Update(Visor.DataUpdate data, ServiceProvider services) {
            DataTable resultTable = default(DataTable);
            DataTable resultTable2 = default(DataTable);
            DataTable resultTable3 = default(DataTable);
            DataTable resultTable4 = default(DataTable);

            if (data.oOFsSrz.Length > 0 || data.oCentrosSrz.Length > 0 || data.oPedidosSrz.Length > 0) {
                // One OR filter is shared: it collects order ids first, then is cleared and reused
                // for centre ids and for line ids.
                Filter baseFilter = new Filter(FilterUnionOperator.Or);
                int CurrentPos = 0;

                if (data.oOFsSrz.Length > 0) {
                    DataView dvOFsTable = default(DataView);
                    DataView dvOpsTable = default(DataView);
                    Filter opFilter = new Filter(FilterUnionOperator.Or);
                    OrdenFabricacion ofHelper = default(OrdenFabricacion);
                    OrdenRuta opHelper = default(OrdenRuta);
                    OFSrz ofSrz = default(OFSrz);
                    OPSrz opSrz = default(OPSrz);
                    for (CurrentPos = 0; CurrentPos < data.oOFsSrz.Length; CurrentPos++) {
                        ofSrz = data.oOFsSrz[CurrentPos];
                        // One OR condition per order, and per operation across all orders, lets a
                        // single query load each table.
                        baseFilter.Add("IdOrden", ofSrz.IDOrden);

                        opSrz = ofSrz.FirstOpSrz;
                        while (opSrz != null) {
                            opFilter.Add("IdOrdenRuta", opSrz.IDOrdenRuta);
                            opSrz = opSrz.NextOprz;
                        }
                    }

                    ofHelper = new OrdenFabricacion();
                    opHelper = new OrdenRuta();
                    resultTable = ofHelper.Filter(baseFilter, null, null);
                    resultTable2 = opHelper.Filter(opFilter, null, null);
                    // Sorting each view on its key column is what lets Find locate a row by id in
                    // the loops below.
                    dvOFsTable = new DataView(resultTable);
                    dvOFsTable.Sort = "IDOrden";
                    dvOpsTable = new DataView(resultTable2);
                    dvOpsTable.Sort = "IDOrdenRuta";

                    for (CurrentPos = 0; CurrentPos < data.oOFsSrz.Length; CurrentPos++) {
                        ofSrz = data.oOFsSrz[CurrentPos];
                        // Both dates left at DateTime.MinValue mean the order carries no schedule
                        // change, so its dates and state are left untouched.
                        if (!ofSrz.FechaIniProg.Equals(DateTime.MinValue) || !ofSrz.FechaFinProg.Equals(DateTime.MinValue)) {
                            int vofPos = dvOFsTable.Find(ofSrz.IDOrden);
                            if (vofPos >= 0 && dvOFsTable[vofPos] != null) {
                                dvOFsTable[vofPos]["FechaInicioProg"] = ofSrz.FechaIniProg;
                                dvOFsTable[vofPos]["FechaFinProg"] = ofSrz.FechaFinProg;
                                dvOFsTable[vofPos]["Estado"] = ofSrz.EstadoOF;
                            }
                        }

                        // Operations are applied even when the order's own dates were skipped.
                        opSrz = ofSrz.FirstOpSrz;
                        while (opSrz != null) {
                            int vopPos = dvOpsTable.Find(opSrz.IDOrdenRuta);
                            if (vopPos >= 0 && dvOpsTable[vopPos] != null) {
                                dvOpsTable[vopPos]["FechaInicio"] = opSrz.FechaInicio;
                                dvOpsTable[vopPos]["FechaFin"] = opSrz.FechaFin;
                                dvOpsTable[vopPos]["Estado"] = opSrz.Estado;
                                // Compared case-insensitively; only a non-empty centre id triggers
                                // the full copy of centre and timing fields.
                                if (Operators.CompareString(opSrz.IDCentro, string.Empty, true) != 0) {
                                    dvOpsTable[vopPos]["IDCentro"] = opSrz.IDCentro;
                                    dvOpsTable[vopPos]["TipoOperacion"] = opSrz.TipoOperacion;
                                    dvOpsTable[vopPos]["FactorHombre"] = opSrz.FactorHombre;
                                    dvOpsTable[vopPos]["TiempoPrep"] = opSrz.TiempoPrep;
                                    dvOpsTable[vopPos]["UDTiempoPrep"] = opSrz.UDTiempoPrep;
                                    dvOpsTable[vopPos]["TiempoEjecUnit"] = opSrz.TiempoEjecUnit;
                                    dvOpsTable[vopPos]["UdTiempoEjec"] = opSrz.UdTiempoEjec;
                                    dvOpsTable[vopPos]["CantidadTiempo"] = opSrz.CantidadTiempo;
                                    dvOpsTable[vopPos]["UdTiempo"] = opSrz.UdTiempo;
                                    dvOpsTable[vopPos]["IdUdProduccion"] = opSrz.IdUdProduccion;
                                    dvOpsTable[vopPos]["FactorProduccion"] = opSrz.FactorProduccion;
                                    dvOpsTable[vopPos]["TiempoCiclo"] = opSrz.TiempoCiclo;
                                    dvOpsTable[vopPos]["UdTiempoCiclo"] = opSrz.UdTiempoCiclo;
                                    dvOpsTable[vopPos]["LoteCiclo"] = opSrz.LoteCiclo;
                                    dvOpsTable[vopPos]["PlazoSub"] = opSrz.PlazoSub;
                                    dvOpsTable[vopPos]["UdTiempoPlazo"] = opSrz.UdTiempoPlazo;
                                    dvOpsTable[vopPos]["Ciclo"] = opSrz.Ciclo;
                                    dvOpsTable[vopPos]["IdCContable"] = opSrz.IdCContable;
                                    dvOpsTable[vopPos]["Rendimiento"] = opSrz.Rendimiento;
                                    dvOpsTable[vopPos]["CantidadTiempo100"] = opSrz.CantidadTiempo100;
                                }
                            }
                            opSrz = opSrz.NextOprz;
                        }
                    }
                }

                if (data.oCentrosSrz.Length > 0) {
                    // Clearing drops the order conditions so only centre ids filter this query;
                    // the order and operation tables already loaded are unaffected.
                    baseFilter.Clear();
                    DataView dvCentsTable = default(DataView);
                    Centro helperCent = default(Centro);
                    CentroSrz centSrz = default(CentroSrz);
                    for (CurrentPos = 0; CurrentPos < data.oCentrosSrz.Length; CurrentPos++) {
                        centSrz = data.oCentrosSrz[CurrentPos];
                        baseFilter.Add("IdCentro", centSrz.IDCentro);
                    }

                    helperCent = new Centro();
                    resultTable3 = helperCent.Filter(baseFilter, null, null);
                    dvCentsTable = new DataView(resultTable3);
                    dvCentsTable.Sort = "IDCentro";
                    for (CurrentPos = 0; CurrentPos < data.oCentrosSrz.Length; CurrentPos++) {
                        centSrz = data.oCentrosSrz[CurrentPos];
                        int vcPos = dvCentsTable.Find(centSrz.IDCentro);
                        if (vcPos >= 0 && dvCentsTable[vcPos] != null) {
                            dvCentsTable[vcPos]["ProgVisible"] = centSrz.Visible;
                            dvCentsTable[vcPos]["ProgOrden"] = centSrz.Position;
                        }
                    }
                }

                if (data.oPedidosSrz.Length > 0) {
                    // Cleared again so only line ids filter the order-line query.
                    baseFilter.Clear();
                    DataView dvPedidosTable = default(DataView);
                    PedidoVentaLinea helperPedido = default(PedidoVentaLinea);
                    PedidoSrz pedidoSrz = default(PedidoSrz);
                    for (CurrentPos = 0; CurrentPos < data.oPedidosSrz.Length; CurrentPos++) {
                        pedidoSrz = data.oPedidosSrz[CurrentPos];
                        baseFilter.Add("IdLineaPedido", pedidoSrz.IDLineaPedido);
                    }

                    helperPedido = new PedidoVentaLinea();
                    resultTable4 = helperPedido.Filter(baseFilter, null, null);
                    dvPedidosTable = new DataView(resultTable4);
                    dvPedidosTable.Sort = "IdLineaPedido";
                    for (CurrentPos = 0; CurrentPos < data.oPedidosSrz.Length; CurrentPos++) {
                        pedidoSrz = data.oPedidosSrz[CurrentPos];
                        int vlPos = dvPedidosTable.Find(pedidoSrz.IDLineaPedido);
                        if (vlPos >= 0 && dvPedidosTable[vlPos] != null) {
                            dvPedidosTable[vlPos]["FechaEntrega"] = pedidoSrz.FechaEntrega;
                        }
                    }
                }

                // Saving waits until every edit is applied, in the order: orders, operations,
                // centres, lines. A null table means its section did not run.
                if (resultTable != null) {
                    BusinessHelper.UpdateTable(resultTable);
                }
                if (resultTable2 != null) {
                    BusinessHelper.UpdateTable(resultTable2);
                }
                if (resultTable3 != null) {
                    BusinessHelper.UpdateTable(resultTable3);
                }
                if (resultTable4 != null) {
                    BusinessHelper.UpdateTable(resultTable4);
                }
                // True once any array was non-empty, however many rows were actually found and
                // changed.
                return true;
            } else {
                return false;
            }
        }
    
        /// <summary>
        /// Carries the three edit arrays to Update as a single argument.
        /// </summary>
        [Serializable()]
        [OptionText()]
        public class DataUpdate {
            public OFSrz[] oOFsSrz;
            public CentroSrz[] oCentrosSrz;
            public PedidoSrz[] oPedidosSrz;
    
            public DataUpdate(OFSrz[] oOFsSrz, CentroSrz[] oCentrosSrz, PedidoSrz[] oPedidosSrz) {
                this.oOFsSrz = oOFsSrz;
                this.oCentrosSrz = oCentrosSrz;
                this.oPedidosSrz = oPedidosSrz;
            }
        }
    }
}
