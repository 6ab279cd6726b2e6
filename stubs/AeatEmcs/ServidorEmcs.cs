// Stands in for the tax agency's EMCS SOAP services (Agencia Tributaria, excise movement and
// control system), which can't be reached here: a local HttpListener that answers the e-DA
// submission (Ie815V32: CD815A in, CD801A or the refusal CD704A out) and its cancellation
// (Ie810V32: CD810A in, CD810A confirmation or CD704A out) and the consignee's report of receipt
// (Ie818V32: CD818A in, CD818A acknowledgement or CD704A out) as the program's proxies send them;
// and the internal e-DA, for movements inside the country: its submission (Ie115V1: IE115 in,
// IE101 or the refusal IE104 out), its cancellation (Ie110V1: IE110 in, IE110 or IE104 out) and
// its report of receipt (Ie118V1: IE118 in, IE118 or IE104 out).
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;
using System.Xml;
using System.Xml.Serialization;
using Ie815 = Cyrinex.Expertis.Business.EMCS.IE815_DAA_Intra;
using Ie810 = Cyrinex.Expertis.Business.EMCS.IE810_DAA_Cancel_Intra;
using Ie818 = Cyrinex.Expertis.Business.EMCS.IE818_CertRecep_Intra;
using Ie115 = Cyrinex.Expertis.Business.EMCS.IE115_DAA_Inter;
using Ie110 = Cyrinex.Expertis.Business.EMCS.IE110_DAA_Cancel_Inter;
using Ie118 = Cyrinex.Expertis.Business.EMCS.IE118_CertRecep_Inter;

namespace AeatEmcs
{
    /// <summary>State of an e-DA the service registered.</summary>
    public enum EstadoDocumento { Aceptado, Cancelado, Recibido }

    /// <summary>An e-DA the service accepted: its reference code, the consignor's local reference and its state.</summary>
    public sealed class DocumentoRegistrado
    {
        public string Arc;
        public string Expedidor;
        public string ReferenciaLocal;
        public string Destinatario;
        public int Secuencia = 1;
        public DateTime FechaValidacion;
        public EstadoDocumento Estado = EstadoDocumento.Aceptado;
        public string MotivoCancelacion;
        public string ConclusionRecepcion;
    }

    /// <summary>
    /// The local endpoint. <see cref="Url"/> is its base address: each operation answers at the
    /// base address followed by its name (Ie815V32, Ie810V32), which is what the program's
    /// settings point at. Start it, send, read <see cref="Documentos"/>, dispose it.
    /// </summary>
    public sealed class ServidorEmcs : IDisposable
    {
        const string NsSoap = "http://schemas.xmlsoap.org/soap/envelope/";
        const string NsBase = "https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/";
        const string NsInterno = "https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/";
        const string Receptor = "NDEA.ES";

        readonly HttpListener listener = new HttpListener();
        readonly Dictionary<string, DocumentoRegistrado> documentos = new Dictionary<string, DocumentoRegistrado>();
        readonly object bloqueo = new object();
        Thread hilo;
        int numero;

        public string Url { get; private set; }

        /// <summary>An endpoint on the given local port (0: a free one).</summary>
        public ServidorEmcs(int puerto = 0)
        {
            if (puerto == 0)
            {
                var l = new TcpListener(IPAddress.Loopback, 0);
                l.Start();
                puerto = ((IPEndPoint)l.LocalEndpoint).Port;
                l.Stop();
            }
            // This stub listens on plain HTTP on localhost and never asks for or checks a client
            // certificate, unlike the tax agency's EMCS services, which are reached over HTTPS
            // with the sender's certificate.
            Url = "http://localhost:" + puerto + "/emcs/";
            listener.Prefixes.Add(Url);
        }

        public string UrlOperacion(string operacion) { return Url + operacion; }

        /// <summary>The e-DAs registered so far, by reference code.</summary>
        public IDictionary<string, DocumentoRegistrado> Documentos
        {
            get { lock (bloqueo) return new Dictionary<string, DocumentoRegistrado>(documentos); }
        }

        public void Start()
        {
            listener.Start();
            hilo = new Thread(Escuchar) { IsBackground = true, Name = "AeatEmcs" };
            hilo.Start();
        }

        public void Dispose()
        {
            try { listener.Stop(); listener.Close(); } catch (ObjectDisposedException) { }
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
                catch (Exception ex)
                {
                    Responder(ctx, 500, Fallo("soap:Server", ex.Message));
                }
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

            string respuesta;
            switch (peticion.LocalName)
            {
                case "CD815A": respuesta = Presentar(Leer<Ie815.CD815AType>(peticion, "Ie815V32Ent.xsd")); break;
                case "CD810A": respuesta = Cancelar(Leer<Ie810.CD810AType>(peticion, "Ie810V32Ent.xsd")); break;
                case "CD818A": respuesta = Recepcion(Leer<Ie818.CD818AType>(peticion, "Ie818V32Ent.xsd")); break;
                case "IE115": respuesta = PresentarInterno(Leer<Ie115.IE115Tipo>(peticion, "Ie115V1Ent.xsd", NsInterno)); break;
                case "IE110": respuesta = CancelarInterno(Leer<Ie110.IE110Tipo>(peticion, "Ie110V1Ent.xsd", NsInterno)); break;
                case "IE118": respuesta = RecepcionInterna(Leer<Ie118.IE118Tipo>(peticion, "Ie118V1Ent.xsd", NsInterno)); break;
                default: Responder(ctx, 500, Fallo("soap:Client", "Operación no reconocida: " + peticion.LocalName)); return;
            }
            Responder(ctx, 200, respuesta);
        }

        static T Leer<T>(XmlElement elemento, string esquema, string ns = NsBase)
        {
            var s = new XmlSerializer(typeof(T), new XmlRootAttribute(elemento.LocalName) { Namespace = ns + esquema });
            using (var r = new XmlNodeReader(elemento)) return (T)s.Deserialize(r);
        }

        static string Escribir(object o, string elemento, string esquema, string ns = NsBase)
        {
            var s = new XmlSerializer(o.GetType(), new XmlRootAttribute(elemento) { Namespace = ns + esquema });
            var sb = new StringBuilder();
            using (var w = XmlWriter.Create(sb, new XmlWriterSettings { OmitXmlDeclaration = true })) s.Serialize(w, o);
            return sb.ToString();
        }

        static string Sobre(params string[] elementos)
        {
            return "<?xml version=\"1.0\" encoding=\"utf-8\"?><soap:Envelope xmlns:soap=\"" + NsSoap + "\"><soap:Body>" + string.Concat(elementos) + "</soap:Body></soap:Envelope>";
        }

        static string Fallo(string codigo, string texto)
        {
            return Sobre("<soap:Fault><faultcode>" + codigo + "</faultcode><faultstring>" + SecurityElementEscape(texto) + "</faultstring></soap:Fault>");
        }

        static string SecurityElementEscape(string s) { return System.Security.SecurityElement.Escape(s ?? ""); }

        static void Responder(HttpListenerContext ctx, int estado, string xml)
        {
            var bytes = Encoding.UTF8.GetBytes(xml);
            ctx.Response.StatusCode = estado;
            ctx.Response.ContentType = "text/xml; charset=utf-8";
            ctx.Response.ContentLength64 = bytes.Length;
            ctx.Response.OutputStream.Write(bytes, 0, bytes.Length);
            ctx.Response.OutputStream.Close();
        }

        string NuevoIdentificador()
        {
            return "AEAT" + DateTime.Now.ToString("yyyyMMddHHmmss") + Interlocked.Increment(ref numero).ToString("D4");
        }

        // ARC: two digits of the year, ES, 16 characters and a check character.
        string NuevoArc()
        {
            var cuerpo = DateTime.Now.ToString("yy") + "ES" + DateTime.Now.ToString("MMddHHmmss") + Interlocked.Increment(ref numero).ToString("D6");
            var control = cuerpo.Sum(c => (int)c) % 10;
            return cuerpo + control;
        }

        Ie815.HeaderType Cabecera(string destinatario, string correlacion)
        {
            var ahora = DateTime.Now;
            return new Ie815.HeaderType { MessageSender = Receptor, MessageRecipient = destinatario, DateOfPreparation = ahora.Date, TimeOfPreparation = ahora.ToString("HH:mm:ss"), MessageIdentifier = NuevoIdentificador(), CorrelationIdentifier = correlacion };
        }

        // e-DA submission: refused without consignor, without items, without a consignee for the
        // destinations that need one (1 to 4) or with a local reference its consignor already used.
        string Presentar(Ie815.CD815AType msg)
        {
            var errores = new List<Tuple<string, string>>();
            var borrador = msg.Body == null ? null : msg.Body.SubmittedDraftOfEaad;
            var expedidor = borrador == null || borrador.ConsignorTrader == null ? null : borrador.ConsignorTrader.TraderExciseNumber;
            var lrn = borrador == null || borrador.EaadDraft == null ? null : borrador.EaadDraft.LocalReferenceNumber;
            if (string.IsNullOrEmpty(expedidor)) errores.Add(Tuple.Create("ConsignorTrader/TraderExciseNumber", "Falta el número de impuestos especiales del expedidor."));
            if (borrador == null || borrador.BodyEaad == null || borrador.BodyEaad.Length == 0) errores.Add(Tuple.Create("BodyEaad", "El documento no tiene partidas."));
            if (string.IsNullOrEmpty(lrn)) errores.Add(Tuple.Create("EaadDraft/LocalReferenceNumber", "Falta el número de referencia local."));
            var destino = borrador == null || borrador.HeaderEaad == null ? "" : XmlEnum(borrador.HeaderEaad.DestinationTypeCode);
            if ((destino == "1" || destino == "2" || destino == "3" || destino == "4") && (borrador.ConsigneeTrader == null || string.IsNullOrEmpty(borrador.ConsigneeTrader.Traderid)))
                errores.Add(Tuple.Create("ConsigneeTrader/Traderid", "El tipo de destino exige destinatario."));
            lock (bloqueo)
            {
                if (!string.IsNullOrEmpty(lrn) && documentos.Values.Any(d => d.Expedidor == expedidor && d.ReferenciaLocal == lrn))
                    errores.Add(Tuple.Create("EaadDraft/LocalReferenceNumber", "El expedidor ya presentó un documento con esa referencia local."));
            }
            var correlacion = msg.Header == null ? null : msg.Header.MessageIdentifier;
            var emisor = msg.Header == null ? null : msg.Header.MessageSender;
            if (errores.Count > 0)
            {
                var rechazo = new Ie815.CD704AType
                {
                    Header = Cabecera(emisor, correlacion),
                    Body = new Ie815.BodyType2
                    {
                        GenericRefusalMessage = new Ie815.GenericRefusalMessageType
                        {
                            Attributes = new Ie815.AttributesType1 { LocalReferenceNumber = lrn },
                            FunctionalError = errores.Select(e => new Ie815.FunctionalErrorType { ErrorType = Ie815.FunctionalErrorCodes.Item12, ErrorLocation = e.Item1, ErrorReason = e.Item2 }).ToArray()
                        }
                    }
                };
                return Sobre(Escribir(rechazo, "CD704A", "Ie704V32Sal.xsd"));
            }

            var registrado = new DocumentoRegistrado { Arc = NuevoArc(), Expedidor = expedidor, ReferenciaLocal = lrn, Destinatario = borrador.ConsigneeTrader == null ? null : borrador.ConsigneeTrader.Traderid, FechaValidacion = DateTime.Now };
            lock (bloqueo) documentos[registrado.Arc] = registrado;

            var aceptado = new Ie815.CD801AType
            {
                Header = Cabecera(emisor, correlacion),
                Body = new Ie815.BodyType1
                {
                    AADContainer = new Ie815.AADContainerType
                    {
                        ExciseMovementEaad = new Ie815.ExciseMovementEaadType { AadReferenceCode = registrado.Arc, DateAndTimeOfValidationOfEaad = registrado.FechaValidacion, CertificadoElectronico = "CSV" + registrado.Arc },
                        HeaderEaad = new Ie815.HeaderEaadType1 { SequenceNumber = registrado.Secuencia.ToString(), DateOfUpdateValidation = registrado.FechaValidacion, JourneyTime = borrador.HeaderEaad == null ? null : borrador.HeaderEaad.JourneyTime },
                        Eaad = new Ie815.EaadType { LocalReferenceNumber = lrn, InvoiceNumber = borrador.EaadDraft.InvoiceNumber, DateOfDispatch = borrador.EaadDraft.DateOfDispatch }
                    }
                }
            };
            return Sobre(Escribir(aceptado, "CD801A", "Ie801V32Sal.xsd"));
        }

        // Cancellation: only of an e-DA the service registered and that is still accepted.
        string Cancelar(Ie810.CD810AType msg)
        {
            var conf = msg.Body == null ? null : msg.Body.ConfirmationOfCancellationOfEaad;
            var arc = conf == null || conf.ExciseMovementEaad == null ? null : conf.ExciseMovementEaad.AadReferenceCode;
            var motivo = conf == null || conf.Cancellation == null ? null : conf.Cancellation.CancellationReasonCode;
            var correlacion = msg.Header == null ? null : msg.Header.MessageIdentifier;
            var emisor = msg.Header == null ? null : msg.Header.MessageSender;
            string error = null, donde = null;
            DocumentoRegistrado doc = null;
            lock (bloqueo)
            {
                if (string.IsNullOrEmpty(arc) || !documentos.TryGetValue(arc, out doc)) { error = "No existe ningún documento con ese ARC."; donde = "ExciseMovementEaad/AadReferenceCode"; }
                else if (doc.Estado != EstadoDocumento.Aceptado) { error = "El documento no está en un estado que permita su anulación."; donde = "ExciseMovementEaad/AadReferenceCode"; }
                else if (string.IsNullOrEmpty(motivo)) { error = "Falta el motivo de la anulación."; donde = "Cancellation/CancellationReasonCode"; }
                else { doc.Estado = EstadoDocumento.Cancelado; doc.MotivoCancelacion = motivo; }
            }
            var ahora = DateTime.Now;
            var cab = new Ie810.HeaderType { MessageSender = Receptor, MessageRecipient = emisor, DateOfPreparation = ahora.Date, TimeOfPreparation = ahora.ToString("HH:mm:ss"), MessageIdentifier = NuevoIdentificador(), CorrelationIdentifier = correlacion };
            if (error != null)
            {
                var rechazo = new Ie810.CD704AType
                {
                    Header = cab,
                    Body = new Ie810.BodyType2
                    {
                        GenericRefusalMessage = new Ie810.GenericRefusalMessageType
                        {
                            Attributes = new Ie810.AttributesType1 { AadReferenceCode = arc },
                            FunctionalError = new[] { new Ie810.FunctionalErrorType { ErrorType = Ie810.FunctionalErrorCodes.Item12, ErrorLocation = donde, ErrorReason = error, OriginalAttributeValue = arc } }
                        }
                    }
                };
                return Sobre(Escribir(rechazo, "CD704A", "Ie704V32Sal.xsd"));
            }
            var respuesta = new Ie810.CD810AType1
            {
                Header = cab,
                Body = new Ie810.BodyType1
                {
                    ConfirmationOfCancellationOfEaad = new Ie810.ConfirmationOfCancellationOfEaadType1
                    {
                        Attributes = new Ie810.AttributesType { DateAndTimeOfValidationOfCancellation = ahora, DateAndTimeOfValidationOfCancellationSpecified = true, CertificadoElectronico = "CSVC" + arc },
                        ExciseMovementEaad = new Ie810.ExciseMovementEaadType1 { AadReferenceCode = arc },
                        Cancellation = new Ie810.CancellationType1 { CancellationReasonCode = motivo }
                    }
                }
            };
            return Sobre(Escribir(respuesta, "CD810A", "Ie810V32Sal.xsd"));
        }

        // Report of receipt: only of an e-DA the service registered and that is still open
        // (neither cancelled nor already received); it closes the movement with its conclusion.
        string Recepcion(Ie818.CD818AType msg)
        {
            var informe = msg.Body == null ? null : msg.Body.AcceptedOrRejectedReportOfReceipt;
            var arc = informe == null || informe.ExciseMovementEaad == null ? null : informe.ExciseMovementEaad.AadReferenceCode;
            var correlacion = msg.Header == null ? null : msg.Header.MessageIdentifier;
            var emisor = msg.Header == null ? null : msg.Header.MessageSender;
            string error = null;
            DocumentoRegistrado doc = null;
            lock (bloqueo)
            {
                if (string.IsNullOrEmpty(arc) || !documentos.TryGetValue(arc, out doc)) error = "No existe ningún documento con ese ARC.";
                else if (doc.Estado != EstadoDocumento.Aceptado) error = "El documento no está en un estado que permita el certificado de recepción.";
                else if (informe.ReportOfReceipt == null) error = "Falta la conclusión de la recepción.";
                else { doc.Estado = EstadoDocumento.Recibido; doc.ConclusionRecepcion = XmlEnum(informe.ReportOfReceipt.GlobalConclusionOfReceipt); }
            }
            var ahora = DateTime.Now;
            var cab = new Ie818.HeaderType { MessageSender = Receptor, MessageRecipient = emisor, DateOfPreparation = ahora.Date, TimeOfPreparation = ahora.ToString("HH:mm:ss"), MessageIdentifier = NuevoIdentificador(), CorrelationIdentifier = correlacion };
            if (error != null)
            {
                var rechazo = new Ie818.CD704AType
                {
                    Header = cab,
                    Body = new Ie818.BodyType2
                    {
                        GenericRefusalMessage = new Ie818.GenericRefusalMessageType
                        {
                            Attributes = new Ie818.AttributesType1 { AadReferenceCode = arc },
                            FunctionalError = new[] { new Ie818.FunctionalErrorType { ErrorType = Ie818.FunctionalErrorCodes.Item12, ErrorLocation = "ExciseMovementEaad/AadReferenceCode", ErrorReason = error, OriginalAttributeValue = arc } }
                        }
                    }
                };
                return Sobre(Escribir(rechazo, "CD704A", "Ie704V32Sal.xsd"));
            }
            var respuesta = new Ie818.CD818AType1
            {
                Header = cab,
                Body = new Ie818.BodyType1
                {
                    AcceptedOrRejectedReportOfReceipt = new Ie818.AcceptedOrRejectedReportOfReceiptType1
                    {
                        Attributes = new Ie818.AttributesType { DateAndTimeOfValidationOfReportOfReceipt = ahora, DateAndTimeOfValidationOfReportOfReceiptSpecified = true, CertificadoElectronico = "CSVR" + arc },
                        ExciseMovementEaad = new Ie818.ExciseMovementEaadType1 { AadReferenceCode = arc, SequenceNumber = doc.Secuencia.ToString() }
                    }
                }
            };
            return Sobre(Escribir(respuesta, "CD818A", "Ie818V32Sal.xsd"));
        }

        // Internal e-DA: refused without the consignor's NIF, without a local reference, without
        // items, without the consignee's NIF for the destinations that need it (01, 02) or with a
        // local reference its consignor already used; else registered under a new ARC.
        string PresentarInterno(Ie115.IE115Tipo msg)
        {
            var borrador = msg.Cuerpo == null ? null : msg.Cuerpo.BorradorEad;
            var expedidor = borrador == null || borrador.DatosExpedidor == null ? null : borrador.DatosExpedidor.ExpedidorNif;
            var expedicion = borrador == null ? null : borrador.DatosExpedicion;
            var lrn = expedicion == null ? null : expedicion.NumeroReferencia;
            var destino = borrador == null ? null : borrador.DatosDestinatario;
            var errores = new List<Tuple<string, string>>();
            if (string.IsNullOrEmpty(expedidor)) errores.Add(Tuple.Create("DatosExpedidor/ExpedidorNif", "Falta el NIF del expedidor."));
            if (string.IsNullOrEmpty(lrn)) errores.Add(Tuple.Create("DatosExpedicion/NumeroReferencia", "Falta el número de referencia local."));
            if (borrador == null || borrador.Partida == null || borrador.Partida.Length == 0) errores.Add(Tuple.Create("Partida", "El documento no tiene partidas."));
            if (destino != null && (destino.TipoDestino == "01" || destino.TipoDestino == "02") && string.IsNullOrEmpty(destino.DestinatarioNif))
                errores.Add(Tuple.Create("DatosDestinatario/DestinatarioNif", "El tipo de destino exige destinatario."));
            lock (bloqueo)
            {
                if (!string.IsNullOrEmpty(lrn) && documentos.Values.Any(d => d.Expedidor == expedidor && d.ReferenciaLocal == lrn))
                    errores.Add(Tuple.Create("DatosExpedicion/NumeroReferencia", "El expedidor ya presentó un documento con esa referencia local."));
            }
            var cab = CabeceraInterna(msg.Cabecera);
            if (errores.Count > 0)
            {
                var rechazo = new Ie115.IE104Tipo
                {
                    Cabecera = cab,
                    Cuerpo = new Ie115.CuerpoTipo2 { MensajeRechazo = new Ie115.MensajeRechazoTipo { Atributos = new Ie115.AtributosTipo { NumeroReferencia = lrn }, ErrorFuncional = errores.Select(e => new Ie115.ErrorFuncionalTipo { CodigoError = "12", PosicionError = e.Item1, MotivoError = e.Item2 }).ToArray() } }
                };
                return Sobre(Escribir(rechazo, "IE104", "Ie104V1Sal.xsd", NsInterno));
            }
            var registrado = new DocumentoRegistrado { Arc = NuevoArc(), Expedidor = expedidor, ReferenciaLocal = lrn, Destinatario = destino == null ? null : destino.DestinatarioNif, FechaValidacion = DateTime.Now };
            lock (bloqueo) documentos[registrado.Arc] = registrado;
            var aceptado = new Ie115.IE101Tipo
            {
                Cabecera = cab,
                Cuerpo = new Ie115.CuerpoTipo1
                {
                    Ead = new Ie115.EadTipo
                    {
                        DatosAceptacion = new Ie115.DatosAceptacionTipo { Arc = registrado.Arc, ArcSecuencia = registrado.Secuencia.ToString(), Csv = "CSV" + registrado.Arc, FechaValidacion = registrado.FechaValidacion.Date, HoraValidacion = registrado.FechaValidacion },
                        DatosExpedicion = new Ie115.DatosExpedicionTipo1 { NumeroReferencia = lrn, TipoOrigen = expedicion.TipoOrigen, RegimenFiscal = expedicion.RegimenFiscal, AutoridadFiscal = expedicion.AutoridadFiscal, FechaExpedicion = expedicion.FechaExpedicion, HoraExpedicion = registrado.FechaValidacion }
                    }
                }
            };
            return Sobre(Escribir(aceptado, "IE101", "Ie101V1Sal.xsd", NsInterno));
        }

        Ie115.CabeceraTipo CabeceraInterna(Ie115.CabeceraTipo peticion)
        {
            var ahora = DateTime.Now;
            return new Ie115.CabeceraTipo { EmisorMensaje = Receptor, NombreEmisor = "AEAT", ReceptorMensaje = peticion == null ? null : peticion.EmisorMensaje, FechaPreparacion = ahora.Date, HoraPreparacion = ahora.ToString("HH:mm:ss"), IdentificadorMensaje = NuevoIdentificador(), IdentificadorRelacionado = peticion == null ? null : peticion.IdentificadorMensaje };
        }

        // Internal cancellation: only of an internal e-DA the service registered and that is still
        // accepted, and with its reason.
        string CancelarInterno(Ie110.IE110Tipo msg)
        {
            var can = msg.Cuerpo == null ? null : msg.Cuerpo.CancelacionEad;
            var arc = can == null || can.Documento == null ? null : can.Documento.Arc;
            var motivo = can == null || can.Cancelacion == null ? null : can.Cancelacion.CodigoRazonCancelacion;
            string error = null, donde = null;
            DocumentoRegistrado doc = null;
            lock (bloqueo)
            {
                if (string.IsNullOrEmpty(arc) || !documentos.TryGetValue(arc, out doc)) { error = "No existe ningún documento con ese ARC."; donde = "Documento/Arc"; }
                else if (doc.Estado != EstadoDocumento.Aceptado) { error = "El documento no está en un estado que permita su anulación."; donde = "Documento/Arc"; }
                else if (string.IsNullOrEmpty(motivo)) { error = "Falta el motivo de la anulación."; donde = "Cancelacion/CodigoRazonCancelacion"; }
                else { doc.Estado = EstadoDocumento.Cancelado; doc.MotivoCancelacion = motivo; }
            }
            var ahora = DateTime.Now;
            var cab = new Ie110.CabeceraTipo { EmisorMensaje = Receptor, NombreEmisor = "AEAT", ReceptorMensaje = msg.Cabecera == null ? null : msg.Cabecera.EmisorMensaje, FechaPreparacion = ahora.Date, HoraPreparacion = ahora.ToString("HH:mm:ss"), IdentificadorMensaje = NuevoIdentificador(), IdentificadorRelacionado = msg.Cabecera == null ? null : msg.Cabecera.IdentificadorMensaje };
            if (error != null)
            {
                var rechazo = new Ie110.IE104Tipo
                {
                    Cabecera = cab,
                    Cuerpo = new Ie110.CuerpoTipo2 { MensajeRechazo = new Ie110.MensajeRechazoTipo { Atributos = new Ie110.AtributosTipo2 { Arc = arc }, ErrorFuncional = new[] { new Ie110.ErrorFuncionalTipo { CodigoError = "12", PosicionError = donde, MotivoError = error, ValorOriginal = arc } } } }
                };
                return Sobre(Escribir(rechazo, "IE104", "Ie104V1Sal.xsd", NsInterno));
            }
            var respuesta = new Ie110.IE110Tipo1
            {
                Cabecera = cab,
                Cuerpo = new Ie110.CuerpoTipo1
                {
                    CancelacionEad = new Ie110.CancelacionEadTipo1
                    {
                        Atributos = new Ie110.AtributosTipo1 { Csv = "CSVC" + arc, FechaValidacion = ahora.Date, FechaValidacionSpecified = true, HoraValidacion = ahora, HoraValidacionSpecified = true },
                        Documento = new Ie110.DocumentoTipo1 { Arc = arc },
                        Cancelacion = new Ie110.CancelacionTipo1 { CodigoRazonCancelacion = motivo }
                    }
                }
            };
            return Sobre(Escribir(respuesta, "IE110", "Ie110V1Sal.xsd", NsInterno));
        }

        // Internal report of receipt: as the intra-community one, of an open internal e-DA.
        string RecepcionInterna(Ie118.IE118Tipo msg)
        {
            var informe = msg.Cuerpo == null ? null : msg.Cuerpo.AceptacionORechazo;
            var arc = informe == null || informe.Documento == null ? null : informe.Documento.Arc;
            string error = null;
            DocumentoRegistrado doc = null;
            lock (bloqueo)
            {
                if (string.IsNullOrEmpty(arc) || !documentos.TryGetValue(arc, out doc)) error = "No existe ningún documento con ese ARC.";
                else if (doc.Estado != EstadoDocumento.Aceptado) error = "El documento no está en un estado que permita el certificado de recepción.";
                else if (informe.Recepcion == null || string.IsNullOrEmpty(informe.Recepcion.ResultadoRecepcion)) error = "Falta la conclusión de la recepción.";
                else { doc.Estado = EstadoDocumento.Recibido; doc.ConclusionRecepcion = informe.Recepcion.ResultadoRecepcion; }
            }
            var ahora = DateTime.Now;
            var cab = new Ie118.CabeceraTipo { EmisorMensaje = Receptor, NombreEmisor = "AEAT", ReceptorMensaje = msg.Cabecera == null ? null : msg.Cabecera.EmisorMensaje, FechaPreparacion = ahora.Date, HoraPreparacion = ahora.ToString("HH:mm:ss"), IdentificadorMensaje = NuevoIdentificador(), IdentificadorRelacionado = msg.Cabecera == null ? null : msg.Cabecera.IdentificadorMensaje };
            if (error != null)
            {
                var rechazo = new Ie118.IE104Tipo
                {
                    Cabecera = cab,
                    Cuerpo = new Ie118.CuerpoTipo2 { MensajeRechazo = new Ie118.MensajeRechazoTipo { Atributos = new Ie118.AtributosTipo2 { Arc = arc }, ErrorFuncional = new[] { new Ie118.ErrorFuncionalTipo { CodigoError = "12", PosicionError = "Documento/Arc", MotivoError = error, ValorOriginal = arc } } } }
                };
                return Sobre(Escribir(rechazo, "IE104", "Ie104V1Sal.xsd", NsInterno));
            }
            var respuesta = new Ie118.IE118Tipo1
            {
                Cabecera = cab,
                Cuerpo = new Ie118.CuerpoTipo1
                {
                    AceptacionORechazo = new Ie118.AceptacionORechazoTipo1
                    {
                        Atributos = new Ie118.AtributosTipo1 { Csv = "CSVR" + arc, FechaValidacion = ahora.Date, HoraValidacion = ahora },
                        Documento = new Ie118.DocumentoTipo1 { Arc = arc, ArcSecuencia = doc.Secuencia.ToString() }
                    }
                }
            };
            return Sobre(Escribir(respuesta, "IE118", "Ie118V1Sal.xsd", NsInterno));
        }

        static string XmlEnum(Enum valor)
        {
            var campo = valor.GetType().GetField(valor.ToString());
            var attr = campo == null ? null : (XmlEnumAttribute)Attribute.GetCustomAttribute(campo, typeof(XmlEnumAttribute));
            return attr != null ? attr.Name : valor.ToString();
        }
    }
}
