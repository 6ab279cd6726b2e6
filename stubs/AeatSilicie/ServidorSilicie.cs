// Stands in for the tax agency's SILICIE SOAP services (Agencia Tributaria, excise ledgers), which
// can't be reached here: a local HttpListener that answers, as the program's proxies (066) send
// them, the entries sent (IES?1V1), their queries (IES?2V1), the stock query (IESX3V1) and the
// cancellation of entries (IESX4V1). Each operation is found in 066's own proxy classes: the
// element and namespace a request comes in name the operation, and its message classes read the
// request and write the reply (so the state contract and a regional one are both answered).
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Reflection;
using System.Text;
using System.Threading;
using System.Web.Services.Protocols;
using System.Xml;
using System.Xml.Serialization;

namespace AeatSilicie
{
    /// <summary>An entry the service accepted: its establishment, the sender's reference, the number the
    /// service gave it, and whether it has been cancelled (or is itself a cancellation).</summary>
    public sealed class AsientoRegistrado
    {
        public char Familia;
        public string Nif;
        public string Synolor;
        public string NumReferenciaInterno;
        public string NumeroAsiento;
        public string TipoAsiento;
        public string NumAsientoPrevio;
        public string MotivoAnulacion;
        public bool Anulado;
        public DateTime FechaPresentacion;
        public string Csv;
        /// <summary>The entry as it was received (a contract class of the operation).</summary>
        public object Asiento;
        public bool EsAnulacion { get { return TipoAsiento == TipoBaja; } }
        internal const string TipoAlta = "A";
        internal const string TipoBaja = "B";
    }

    /// <summary>
    /// The local endpoint. <see cref="Url"/> is its base address: each operation answers at the base
    /// address followed by its name (IESM1V1, IESX4V1, ...), which is what the program's code list LC
    /// points at. Start it, send, read <see cref="Asientos"/>, dispose it.
    /// </summary>
    public sealed class ServidorSilicie : IDisposable
    {
        const string NsSoap = "http://schemas.xmlsoap.org/soap/envelope/";
        /// <summary>Entries per page of a query's reply.</summary>
        public const int RegistrosPorPagina = 20;

        sealed class Operacion
        {
            public string Nombre;
            public Type Entrada;
            public string ElementoEntrada;
            public string NsEntrada;
            public Type Salida;
            public string ElementoSalida;
            public string NsSalida;
        }

        static Dictionary<string, Operacion> operaciones;

        readonly HttpListener listener = new HttpListener();
        /// <summary>
        /// Entries are kept only in this process's memory, so they are lost when the endpoint
        /// stops, unlike the agency's service, which keeps the entries it registers across
        /// sessions.
        /// </summary>
        readonly List<AsientoRegistrado> asientos = new List<AsientoRegistrado>();
        readonly object bloqueo = new object();
        Thread hilo;
        int numero;

        public string Url { get; private set; }

        /// <summary>An endpoint on the given local port (0: a free one).</summary>
        public ServidorSilicie(int puerto = 0)
        {
            if (puerto == 0)
            {
                var l = new TcpListener(IPAddress.Loopback, 0);
                l.Start();
                puerto = ((IPEndPoint)l.LocalEndpoint).Port;
                l.Stop();
            }
            // This stub listens on plain HTTP on localhost and never asks for a client
            // certificate, unlike the agency's services, which take requests only over HTTPS from
            // a sender identified by an electronic certificate.
            Url = "http://localhost:" + puerto + "/silicie/";
            listener.Prefixes.Add(Url);
        }

        public string UrlOperacion(string operacion) { return Url + operacion; }

        /// <summary>The entries registered so far (a copy).</summary>
        public IList<AsientoRegistrado> Asientos
        {
            get { lock (bloqueo) return asientos.ToList(); }
        }

        public void Start()
        {
            listener.Start();
            hilo = new Thread(Escuchar) { IsBackground = true, Name = "AeatSilicie" };
            hilo.Start();
        }

        public void Dispose()
        {
            try { listener.Stop(); listener.Close(); } catch (ObjectDisposedException) { }
        }

        static void Main(string[] args)
        {
            int puerto = args.Length > 0 ? int.Parse(args[0]) : 18466;
            using (var s = new ServidorSilicie(puerto))
            {
                s.Start();
                Console.WriteLine("SILICIE stand-in at " + s.Url + " (Ctrl+C stops it)");
                Thread.Sleep(Timeout.Infinite);
            }
        }

        void Escuchar()
        {
            while (listener.IsListening)
            {
                HttpListenerContext ctx;
                try { ctx = listener.GetContext(); }
                catch (HttpListenerException) { return; }
                catch (ObjectDisposedException) { return; }
                catch (InvalidOperationException) { return; }
                try { Atender(ctx); }
                catch (Exception ex) { Responder(ctx, 500, Fallo("soap:Server", ex.Message)); }
            }
        }

        void Atender(HttpListenerContext ctx)
        {
            var doc = new XmlDocument();
            using (var r = new StreamReader(ctx.Request.InputStream, Encoding.UTF8)) doc.LoadXml(r.ReadToEnd());
            var ns = new XmlNamespaceManager(doc.NameTable);
            ns.AddNamespace("soap", NsSoap);
            var cuerpo = doc.SelectSingleNode("/soap:Envelope/soap:Body", ns);
            var peticion = cuerpo == null ? null : cuerpo.ChildNodes.OfType<XmlElement>().FirstOrDefault();
            if (peticion == null) { Responder(ctx, 500, Fallo("soap:Client", "Mensaje SOAP sin cuerpo.")); return; }

            Operacion op;
            if (!Operaciones().TryGetValue(peticion.LocalName + "|" + peticion.NamespaceURI, out op))
            {
                Responder(ctx, 500, Fallo("soap:Client", "Operación no reconocida: " + peticion.LocalName));
                return;
            }
            var entrada = new XmlSerializer(op.Entrada, new XmlRootAttribute(op.ElementoEntrada) { Namespace = op.NsEntrada })
                .Deserialize(new XmlNodeReader(peticion));

            object salida;
            char tipo = op.Nombre[4];
            lock (bloqueo)
            {
                if (tipo == '1') salida = Suministro(op, entrada);
                else if (tipo == '2') salida = Consulta(op, entrada);
                else if (tipo == '3') salida = Existencias(op, entrada);
                else salida = Anulacion(op, entrada);
            }
            Responder(ctx, 200, Sobre(Escribir(salida, op)));
        }

        // ---- operations ----

        /// <summary>Entries sent: the establishment and every entry's reference and movement are
        /// required, and a reference the establishment already sent is refused; a refused message
        /// registers nothing. A test message (Test = S) is checked and answered but not registered.</summary>
        object Suministro(Operacion op, object ent)
        {
            var errores = new List<string[]>();
            string nif, synolor;
            ComprobarEstablecimiento(ent, errores, out nif, out synolor);
            var cuerpo = (Array)Get(ent, "Cuerpo") ?? Array.CreateInstance(typeof(object), 0);
            if (cuerpo.Length == 0) errores.Add(new[] { "1002", "El mensaje no contiene asientos.", "Cuerpo", "" });
            var vistos = new HashSet<string>();
            int i = 0;
            foreach (var a in cuerpo)
            {
                i++;
                var referencia = Texto(Get(a, "DatosIdentificativosAsiento.NumReferenciaInterno"));
                if (referencia.Length == 0)
                    errores.Add(new[] { "1101", "Falta el número de referencia interno del asiento.", "Asiento " + i, "" });
                else if (!vistos.Add(referencia) || asientos.Any(x => x.Synolor == synolor && x.NumReferenciaInterno == referencia))
                    errores.Add(new[] { "1102", "El número de referencia interno ya se ha presentado para el establecimiento.", "Asiento " + i, referencia });
                if (Texto(Get(a, "DatosMovimiento.TipoMovimiento")).Length == 0)
                    errores.Add(new[] { "1103", "Falta el tipo de movimiento del asiento.", "Asiento " + i, referencia });
            }
            if (errores.Count > 0) return Error(op, ent, errores);

            bool prueba = Texto(Get(ent, "Test")) == "S";
            var sal = Respuesta(op, out Type tipoSal);
            var cab = Nuevo(sal, "Cabecera");
            Set(cab, "IdentificadorMensaje", Get(ent, "Cabecera.IdentificadorMensaje"));
            Set(cab, "DatosEstablecimiento", Copiar(Get(ent, "Cabecera.DatosEstablecimiento"), Tipo(cab, "DatosEstablecimiento")));
            var presentacion = Nuevo(cab, "DatosPresentacion");
            var fecha = DateTime.Now;
            var csv = NuevoCsv();
            Set(presentacion, "FechaPresentacion", fecha);
            Set(presentacion, "CSV", csv);
            var tipoRespuesta = Tipo(sal, "Cuerpo").GetElementType();
            var respuestas = Array.CreateInstance(tipoRespuesta, cuerpo.Length);
            int n = 0;
            foreach (var a in cuerpo)
            {
                var reg = new AsientoRegistrado
                {
                    Familia = op.Nombre[3], Nif = nif, Synolor = synolor,
                    NumReferenciaInterno = Texto(Get(a, "DatosIdentificativosAsiento.NumReferenciaInterno")),
                    NumAsientoPrevio = NullSiVacio(Texto(Get(a, "DatosIdentificativosAsiento.NumAsientoPrevio"))),
                    NumeroAsiento = NuevoNumero(prueba), TipoAsiento = AsientoRegistrado.TipoAlta,
                    FechaPresentacion = fecha, Csv = csv, Asiento = a
                };
                if (!prueba) asientos.Add(reg);
                var r = Copiar(a, tipoRespuesta);
                var id = Nuevo(r, "DatosIdentificativosAsiento");
                Set(id, "NumeroAsiento", reg.NumeroAsiento);
                Set(id, "TipoAsiento", reg.TipoAsiento);
                Set(id, "NumReferenciaInterno", reg.NumReferenciaInterno);
                Set(id, "NumAsientoPrevio", reg.NumAsientoPrevio);
                respuestas.SetValue(r, n++);
            }
            Set(sal, "Cuerpo", respuestas);
            Set(sal, "Id", Get(ent, "Id"));
            Set(sal, "Test", Get(ent, "Test"));
            return Envolver(op, sal);
        }

        /// <summary>Query of the establishment's entries of the operation's ledger, by pages, with their
        /// number, state (a cancelled entry names its cancellation's reason) and presentation.</summary>
        object Consulta(Operacion op, object ent)
        {
            var errores = new List<string[]>();
            string nif, synolor;
            ComprobarEstablecimiento(ent, errores, out nif, out synolor);
            if (errores.Count > 0) return Error(op, ent, errores);

            int pagina = Pagina(ent);
            var lista = asientos.Where(x => x.Synolor == synolor && x.Familia == op.Nombre[3]).ToList();
            var sal = Respuesta(op, out Type tipoSal);
            Cabecera(sal, ent);
            var cuerpo = Nuevo(sal, "Cuerpo");
            var propLista = cuerpo.GetType().GetProperties().First(p => p.PropertyType.IsArray);
            var tipoAsiento = propLista.PropertyType.GetElementType();
            var pag = lista.Skip((pagina - 1) * RegistrosPorPagina).Take(RegistrosPorPagina).ToList();
            var arr = Array.CreateInstance(tipoAsiento, pag.Count);
            for (int i = 0; i < pag.Count; i++)
            {
                var reg = pag[i];
                var a = Copiar(reg.Asiento, tipoAsiento);
                var id = Nuevo(a, "DatosIdentificativosAsiento");
                Set(id, "NumeroAsiento", reg.NumeroAsiento);
                Set(id, "NumReferenciaInterno", reg.NumReferenciaInterno);
                Set(id, "NumAsientoPrevio", reg.NumAsientoPrevio);
                Set(id, "TipoAsiento", reg.TipoAsiento);
                Set(id, "MotivoAnulacion", reg.MotivoAnulacion);
                var pres = Nuevo(a, "DatosPresentacion");
                if (pres != null)
                {
                    Set(pres, "FechaPresentacion", reg.FechaPresentacion);
                    Set(pres, "CSV", reg.Csv);
                }
                arr.SetValue(a, i);
            }
            propLista.SetValue(cuerpo, arr);
            Paginacion(cuerpo, pagina, lista.Count > pagina * RegistrosPorPagina);
            Set(sal, "Id", Get(ent, "Id"));
            Set(sal, "Test", Get(ent, "Test"));
            return Envolver(op, sal);
        }

        /// <summary>Stock of the establishment by product: the quantities of its entries in force (not
        /// cancelled), summed per product, with the last entry that changed it.</summary>
        object Existencias(Operacion op, object ent)
        {
            var errores = new List<string[]>();
            string nif, synolor;
            ComprobarEstablecimiento(ent, errores, out nif, out synolor);
            if (errores.Count > 0) return Error(op, ent, errores);

            int pagina = Pagina(ent);
            var grupos = asientos.Where(x => x.Synolor == synolor && !x.Anulado && !x.EsAnulacion && x.Asiento != null)
                .GroupBy(x => string.Join("|", new[] { "EpigrafeFiscal", "CodigoEpigrafe", "CodigoNC", "RefProducto", "UnidadMedida" }
                    .Select(c => Texto(Get(x.Asiento, "DatosProducto." + c)))))
                .ToList();
            var sal = Respuesta(op, out Type tipoSal);
            Cabecera(sal, ent);
            var cuerpo = Nuevo(sal, "Cuerpo");
            var propLista = cuerpo.GetType().GetProperties().First(p => p.PropertyType.IsArray);
            var tipoSaldo = propLista.PropertyType.GetElementType();
            var pag = grupos.Skip((pagina - 1) * RegistrosPorPagina).Take(RegistrosPorPagina).ToList();
            var arr = Array.CreateInstance(tipoSaldo, pag.Count);
            for (int i = 0; i < pag.Count; i++)
            {
                var g = pag[i];
                var primero = g.First().Asiento;
                var saldo = Activator.CreateInstance(tipoSaldo);
                var prod = Nuevo(saldo, "DatosProductoExistencia");
                foreach (var c in new[] { "EpigrafeFiscal", "CodigoEpigrafe", "CodigoNC", "RefProducto", "DescripcionProducto", "UnidadMedida", "Clave" })
                    Set(prod, c, NullSiVacio(Texto(Get(primero, "DatosProducto." + c))));
                Set(prod, "Cantidad", g.Sum(x => Convert.ToDecimal(Get(x.Asiento, "DatosProducto.Cantidad") ?? 0m)));
                var ultimo = g.OrderBy(x => x.FechaPresentacion).ThenBy(x => x.NumeroAsiento).Last();
                var cambio = Nuevo(saldo, "UltimoCambio");
                Set(cambio, "NumAsiento", ultimo.NumeroAsiento);
                Set(cambio, "FechaUltimoCambio", ultimo.FechaPresentacion);
                arr.SetValue(saldo, i);
            }
            propLista.SetValue(cuerpo, arr);
            Paginacion(cuerpo, pagina, grupos.Count > pagina * RegistrosPorPagina);
            Set(sal, "Id", Get(ent, "Id"));
            Set(sal, "Test", Get(ent, "Test"));
            return Envolver(op, sal);
        }

        /// <summary>Cancellation of entries: each must be an entry of the establishment the service
        /// accepted and not yet cancelled, and give its reason; the cancellation is registered as an
        /// entry of its own (type B) that names the one it cancels. A refused message changes nothing.</summary>
        object Anulacion(Operacion op, object ent)
        {
            var errores = new List<string[]>();
            string nif, synolor;
            ComprobarEstablecimiento(ent, errores, out nif, out synolor);
            var cuerpo = (Array)Get(ent, "Cuerpo") ?? Array.CreateInstance(typeof(object), 0);
            if (cuerpo.Length == 0) errores.Add(new[] { "1002", "El mensaje no contiene asientos.", "Cuerpo", "" });
            int i = 0;
            var anular = new List<AsientoRegistrado>();
            foreach (var a in cuerpo)
            {
                i++;
                var numero = Texto(Get(a, "AsientoContableAnulado.NumAsContableAnulado"));
                var reg = asientos.FirstOrDefault(x => x.Synolor == synolor && x.NumeroAsiento == numero && !x.EsAnulacion);
                if (reg == null)
                    errores.Add(new[] { "1201", "El asiento a anular no existe para el establecimiento.", "Asiento " + i, numero });
                else if (reg.Anulado || anular.Contains(reg))
                    errores.Add(new[] { "1202", "El asiento ya está anulado.", "Asiento " + i, numero });
                else anular.Add(reg);
                if (Texto(Get(a, "MotivoAnulacion")).Length == 0)
                    errores.Add(new[] { "1203", "Falta el motivo de anulación.", "Asiento " + i, numero });
            }
            if (errores.Count > 0) return Error(op, ent, errores);

            bool prueba = Texto(Get(ent, "Test")) == "S";
            var sal = Respuesta(op, out Type tipoSal);
            var cab = Nuevo(sal, "Cabecera");
            Set(cab, "IdentificadorMensaje", Get(ent, "Cabecera.IdentificadorMensaje"));
            Set(cab, "DatosEstablecimiento", Copiar(Get(ent, "Cabecera.DatosEstablecimiento"), Tipo(cab, "DatosEstablecimiento")));
            var fecha = DateTime.Now;
            var csv = NuevoCsv();
            var presentacion = Nuevo(cab, "DatosPresentacion");
            Set(presentacion, "FechaPresentacion", fecha);
            Set(presentacion, "CSV", csv);
            var tipoRespuesta = Tipo(sal, "Cuerpo").GetElementType();
            var respuestas = Array.CreateInstance(tipoRespuesta, cuerpo.Length);
            i = 0;
            foreach (var a in cuerpo)
            {
                var anulado = anular[i];
                var baja = new AsientoRegistrado
                {
                    Familia = anulado.Familia, Nif = nif, Synolor = synolor,
                    NumReferenciaInterno = Texto(Get(a, "AsientoAnulacion.NumRefInterno")),
                    NumeroAsiento = NuevoNumero(prueba), TipoAsiento = AsientoRegistrado.TipoBaja,
                    NumAsientoPrevio = anulado.NumeroAsiento, MotivoAnulacion = Texto(Get(a, "MotivoAnulacion")),
                    FechaPresentacion = fecha, Csv = csv, Asiento = anulado.Asiento
                };
                if (!prueba)
                {
                    anulado.Anulado = true;
                    anulado.MotivoAnulacion = baja.MotivoAnulacion;
                    asientos.Add(baja);
                }
                var r = Activator.CreateInstance(tipoRespuesta);
                var id = Nuevo(r, "DatosIdentificativosAsiento");
                Set(id, "NumeroAsiento", baja.NumeroAsiento);
                Set(id, "NumReferenciaInterno", baja.NumReferenciaInterno);
                Set(id, "NumAsientoPrevio", baja.NumAsientoPrevio);
                Set(id, "TipoAsiento", baja.TipoAsiento);
                Set(id, "MotivoAnulacion", baja.MotivoAnulacion);
                Set(r, "Observaciones", NullSiVacio(Texto(Get(a, "Observaciones"))));
                respuestas.SetValue(r, i++);
            }
            Set(sal, "Cuerpo", respuestas);
            Set(sal, "Id", Get(ent, "Id"));
            Set(sal, "Test", Get(ent, "Test"));
            return Envolver(op, sal);
        }

        // ---- messages ----

        static void ComprobarEstablecimiento(object ent, List<string[]> errores, out string nif, out string synolor)
        {
            nif = Texto(Get(ent, "Cabecera.DatosEstablecimiento.NIFEs"));
            synolor = Texto(Get(ent, "Cabecera.DatosEstablecimiento.SYNOLOREs"));
            if (nif.Length == 0) errores.Add(new[] { "1001", "Falta el NIF del establecimiento.", "Cabecera/DatosEstablecimiento/NIFEs", "" });
            if (synolor.Length == 0) errores.Add(new[] { "1001", "Falta el SYNOLOR del establecimiento.", "Cabecera/DatosEstablecimiento/SYNOLOREs", "" });
        }

        static int Pagina(object ent)
        {
            var p = Get(ent, "Cuerpo.ClavePaginacion.Pagina");
            int pagina = p == null ? 1 : Convert.ToInt32(p);
            return pagina < 1 ? 1 : pagina;
        }

        static void Cabecera(object sal, object ent)
        {
            var cab = Nuevo(sal, "Cabecera");
            Set(cab, "IdentificadorMensaje", Get(ent, "Cabecera.IdentificadorMensaje"));
            Set(cab, "DatosEstablecimiento", Copiar(Get(ent, "Cabecera.DatosEstablecimiento"), Tipo(cab, "DatosEstablecimiento")));
            Set(cab, "FechaConsulta", DateTime.Now);
        }

        static void Paginacion(object cuerpo, int pagina, bool mas)
        {
            var p = Nuevo(cuerpo, "Paginacion");
            Set(p, "PaginaActual", (decimal)pagina);
            Set(p, "ExistenMasRegistros", mas ? "S" : "N");
        }

        /// <summary>The reply's message class (the one its Item holds besides the error).</summary>
        static object Respuesta(Operacion op, out Type tipo)
        {
            tipo = TiposItem(op).First(t => t.Name != "MensajeError");
            return Activator.CreateInstance(tipo);
        }

        static IEnumerable<Type> TiposItem(Operacion op)
        {
            var item = op.Salida.GetProperty("Item");
            return item.GetCustomAttributes(typeof(XmlElementAttribute), false).Cast<XmlElementAttribute>().Select(a => a.Type).Where(t => t != null);
        }

        static object Envolver(Operacion op, object contenido)
        {
            var salida = Activator.CreateInstance(op.Salida);
            op.Salida.GetProperty("Item").SetValue(salida, contenido);
            return salida;
        }

        static object Error(Operacion op, object ent, List<string[]> errores)
        {
            var tipo = TiposItem(op).First(t => t.Name == "MensajeError");
            var m = Activator.CreateInstance(tipo);
            Set(m, "Cabecera", Copiar(Get(ent, "Cabecera"), Tipo(m, "Cabecera")));
            var cuerpo = Nuevo(m, "Cuerpo");
            var tipoError = Tipo(cuerpo, "ContenidoErrores").GetElementType();
            var arr = Array.CreateInstance(tipoError, errores.Count);
            for (int i = 0; i < errores.Count; i++)
            {
                var e = Activator.CreateInstance(tipoError);
                Set(e, "CodigoError", errores[i][0]);
                Set(e, "MotivoError", errores[i][1]);
                Set(e, "PosicionError", errores[i][2]);
                Set(e, "ValorOriginal", NullSiVacio(errores[i][3]));
                arr.SetValue(e, i);
            }
            Set(cuerpo, "ContenidoErrores", arr);
            Set(m, "Id", Get(ent, "Id"));
            Set(m, "Test", Get(ent, "Test"));
            return Envolver(op, m);
        }

        string NuevoNumero(bool prueba)
        {
            return (prueba ? "PRUEBA" : "SIL") + DateTime.Now.ToString("yyyy") + Interlocked.Increment(ref numero).ToString("D8");
        }

        static string NuevoCsv()
        {
            return Guid.NewGuid().ToString("N").Substring(0, 16).ToUpperInvariant();
        }

        static string Escribir(object o, Operacion op)
        {
            var sb = new StringBuilder();
            using (var w = XmlWriter.Create(sb, new XmlWriterSettings { OmitXmlDeclaration = true }))
                new XmlSerializer(op.Salida, new XmlRootAttribute(op.ElementoSalida) { Namespace = op.NsSalida }).Serialize(w, o);
            return sb.ToString();
        }

        static string Sobre(string elemento)
        {
            return "<?xml version=\"1.0\" encoding=\"utf-8\"?><soap:Envelope xmlns:soap=\"" + NsSoap + "\"><soap:Body>" + elemento + "</soap:Body></soap:Envelope>";
        }

        static string Fallo(string codigo, string texto)
        {
            return Sobre("<soap:Fault><faultcode>" + codigo + "</faultcode><faultstring>" + System.Security.SecurityElement.Escape(texto ?? "") + "</faultstring></soap:Fault>");
        }

        static void Responder(HttpListenerContext ctx, int estado, string xml)
        {
            var bytes = Encoding.UTF8.GetBytes(xml);
            ctx.Response.StatusCode = estado;
            ctx.Response.ContentType = "text/xml; charset=utf-8";
            ctx.Response.ContentLength64 = bytes.Length;
            ctx.Response.OutputStream.Write(bytes, 0, bytes.Length);
            ctx.Response.OutputStream.Close();
        }

        /// <summary>The operations of 066's proxies, by the element and namespace of their request.</summary>
        static Dictionary<string, Operacion> Operaciones()
        {
            if (operaciones != null) return operaciones;
            var d = new Dictionary<string, Operacion>();
            var contratos = typeof(Cyrinex.Expertis.Business.BodegaSilicie.BdgSilicieGeneral).Assembly;
            Type[] tipos;
            try { tipos = contratos.GetTypes(); }
            catch (ReflectionTypeLoadException ex) { tipos = ex.Types.Where(t => t != null).ToArray(); }
            foreach (var t in tipos.Where(t => typeof(SoapHttpClientProtocol).IsAssignableFrom(t)))
                foreach (var m in t.GetMethods(BindingFlags.Public | BindingFlags.Instance | BindingFlags.DeclaredOnly))
                {
                    if (m.GetCustomAttributes(typeof(SoapDocumentMethodAttribute), false).Length == 0) continue;
                    var ps = m.GetParameters();
                    if (ps.Length != 1) continue;
                    var pe = (XmlElementAttribute)ps[0].GetCustomAttributes(typeof(XmlElementAttribute), false).FirstOrDefault();
                    var re = (XmlElementAttribute)m.ReturnParameter.GetCustomAttributes(typeof(XmlElementAttribute), false).FirstOrDefault();
                    if (pe == null || re == null) continue;
                    var op = new Operacion
                    {
                        Nombre = m.Name,
                        Entrada = ps[0].ParameterType,
                        ElementoEntrada = string.IsNullOrEmpty(pe.ElementName) ? ps[0].Name : pe.ElementName,
                        NsEntrada = pe.Namespace ?? "",
                        Salida = m.ReturnType,
                        ElementoSalida = string.IsNullOrEmpty(re.ElementName) ? m.Name + "Result" : re.ElementName,
                        NsSalida = re.Namespace ?? ""
                    };
                    d[op.ElementoEntrada + "|" + op.NsEntrada] = op;
                }
            operaciones = d;
            return d;
        }

        // ---- reflection over the contract classes ----

        static object Get(object o, string ruta)
        {
            foreach (var parte in ruta.Split('.'))
            {
                if (o == null) return null;
                var p = o.GetType().GetProperty(parte);
                if (p == null) return null;
                o = p.GetValue(o);
            }
            return o;
        }

        static Type Tipo(object o, string nombre)
        {
            var p = o.GetType().GetProperty(nombre);
            return p == null ? null : p.PropertyType;
        }

        static void Set(object o, string nombre, object valor)
        {
            if (o == null) return;
            var p = o.GetType().GetProperty(nombre);
            if (p == null || !p.CanWrite) return;
            if (valor != null && !p.PropertyType.IsInstanceOfType(valor))
            {
                if (p.PropertyType.IsEnum) valor = Enum.Parse(p.PropertyType, valor.ToString());
                else if (valor is IConvertible && typeof(IConvertible).IsAssignableFrom(p.PropertyType)) valor = Convert.ChangeType(valor, p.PropertyType);
                else return;
            }
            p.SetValue(o, valor);
            var especificado = o.GetType().GetProperty(nombre + "Specified");
            if (especificado != null && especificado.PropertyType == typeof(bool) && especificado.CanWrite) especificado.SetValue(o, valor != null);
        }

        static object Nuevo(object o, string nombre)
        {
            var p = o.GetType().GetProperty(nombre);
            if (p == null) return null;
            var v = Activator.CreateInstance(p.PropertyType);
            p.SetValue(o, v);
            return v;
        }

        /// <summary>A copy of o as type t, property by property by name (as the screens' converter
        /// does between the contracts' namespaces).</summary>
        static object Copiar(object o, Type t)
        {
            if (o == null || t == null) return null;
            if (t.IsInstanceOfType(o) && (t.IsValueType || t == typeof(string))) return o;
            if (t.IsEnum) { try { return Enum.Parse(t, o.ToString()); } catch (ArgumentException) { return null; } }
            if (t.IsValueType || t == typeof(string)) { try { return Convert.ChangeType(o, t); } catch (InvalidCastException) { return null; } }
            if (t.IsArray)
            {
                var origen = o as Array;
                if (origen == null) return null;
                var arr = Array.CreateInstance(t.GetElementType(), origen.Length);
                for (int i = 0; i < origen.Length; i++) arr.SetValue(Copiar(origen.GetValue(i), t.GetElementType()), i);
                return arr;
            }
            if (t == typeof(object)) return o;
            var r = Activator.CreateInstance(t);
            foreach (var pd in t.GetProperties().Where(p => p.CanWrite))
            {
                var ps = o.GetType().GetProperty(pd.Name);
                if (ps == null) continue;
                var v = ps.GetValue(o);
                if (v == null) continue;
                pd.SetValue(r, Copiar(v, pd.PropertyType == typeof(object) ? TipoEnDestino(pd, v) : pd.PropertyType));
            }
            return r;
        }

        /// <summary>For an Object property (a choice), the destination's own type of the same name.</summary>
        static Type TipoEnDestino(PropertyInfo pd, object v)
        {
            foreach (XmlElementAttribute a in pd.GetCustomAttributes(typeof(XmlElementAttribute), false))
                if (a.Type != null && a.Type.Name == v.GetType().Name) return a.Type;
            return typeof(object);
        }

        static string Texto(object o) { return o == null ? "" : o.ToString().Trim(); }
        static string NullSiVacio(string s) { return string.IsNullOrEmpty(s) ? null : s; }
    }
}
