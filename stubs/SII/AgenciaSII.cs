// Stands in for the tax agencies' SII web services (AEAT's and the regional ones of Araba, Bizkaia and
// Gipuzkoa): a SOAP 1.1 endpoint on this machine that answers the operations of the program's proxies
// (the siiService classes of Expertis.Business.SII). The operation is the one whose request element
// (name and namespace, so also the agency) is the SOAP body's; the request is read into the proxy's own
// request type and the answer written from the proxy's answer type, so each agency's contract is kept.
// It holds, per agency and kind of record, the records registered: an alta registers a record (a record
// already held is refused as a duplicate), a modificación changes one it holds (else it is refused), an
// anulación deletes one it holds, and a consulta answers the records it holds of the period asked. A
// record without the issuer's NIF (nine characters) or without its number is refused as invalid.
// The same endpoint stands in for the EU's VIES service (checkVat): a VAT number is registered when it
// has the form of its member state's numbers.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Reflection;
using System.Text;
using System.Threading;
using System.Web.Services.Protocols;
using System.Xml;
using System.Xml.Serialization;

namespace Expertis.Stubs.SII
{
    /// <summary>The agencies' endpoint: one listener for every service of every agency.</summary>
    public class AgenciaSII : IDisposable
    {
        /// <summary>The error codes the agency answers with.</summary>
        public const int ErrorValorIncorrecto = 1100, ErrorDuplicado = 3000, ErrorNoExiste = 3001;

        /// <summary>A record held: its key (its invoice's or counterpart's identification), the record as
        /// sent and the CSV of the sending that registered it.</summary>
        public class Registro
        {
            public string Clave;
            public object Datos;
            public string CSV;
            public DateTime Fecha;
        }

        readonly HttpListener listener = new HttpListener();
        readonly Dictionary<string, Dictionary<string, Registro>> libros = new Dictionary<string, Dictionary<string, Registro>>();
        readonly object bloqueo = new object();
        int envios;
        Thread hilo;

        /// <summary>The agency listening at this prefix (for example http://localhost:8084/).</summary>
        public AgenciaSII(string prefijo)
        {
            listener.Prefixes.Add(prefijo.EndsWith("/") ? prefijo : prefijo + "/");
        }

        public void Start()
        {
            listener.Start();
            hilo = new Thread(Escuchar) { IsBackground = true, Name = "AgenciaSII" };
            hilo.Start();
        }

        public void Stop()
        {
            try { listener.Stop(); listener.Close(); } catch (ObjectDisposedException) { }
        }

        public void Dispose() { Stop(); }

        /// <summary>The records held of one book (the service's namespace, that is the agency and the kind of record).</summary>
        public IList<Registro> Registros(string libro)
        {
            lock (bloqueo)
                return libros.Where(l => l.Key.Equals(libro, StringComparison.OrdinalIgnoreCase)).SelectMany(l => l.Value.Values).ToList();
        }

        /// <summary>Every book held, by its name.</summary>
        public IList<string> Libros()
        {
            lock (bloqueo) return libros.Keys.ToList();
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
            string texto;
            using (var r = new StreamReader(ctx.Request.InputStream, Encoding.UTF8)) texto = r.ReadToEnd();
            var doc = new XmlDocument();
            try { doc.LoadXml(texto); }
            catch (XmlException ex) { Responder(ctx, 500, Fallo("soap:Client", "El mensaje no es XML: " + ex.Message)); return; }
            var ns = new XmlNamespaceManager(doc.NameTable);
            ns.AddNamespace("soap", "http://schemas.xmlsoap.org/soap/envelope/");
            var cuerpo = doc.SelectSingleNode("/soap:Envelope/soap:Body", ns);
            var peticion = cuerpo == null ? null : cuerpo.ChildNodes.OfType<XmlElement>().FirstOrDefault();
            if (peticion == null) { Responder(ctx, 500, Fallo("soap:Client", "El mensaje no tiene cuerpo SOAP.")); return; }
            if (peticion.NamespaceURI == Vies.Espacio) { Responder(ctx, 200, Vies.Responder(peticion)); return; }
            Operacion op = Operacion.Buscar(peticion.LocalName, peticion.NamespaceURI);
            if (op == null) { Responder(ctx, 500, Fallo("soap:Client", "Operación desconocida: " + peticion.LocalName + " (" + peticion.NamespaceURI + ")")); return; }
            object solicitud = new XmlSerializer(op.TipoPeticion, new XmlRootAttribute(op.ElementoPeticion) { Namespace = op.EspacioPeticion })
                .Deserialize(new XmlNodeReader(peticion));
            object respuesta;
            lock (bloqueo) respuesta = Resolver(op, solicitud);
            var sb = new StringBuilder();
            using (var w = XmlWriter.Create(sb, new XmlWriterSettings { OmitXmlDeclaration = true, Encoding = Encoding.UTF8 }))
            {
                w.WriteStartElement("soap", "Envelope", "http://schemas.xmlsoap.org/soap/envelope/");
                w.WriteStartElement("soap", "Body", "http://schemas.xmlsoap.org/soap/envelope/");
                new XmlSerializer(op.TipoRespuesta, new XmlRootAttribute(op.ElementoRespuesta) { Namespace = op.EspacioRespuesta }).Serialize(w, respuesta);
                w.WriteEndElement();
                w.WriteEndElement();
            }
            Responder(ctx, 200, "<?xml version=\"1.0\" encoding=\"utf-8\"?>" + sb);
        }

        static void Responder(HttpListenerContext ctx, int estado, string xml)
        {
            byte[] b = Encoding.UTF8.GetBytes(xml);
            ctx.Response.StatusCode = estado;
            ctx.Response.ContentType = "text/xml; charset=utf-8";
            ctx.Response.ContentLength64 = b.Length;
            ctx.Response.OutputStream.Write(b, 0, b.Length);
            ctx.Response.OutputStream.Close();
        }

        static string Fallo(string codigo, string texto)
        {
            return "<?xml version=\"1.0\" encoding=\"utf-8\"?><soap:Envelope xmlns:soap=\"http://schemas.xmlsoap.org/soap/envelope/\"><soap:Body><soap:Fault><faultcode>"
                + codigo + "</faultcode><faultstring>" + System.Security.SecurityElement.Escape(texto) + "</faultstring></soap:Fault></soap:Body></soap:Envelope>";
        }

        // ================= the operations =================

        object Resolver(Operacion op, object solicitud)
        {
            string libro = op.Libro;
            if (!libros.TryGetValue(libro, out var registros)) libros[libro] = registros = new Dictionary<string, Registro>();
            object respuesta = Activator.CreateInstance(op.TipoRespuesta);
            Copia.Poner(respuesta, "Cabecera", Copia.Convertir(Copia.Leer(solicitud, "Cabecera"), Copia.TipoDe(respuesta, "Cabecera")));
            if (op.Nombre.StartsWith("Consulta", StringComparison.Ordinal)) return Consultar(registros, solicitud, respuesta);

            string csv = "SIISTANDIN" + (++envios).ToString("D6");
            bool modificacion = string.Equals(Copia.Texto(Copia.Leer(Copia.Leer(solicitud, "Cabecera"), "TipoComunicacion")), "A1", StringComparison.Ordinal);
            bool anulacion = op.Nombre.StartsWith("Anulacion", StringComparison.Ordinal);
            var lineas = new List<object>();
            Type tipoLinea = Copia.TipoElemento(respuesta, "RespuestaLinea");
            int correctos = 0, incorrectos = 0;
            foreach (object registro in Copia.Registros(solicitud))
            {
                object id = Copia.Leer(registro, "IDFactura");
                string clave = Clave(registro);
                int error = 0; string descripcion = null;
                if (!Valido(registro)) { error = ErrorValorIncorrecto; descripcion = "Valor o tipo incorrecto del campo: NIF o número de la factura."; }
                else if (anulacion)
                {
                    if (!registros.Remove(clave)) { error = ErrorNoExiste; descripcion = "El registro que se quiere anular no existe."; }
                }
                else if (modificacion)
                {
                    if (!registros.ContainsKey(clave)) { error = ErrorNoExiste; descripcion = "El registro que se quiere modificar no existe."; }
                    else registros[clave] = new Registro { Clave = clave, Datos = registro, CSV = csv, Fecha = DateTime.Now };
                }
                else if (registros.ContainsKey(clave)) { error = ErrorDuplicado; descripcion = "Registro duplicado: el registro ya existe en el sistema."; }
                else registros[clave] = new Registro { Clave = clave, Datos = registro, CSV = csv, Fecha = DateTime.Now };

                if (error == 0) correctos++; else incorrectos++;
                if (tipoLinea == null) continue;
                object linea = Activator.CreateInstance(tipoLinea);
                // The answer's line repeats what identifies the record (its invoice, the good, the counterpart, the period...).
                foreach (PropertyInfo p in tipoLinea.GetProperties().Where(p => p.CanWrite && p.Name != "EstadoRegistro" && p.Name != "CSV" && !p.Name.StartsWith("CodigoError", StringComparison.Ordinal) && !p.Name.StartsWith("DescripcionError", StringComparison.Ordinal)))
                    Copia.Poner(linea, p.Name, Copia.Convertir(Copia.LeerEnRegistro(registro, p.Name), p.PropertyType));
                Copia.PonerEnumerado(linea, "EstadoRegistro", error == 0 ? "Correcto" : "Incorrecto");
                if (error != 0)
                {
                    Copia.PonerValor(linea, "CodigoErrorRegistro", error);
                    Copia.PonerValor(linea, "DescripcionErrorRegistro", descripcion);
                }
                lineas.Add(linea);
            }
            Copia.PonerValor(respuesta, "CSV", csv);
            Copia.PonerEnumerado(respuesta, "EstadoEnvio", incorrectos == 0 ? "Correcto" : correctos == 0 ? "Incorrecto" : "ParcialmenteCorrecto");
            if (tipoLinea != null) Copia.PonerLista(respuesta, "RespuestaLinea", lineas);
            return respuesta;
        }

        /// <summary>The records held of the period asked (and of the invoice asked, when one is), with
        /// their identification, their data and their state.</summary>
        object Consultar(Dictionary<string, Registro> registros, object solicitud, object respuesta)
        {
            object filtro = Copia.Leer(solicitud, "FiltroConsulta") ?? solicitud;
            // A record answers when what the filter gives of its period and of its invoice is the record's.
            object periodo = Copia.Leer(filtro, "PeriodoLiquidacion") ?? Copia.Leer(filtro, "PeriodoImputacion");
            object factura = Copia.Leer(filtro, "IDFactura");
            var hallados = registros.Values.Where(r =>
                Copia.Contiene(Copia.Leer(r.Datos, "PeriodoLiquidacion") ?? Copia.Leer(r.Datos, "PeriodoImputacion"), periodo) &&
                Copia.Contiene(Copia.Leer(r.Datos, "IDFactura"), factura)).ToList();
            PropertyInfo lista = respuesta.GetType().GetProperties().FirstOrDefault(p => p.PropertyType.IsArray && p.Name.StartsWith("RegistroRespuestaConsulta", StringComparison.Ordinal));
            var items = new List<object>();
            if (lista != null)
            {
                Type tipo = lista.PropertyType.GetElementType();
                foreach (Registro r in hallados)
                {
                    object item = Copia.Convertir(r.Datos, tipo);
                    // The record's data go under the answer's name for them (DatosFacturaEmitida, DatosFacturaRecibida, ...).
                    PropertyInfo datos = tipo.GetProperties().FirstOrDefault(p => p.Name.StartsWith("Datos", StringComparison.Ordinal) && p.PropertyType.IsClass && p.PropertyType != typeof(string));
                    object origen = r.Datos.GetType().GetProperties().Where(p => p.PropertyType.IsClass && p.PropertyType != typeof(string) && !p.PropertyType.IsArray
                                        && p.Name != "IDFactura" && !p.Name.StartsWith("Periodo", StringComparison.Ordinal) && p.Name != "Contraparte")
                                        .Select(p => p.GetValue(r.Datos, null)).FirstOrDefault(v => v != null);
                    if (datos != null && origen != null) datos.SetValue(item, Copia.Convertir(origen, datos.PropertyType), null);
                    object estado = Activator.CreateInstance(Copia.TipoDe(item, "EstadoFactura") ?? typeof(object));
                    if (Copia.TipoDe(item, "EstadoFactura") != null)
                    {
                        Copia.PonerEnumerado(estado, "EstadoRegistro", "Correcta");
                        Copia.PonerValor(estado, "TimestampUltimaModificacion", r.Fecha.ToString("dd-MM-yyyy HH:mm:ss"));
                        Copia.Poner(item, "EstadoFactura", estado);
                    }
                    items.Add(item);
                }
                Copia.PonerLista(respuesta, lista.Name, items);
            }
            Copia.Poner(respuesta, "PeriodoLiquidacion", Copia.Convertir(Copia.Leer(filtro, "PeriodoLiquidacion"), Copia.TipoDe(respuesta, "PeriodoLiquidacion")));
            Copia.PonerEnumerado(respuesta, "IndicadorPaginacion", "N");
            Copia.PonerEnumerado(respuesta, "ResultadoConsulta", items.Count > 0 ? "ConDatos" : "SinDatos");
            return respuesta;
        }

        /// <summary>A record's key: its invoice's identification (issuer, number and date; not the issuer's
        /// name, which a register and its cancellation need not both give), or else its counterpart and period
        /// (the yearly records).</summary>
        static string Clave(object registro)
        {
            object id = Copia.Leer(registro, "IDFactura");
            if (id != null) return string.Join("|", Copia.Xml(id).Split('|').Where(x => !x.StartsWith("NombreRazon=", StringComparison.Ordinal)));
            return Copia.Xml(Copia.Leer(registro, "Contraparte")) + "|" + Copia.Xml(Copia.Leer(registro, "PeriodoLiquidacion") ?? Copia.Leer(registro, "PeriodoImputacion"));
        }

        /// <summary>A record names its issuer by a NIF of nine characters and its invoice by a number.</summary>
        static bool Valido(object registro)
        {
            object id = Copia.Leer(registro, "IDFactura");
            if (id == null) return Copia.Leer(registro, "Contraparte") != null;
            object emisor = Copia.Leer(id, "IDEmisorFactura");
            // The issuer is its NIF (NIF, or the choice Item holding it) or another identification (IDOtro).
            object item = Copia.Leer(emisor, "Item");
            string nif = Copia.Texto(Copia.Leer(emisor, "NIF")) ?? (item as string) ?? Copia.Texto(Copia.Leer(id, "NIF"));
            bool otroId = emisor != null && (Copia.Leer(emisor, "IDOtro") != null || (item != null && !(item is string)));
            if (!otroId && (nif == null || nif.Trim().Length != 9)) return false;
            return !string.IsNullOrWhiteSpace(Copia.Texto(Copia.Leer(id, "NumSerieFacturaEmisor")));
        }

        // ================= entry point =================

        /// <summary>Runs the agencies' endpoint until it is stopped (Ctrl+C). The prefix, if given, is the
        /// first argument; the programs' settings point at http://localhost:8084/.</summary>
        public static void Main(string[] args)
        {
            string prefijo = args.Length > 0 ? args[0] : "http://localhost:8084/";
            using (var a = new AgenciaSII(prefijo))
            {
                a.Start();
                Console.WriteLine("SII stand-in listening at " + prefijo);
                var fin = new ManualResetEvent(false);
                Console.CancelKeyPress += (s, e) => { e.Cancel = true; fin.Set(); };
                fin.WaitOne();
            }
        }
    }

    /// <summary>An operation of a proxy of the program: its request and answer elements and types.</summary>
    class Operacion
    {
        public string Nombre, Libro, ElementoPeticion, EspacioPeticion, ElementoRespuesta, EspacioRespuesta;
        public Type TipoPeticion, TipoRespuesta;

        static List<Operacion> todas;

        public static Operacion Buscar(string elemento, string espacio)
        {
            if (todas == null) todas = Cargar();
            return todas.FirstOrDefault(o => o.ElementoPeticion == elemento && o.EspacioPeticion == espacio);
        }

        static List<Operacion> Cargar()
        {
            var lista = new List<Operacion>();
            Assembly contratos = typeof(Cyrinex.Expertis.Business.SII.FacturasEmitidas.siiService).Assembly;
            Type[] tipos;
            try { tipos = contratos.GetTypes(); } catch (ReflectionTypeLoadException ex) { tipos = ex.Types.Where(t => t != null).ToArray(); }
            foreach (Type t in tipos.Where(t => typeof(SoapHttpClientProtocol).IsAssignableFrom(t)))
                foreach (MethodInfo m in t.GetMethods(BindingFlags.Public | BindingFlags.Instance | BindingFlags.DeclaredOnly))
                {
                    if (m.GetCustomAttributes(typeof(SoapDocumentMethodAttribute), false).Length == 0) continue;
                    ParameterInfo[] ps = m.GetParameters();
                    if (ps.Length != 1) continue;
                    var pa = ps[0].GetCustomAttributes(typeof(XmlElementAttribute), false).OfType<XmlElementAttribute>().FirstOrDefault();
                    var ra = m.ReturnParameter.GetCustomAttributes(typeof(XmlElementAttribute), false).OfType<XmlElementAttribute>().FirstOrDefault();
                    lista.Add(new Operacion
                    {
                        Nombre = m.Name,
                        Libro = t.Namespace,
                        TipoPeticion = ps[0].ParameterType,
                        TipoRespuesta = m.ReturnType,
                        ElementoPeticion = pa != null && !string.IsNullOrEmpty(pa.ElementName) ? pa.ElementName : ps[0].Name,
                        EspacioPeticion = pa != null ? pa.Namespace ?? "" : "",
                        ElementoRespuesta = ra != null && !string.IsNullOrEmpty(ra.ElementName) ? ra.ElementName : m.Name + "Result",
                        EspacioRespuesta = ra != null ? ra.Namespace ?? "" : ""
                    });
                }
            return lista;
        }
    }

    /// <summary>Reading and writing the contracts' objects by their members' names, as each agency's
    /// contract names the same data alike.</summary>
    static class Copia
    {
        public static object Leer(object o, string nombre)
        {
            if (o == null) return null;
            PropertyInfo p = o.GetType().GetProperty(nombre);
            if (p != null && p.GetIndexParameters().Length == 0) return p.GetValue(o, null);
            FieldInfo f = o.GetType().GetField(nombre);
            return f != null ? f.GetValue(o) : null;
        }

        /// <summary>A member of the record, or of one of its parts (the good's identification is under the
        /// record's BienesInversion, and the answer names it on its own).</summary>
        public static object LeerEnRegistro(object registro, string nombre)
        {
            object v = Leer(registro, nombre);
            if (v != null || registro == null) return v;
            foreach (PropertyInfo p in registro.GetType().GetProperties().Where(p => p.PropertyType.IsClass && p.PropertyType != typeof(string) && !p.PropertyType.IsArray && p.GetIndexParameters().Length == 0))
            {
                v = Leer(p.GetValue(registro, null), nombre);
                if (v != null) return v;
            }
            return null;
        }

        public static Type TipoDe(object o, string nombre)
        {
            if (o == null) return null;
            PropertyInfo p = o.GetType().GetProperty(nombre);
            if (p != null) return p.PropertyType;
            FieldInfo f = o.GetType().GetField(nombre);
            return f != null ? f.FieldType : null;
        }

        public static Type TipoElemento(object o, string nombre)
        {
            Type t = TipoDe(o, nombre);
            return t != null && t.IsArray ? t.GetElementType() : null;
        }

        public static void Poner(object o, string nombre, object valor)
        {
            if (o == null || valor == null) return;
            PropertyInfo p = o.GetType().GetProperty(nombre);
            if (p != null && p.CanWrite && p.PropertyType.IsInstanceOfType(valor)) { p.SetValue(o, valor, null); return; }
            FieldInfo f = o.GetType().GetField(nombre);
            if (f != null && f.FieldType.IsInstanceOfType(valor)) f.SetValue(o, valor);
        }

        public static void PonerValor(object o, string nombre, object valor)
        {
            Type t = TipoDe(o, nombre);
            if (t == null || valor == null) return;
            Type u = Nullable.GetUnderlyingType(t) ?? t;
            object v = u == typeof(string) ? valor.ToString() : u.IsEnum ? Enum.Parse(u, valor.ToString()) : Convert.ChangeType(valor, u);
            Poner(o, nombre, v);
            Especificado(o, nombre);
        }

        public static void PonerEnumerado(object o, string nombre, string miembro)
        {
            Type t = TipoDe(o, nombre);
            if (t == null || !t.IsEnum) return;
            string hallado = Enum.GetNames(t).FirstOrDefault(n => string.Equals(n, miembro, StringComparison.OrdinalIgnoreCase));
            if (hallado == null) return;
            Poner(o, nombre, Enum.Parse(t, hallado));
            Especificado(o, nombre);
        }

        public static void PonerLista(object o, string nombre, IList<object> items)
        {
            Type t = TipoElemento(o, nombre);
            if (t == null) return;
            Array a = Array.CreateInstance(t, items.Count);
            for (int i = 0; i < items.Count; i++) a.SetValue(items[i], i);
            Poner(o, nombre, a);
        }

        /// <summary>The XmlSerializer writes an optional value only when its ...Specified member says so.</summary>
        static void Especificado(object o, string nombre)
        {
            PropertyInfo s = o.GetType().GetProperty(nombre + "Specified");
            if (s != null && s.CanWrite) s.SetValue(o, true, null);
        }

        public static string Texto(object v) { return v == null ? null : v.ToString(); }

        /// <summary>The records of a sending: the items of its array of records (RegistroLR...).</summary>
        public static IEnumerable<object> Registros(object solicitud)
        {
            foreach (PropertyInfo p in solicitud.GetType().GetProperties().Where(p => p.PropertyType.IsArray && !p.PropertyType.GetElementType().IsValueType && p.PropertyType.GetElementType() != typeof(string)))
            {
                var a = p.GetValue(solicitud, null) as Array;
                if (a != null) foreach (object x in a) if (x != null) yield return x;
            }
        }

        /// <summary>Whether every value the filter gives (by its name) is the record's.</summary>
        public static bool Contiene(object registro, object filtro)
        {
            string f = Xml(filtro);
            if (string.IsNullOrEmpty(f)) return true;
            var suyos = new HashSet<string>((Xml(registro) ?? "").Split('|'));
            return f.Split('|').All(suyos.Contains);
        }

        /// <summary>An object written as XML (without its namespaces), to compare identifications.</summary>
        public static string Xml(object o)
        {
            if (o == null) return null;
            var sb = new StringBuilder();
            using (var w = XmlWriter.Create(sb, new XmlWriterSettings { OmitXmlDeclaration = true }))
                new XmlSerializer(o.GetType(), new XmlRootAttribute("x")).Serialize(w, o);
            var d = new XmlDocument();
            d.LoadXml(sb.ToString());
            return string.Join("|", d.DocumentElement.SelectNodes("./descendant::*[not(*)]").OfType<XmlNode>().Select(n => n.LocalName + "=" + n.InnerText));
        }

        /// <summary>An object of one contract copied into the type of another, member by member by name;
        /// an enumeration's member is taken by name.</summary>
        public static object Convertir(object o, Type tipo)
        {
            if (o == null || tipo == null) return null;
            if (tipo.IsInstanceOfType(o) && (tipo.IsValueType || tipo == typeof(string))) return o;
            Type u = Nullable.GetUnderlyingType(tipo) ?? tipo;
            if (u.IsEnum)
            {
                string n = o.ToString();
                string hallado = Enum.GetNames(u).FirstOrDefault(x => x == n);
                return hallado != null ? Enum.Parse(u, hallado) : null;
            }
            if (u.IsValueType || u == typeof(string)) return u.IsInstanceOfType(o) ? o : null;
            if (u.IsArray)
            {
                var origen = o as Array;
                if (origen == null) return null;
                Array a = Array.CreateInstance(u.GetElementType(), origen.Length);
                for (int i = 0; i < origen.Length; i++) a.SetValue(Convertir(origen.GetValue(i), u.GetElementType()), i);
                return a;
            }
            if (u == typeof(object)) return Convertir(o, MismoNombre(o.GetType(), u) ?? o.GetType());
            if (u.IsAbstract || u.GetConstructor(Type.EmptyTypes) == null) return null;
            object destino = Activator.CreateInstance(u);
            foreach (PropertyInfo p in u.GetProperties().Where(p => p.CanWrite && p.GetIndexParameters().Length == 0))
            {
                PropertyInfo q = o.GetType().GetProperty(p.Name);
                if (q == null || q.GetIndexParameters().Length > 0) continue;
                object v = q.GetValue(o, null);
                if (v == null) continue;
                object c = p.PropertyType == typeof(object) ? Convertir(v, MismoNombre(v.GetType(), u) ?? v.GetType()) : Convertir(v, p.PropertyType);
                if (c != null && p.PropertyType.IsInstanceOfType(c)) p.SetValue(destino, c, null);
            }
            return destino;
        }

        /// <summary>The type of the destination's contract named as a choice's value (an Item typed Object).</summary>
        static Type MismoNombre(Type origen, Type contrato)
        {
            if (origen.IsValueType || origen == typeof(string)) return origen;
            return contrato.Assembly.GetType(contrato.Namespace + "." + origen.Name, false);
        }
    }

    /// <summary>The EU's VIES service (checkVat, SOAP document/literal wrapped): whether a VAT number is
    /// an intra-community operator's. Here a number is registered when it has its member state's form.</summary>
    static class Vies
    {
        public const string Espacio = "urn:ec.europa.eu:taxud:vies:services:checkVat:types";

        /// <summary>The form of each member state's VAT numbers (without the country code).</summary>
        static readonly Dictionary<string, string> formas = new Dictionary<string, string>
        {
            { "AT", "^U[0-9]{8}$" }, { "BE", "^[01][0-9]{9}$" }, { "DE", "^[0-9]{9}$" }, { "DK", "^[0-9]{8}$" },
            { "ES", "^[0-9A-Z][0-9]{7}[0-9A-Z]$" }, { "FI", "^[0-9]{8}$" }, { "FR", "^[0-9A-Z]{2}[0-9]{9}$" },
            { "IE", "^[0-9][0-9A-Z+*][0-9]{5}[A-Z]{1,2}$" }, { "IT", "^[0-9]{11}$" }, { "LU", "^[0-9]{8}$" },
            { "NL", "^[0-9]{9}B[0-9]{2}$" }, { "PL", "^[0-9]{10}$" }, { "PT", "^[0-9]{9}$" }, { "SE", "^[0-9]{12}$" }
        };

        public static bool Registrado(string pais, string numero)
        {
            if (string.IsNullOrEmpty(pais) || string.IsNullOrEmpty(numero)) return false;
            string forma;
            if (!formas.TryGetValue(pais.ToUpperInvariant(), out forma)) return false;
            return System.Text.RegularExpressions.Regex.IsMatch(numero.ToUpperInvariant(), forma);
        }

        public static string Responder(XmlElement peticion)
        {
            Func<string, string> leer = n => peticion.ChildNodes.OfType<XmlElement>().Where(e => e.LocalName == n).Select(e => e.InnerText.Trim()).FirstOrDefault() ?? "";
            string pais = leer("countryCode"), numero = leer("vatNumber");
            string esc(string x) => System.Security.SecurityElement.Escape(x);
            bool valido = Registrado(pais, numero);
            return "<?xml version=\"1.0\" encoding=\"utf-8\"?><soap:Envelope xmlns:soap=\"http://schemas.xmlsoap.org/soap/envelope/\"><soap:Body>"
                + "<checkVatResponse xmlns=\"" + Espacio + "\"><countryCode>" + esc(pais) + "</countryCode><vatNumber>" + esc(numero) + "</vatNumber>"
                + "<requestDate>" + DateTime.Today.ToString("yyyy-MM-dd") + "</requestDate><valid>" + (valido ? "true" : "false") + "</valid>"
                + "<name>---</name><address>---</address></checkVatResponse></soap:Body></soap:Envelope>";
        }
    }
}
