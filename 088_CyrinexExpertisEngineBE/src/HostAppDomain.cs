/*
 * Hosts the engine's remoting services in an application domain and can replace that domain with a
 * fresh one without stopping the process. Prepublish reads the application configuration (port and
 * channel kind) and loads the entities flagged for publishing. Publish then registers a TCP or
 * HTTP server channel, the four fixed services and one single-call service per entity class. It
 * also activates the application service, opens a UDP discovery responder on the same port, and
 * optionally starts the fast-data service. Prepublish must run before Publish, because Publish
 * enumerates the entity list that Prepublish loads. RecycleInternal publishes in a new domain and
 * unloads the current one once its counted in-flight calls reach zero.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Runtime.Remoting;
using System.Runtime.Remoting.Channels;
using System.Runtime.Remoting.Channels.Tcp;
using System.Runtime.Remoting.Channels.Http;
using System.Net;
using System.Net.Sockets;
using System.Diagnostics;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using Cyrinex.Expertis.Engine.DAL;
using Cyrinex.Expertis.Engine.BE.FastData;
using System.IO;
using System.Threading;
using System.Security.Policy;

namespace Cyrinex.Expertis.Engine.BE
{
    /// <summary>
    /// Deriving from ContextBoundObject makes instances marshal by reference. That is why
    /// CreateInstanceAndUnwrap in RecycleInternal returns a proxy, and Prepublish and Publish then
    /// run inside the new domain.
    /// </summary>
    [Transactional]
    public class HostAppDomain : ContextBoundObject
    {
        /// <summary>
        /// Instance field that keeps the enum's zero value unless Prepublish reads a non-zero
        /// channel from configuration; Publish treats any value other than TcpIp as HTTP.
        /// </summary>
        private HostChannel CHANNEL;
        /// <summary>
        /// Static, so a port set by Prepublish stays in effect for the static UDP, fast-data and
        /// event-log code; a configured value of 0 keeps the current value.
        /// </summary>
        private static int PORT = 28294;
        private static Socket _socket;
        private List<Entity> entities;

        /// <summary>
        /// Passed by ref to every BeginReceiveFrom; the callback reads the actual sender from its
        /// own fresh endpoint, not from this field.
        /// </summary>
        private static EndPoint _anyRemoteIp = new IPEndPoint(IPAddress.Any, 0);
        /// <summary>
        /// Reply datagram for discovery requests. InitSocketUDP sets byte 0 to 1 and copies the
        /// host address into the bytes from 1 on; the array is 17 bytes long so a 16-byte IPv6
        /// address fits.
        /// </summary>
        private static byte[] _msg = new byte[1 + 16];

        /// <summary>
        /// Stops recycles from overlapping; it is set under _syncRecycling and cleared again on the
        /// failure paths of RecycleInternal.
        /// </summary>
        private static bool _recycling = false;
        private static object _syncRecycling = new object();

        /// <summary>
        /// Returns false instead of throwing; any failure, including missing configuration, is
        /// written to the event log.
        /// </summary>
        public bool Prepublish()
        {
            var result = false;
            try
            {
                AppConfig config = AdminData.GetAppConfig();

                if (config == null)
                    throw new ApplicationException(
                        "No se ha encontrado información de configuración de la aplicación. Revise el contenido de la tabla xApplication.");

                if (config.HostPort != 0)
                    PORT = config.HostPort;

                if (config.HostChannel != 0)
                    CHANNEL = (HostChannel)config.HostChannel;
                
                // Only entities whose Publish flag is true are loaded, and Publish registers a
                // remoting service for each one that has a class.
                entities = AdminData.GetListOf<Entity>(new BooleanFilterItem("Publish", true), null, true);

                result = true;
            }
            catch (Exception e)
            {
                Global.WriteToEventLog(e, "Error en Prepublicación");
            }
            return result;
        }

        public bool Publish(bool registerPort = true)
        {
            var result = false;

            try
            {
                AppDomain currentDomain = AppDomain.CurrentDomain;
                // An optional remoting configuration file in the base directory is applied before
                // any channel is registered in code.
                string path = Path.Combine(currentDomain.BaseDirectory, "Expertis.Host.exe.config");
                if (File.Exists(path))
                    RemotingConfiguration.Configure(path, false);

                // Turning custom errors off sends full exception details back to remote callers.
                if (RemotingConfiguration.CustomErrorsMode != CustomErrorsModes.Off)
                    RemotingConfiguration.CustomErrorsMode = CustomErrorsModes.Off;

                var props = new SortedList();
                props["exclusiveAddressUse"] = false;
                // PORT is given to the channel only when registerPort is true.
                if (registerPort)
                    props["port"] = PORT;
                props["name"] = "serverChannel";

                string remotingUriSufix = null;
                
                // Any channel named serverChannel that is already registered in this domain is
                // removed first, because registering a second channel with the same name fails.
                IChannel previousChannel = ChannelServices.GetChannel("serverChannel");
                if (previousChannel != null)
                    ChannelServices.UnregisterChannel(previousChannel);

                IChannel channel;

                if (CHANNEL == HostChannel.TcpIp)
                {
                    channel = new TcpServerChannel(props, new GZipBinServerChannelSinkProvider());
                }
                else
                {
                    channel = new HttpServerChannel(props, new GZipBinServerChannelSinkProvider());
                    // Over HTTP each object URI gets the .rem suffix, while over TCP the bare name
                    // is used; for example, entity Orders is exposed as Orders.rem over HTTP and
                    // as Orders over TCP.
                    remotingUriSufix = ".rem";
                }

                ChannelServices.RegisterChannel(channel, false);
                
                PublishSystemTypes(remotingUriSufix);

                foreach (Entity entity in entities)
                {
                    //VIENE DE ENTIDAD HERENCIA, NO SE LE DEBE HACER EL REMOTING.
                    if (!string.IsNullOrEmpty(entity.Clase))
                    {
                        // Entities with an empty Clase are skipped. The assembly name is the file
                        // name of Ensamblado without directory or extension (bin\Sales.dll gives
                        // Sales), and the URI is Entidad plus the suffix.
                        WellKnownServiceTypeEntry wk = new WellKnownServiceTypeEntry(entity.Clase,
                                                                                 Path.GetFileNameWithoutExtension(
                                                                                     Path.GetFileName(
                                                                                         entity.Ensamblado)),
                                                                                 entity.Entidad + remotingUriSufix,
                                                                                 WellKnownObjectMode.SingleCall);
                        RemotingConfiguration.RegisterWellKnownServiceType(wk);    
                    }
                }                

                // The result is set before activation, UDP and fast-data setup. If InitSocketUDP
                // throws afterwards, the error is logged but Publish still returns true.
                result = true;

                ObjectActivation();
                InitSocketUDP();
                Global.WriteToEventLog(EventLogEntryType.Information, "Remoting Port = {0}", PORT);

                // The configuration is fetched again here rather than reused from Prepublish.
                if (AdminData.GetAppConfig().UseFastData)
                {
                    InitFastDataService();
                }
            }

            catch (Exception e)
            {
                Global.WriteToEventLog(e, "Error en Publicación");
            }
            return result;
        }

        /// <summary>
        /// Registers the four fixed single-call services, including this class itself, using the
        /// same URI suffix as the entity services.
        /// </summary>
        private static void PublishSystemTypes(string remotingUriSufix)
        {
            var wk = new WellKnownServiceTypeEntry("Cyrinex.Expertis.Engine.BE.ApplicationService", //TYPENAME
                                                 "Expertis.Engine.BE.BusinessEngine", //ASSEMBLY
                                                 "ApplicationService" + remotingUriSufix,//BEHAVIOR NAME
                                                 WellKnownObjectMode.SingleCall);
            RemotingConfiguration.RegisterWellKnownServiceType(wk);

            wk = new WellKnownServiceTypeEntry("Cyrinex.Expertis.Engine.BE.ManagerService", //TYPENAME
                                                 "Expertis.Engine.BE.BusinessEngine", //ASSEMBLY
                                                 "ManagerService" + remotingUriSufix,//BEHAVIOR NAME
                                                 WellKnownObjectMode.SingleCall);
            RemotingConfiguration.RegisterWellKnownServiceType(wk);

            wk = new WellKnownServiceTypeEntry("Cyrinex.Expertis.Engine.BE.DataEngine", //TYPENAME
                                                 "Expertis.Engine.BE.BusinessEngine", //ASSEMBLY
                                                 "DataEngine" + remotingUriSufix,//BEHAVIOR NAME
                                                 WellKnownObjectMode.SingleCall);
            RemotingConfiguration.RegisterWellKnownServiceType(wk);

            wk = new WellKnownServiceTypeEntry("Cyrinex.Expertis.Engine.BE.HostAppDomain", //TYPENAME
                                                 "Expertis.Engine.BE.BusinessEngine", //ASSEMBLY
                                                 "HostAppDomain" + remotingUriSufix,//BEHAVIOR NAME
                                                 WellKnownObjectMode.SingleCall);
            RemotingConfiguration.RegisterWellKnownServiceType(wk);

        }

        /// <summary>
        /// Closes and clears the UDP responder; BeginReceiveFromCallBack checks _socket for null,
        /// so callbacks arriving after it is cleared do nothing.
        /// </summary>
        public static void Unpublish()
        {
            if (_socket != null)
            {
                using (_socket)
                {
                    _socket.Close();
                }

                _socket = null;
            }
        }

        private static IPAddress GetIpAddress()
        {
            // Uses the first address that the DNS lookup of the local host name returns; these
            // bytes are what discovery replies carry.
            return Dns.GetHostEntry(Dns.GetHostName()).AddressList[0];
        }

        /// <summary>
        /// Carries the receive buffer through each asynchronous receive, so the same 17-byte array
        /// is reused on every callback.
        /// </summary>
        private class MiState
        {
            public byte[] buf;

            public MiState(byte[] buffer)
            {
                this.buf = buffer;
            }
        }

        /// <summary>
        /// Answers discovery datagrams: a request whose first byte is 0 gets _msg sent back to its
        /// sender, and anything else is ignored. In both cases the receive is re-armed, so the loop
        /// runs until _socket is cleared.
        /// </summary>
        private static void BeginReceiveFromCallBack(IAsyncResult asyncResult)
        {
            if (_socket != null)
            {
                try
                {
                    MiState miState = (MiState)asyncResult.AsyncState;
                    EndPoint remoteip = new IPEndPoint(IPAddress.Any, 0);
                    int receiveSize = _socket.EndReceiveFrom(asyncResult, ref remoteip);
                    if ((receiveSize > 0) && (miState.buf[0] == 0))
                    {
                        _socket.SendTo(_msg, remoteip);
                        Global.WriteToEventLog(EventLogEntryType.Information, "Configuración de remoting enviada a {0}", remoteip);
                    }
                    _socket.BeginReceiveFrom(miState.buf, 0, miState.buf.Length, SocketFlags.None, ref _anyRemoteIp, new AsyncCallback(BeginReceiveFromCallBack), miState);
                }
                catch (SocketException exception)
                {
                    // After a socket error the receive is re-armed once more; if that also throws,
                    // only the error is logged and no further receives are posted.
                    Global.WriteToEventLog(exception);
                    try
                    {
                        MiState miState = (MiState)asyncResult.AsyncState;
                        _socket.BeginReceiveFrom(miState.buf, 0, miState.buf.Length, SocketFlags.None, ref _anyRemoteIp, new AsyncCallback(BeginReceiveFromCallBack), miState);
                    }
                    catch (Exception ex)
                    {
                        Global.WriteToEventLog(ex);
                    }
                }
                catch (Exception exception)
                {
                    Global.WriteToEventLog(exception);
                }
            }
        }

        /// <summary>
        /// Calls HostActivationCall on a locally created ApplicationService; failures are only
        /// logged and do not stop Publish.
        /// </summary>
        private static void ObjectActivation()
        {
            try
            {
                var appService = new ApplicationService();
                appService.HostActivationCall();
            }
            catch (Exception exception)
            {
                Global.WriteToEventLog(exception);
            }
        }

        /// <summary>
        /// Binds the UDP responder to PORT on all interfaces with address reuse enabled, and
        /// prepares the reply before posting the first receive.
        /// </summary>
        public static void InitSocketUDP()
        {
            _socket = new Socket(AddressFamily.InterNetwork, SocketType.Dgram, ProtocolType.Udp);
            _socket.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ExclusiveAddressUse, false);
            _socket.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, true);

            IPAddress localAddress = GetIpAddress();

            _msg[0] = 1;
            // A 4-byte IPv4 address fills bytes 1 to 4 and leaves the rest unchanged, while an
            // IPv6 address fills bytes 1 to 16.
            localAddress.GetAddressBytes().CopyTo(_msg, 1);

            _socket.Bind(new IPEndPoint(IPAddress.Any, PORT));

            byte[] buffer = new byte[1 + 16];// del Guid
            MiState miState = new MiState(buffer);
            _socket.BeginReceiveFrom(buffer, 0, buffer.Length, SocketFlags.None, ref _anyRemoteIp, new AsyncCallback(BeginReceiveFromCallBack), miState);
        }

        /// <summary>
        /// Uses FastDataPort when it is configured, otherwise the port after PORT; for example,
        /// 28295 when PORT is 28294.
        /// </summary>
        public static void InitFastDataService()
        {
            try
            {
                AppConfig appConfig = AdminData.GetAppConfig();
                if (appConfig.FastDataPort.HasValue)
                    FastDataService.Start(appConfig.FastDataPort.Value);
                else
                    FastDataService.Start(PORT + 1);
            }
            catch (Exception ex)
            {
                Global.WriteToEventLog(ex, "Error inicializando el servicio FastData");
            }
        }

        /// <summary>
        /// Creates a new domain from the same base directory, builds a HostAppDomain in it and runs
        /// Prepublish. It then stops this domain's listening, UDP socket and fast-data service
        /// before calling Publish in the new domain, since both need the same ports. If Publish
        /// fails, the new domain is unloaded and this domain resumes all three. On success the old
        /// channel is unregistered and this domain is marked for unloading.
        /// </summary>
        internal static void RecycleInternal()
        {
            // Only one recycle runs at a time; a call made while another is in progress returns at
            // once.
            lock (_syncRecycling)
            {
                if (_recycling)
                    return;

                _recycling = true;
            }
            
            try
            {
                AppDomain workDomain = AppDomain.CreateDomain("WorkDomain", null, AppDomain.CurrentDomain.BaseDirectory, null, true);
                HostAppDomain hostAppDomain = (HostAppDomain)workDomain.CreateInstanceAndUnwrap(typeof (HostAppDomain).Assembly.FullName, typeof(HostAppDomain).FullName);
                if (!hostAppDomain.Prepublish())
                {
                    AppDomain.Unload(workDomain);
                    _recycling = false;
                    return;
                }

                // The first registered channel is taken to be this domain's server channel.
                IChannelReceiver channel = ChannelServices.RegisteredChannels[0] as IChannelReceiver;
                channel.StopListening(null);
                Unpublish();

                FastDataService.Stop();

                if (!hostAppDomain.Publish())
                {
                    AppDomain.Unload(workDomain);
                    channel.StartListening(null);
                    InitSocketUDP();
                    if (AdminData.GetAppConfig().UseFastData)
                        InitFastDataService();
                    _recycling = false;
                    return;
                }

                ChannelServices.UnregisterChannel((IChannel)channel);

                // From this point every SubtractCall also retries the unload, and Unload fires at
                // once if no calls are in flight.
                mUnload = true;
                Unload();
            }
            catch (Exception ex)
            {
                Global.WriteToEventLog(ex, "Error en Reciclado");
            }
        }

        /// <summary>
        /// Instance entry point, so a remote client of the HostAppDomain service can trigger
        /// recycling.
        /// </summary>
        public void Recycle()
        {
            RecycleInternal();
        }

        public static void InitHostDomain(HostAppDomainInitArgs hostAppDomainInitArgs)
        {
            Global.EventLogSource = hostAppDomainInitArgs.EventLogSource;
            InitHostDomain();
        }

        [Obsolete("Usado únicamente por paquetes de despliegue en Azure")]
        public static void InitHostDomain()
        {
            // If the first start fails, a two-second timer keeps retrying until StartHost
            // succeeds.
            if (!StartHost())
            {
                var timer = new System.Timers.Timer(2000);
                timer.Elapsed += OnTimer;
                timer.Enabled = true;
            }
        }

        private static bool StartHost()
        {
            var hostDomain = new HostAppDomain();
            
            // Publish runs only if Prepublish succeeded.
            return hostDomain.Prepublish() && hostDomain.Publish();
        }

        private static void OnTimer(object sender, System.Timers.ElapsedEventArgs e)
        {
            var timer = (System.Timers.Timer)sender;
            // The timer is stopped during each attempt so that attempts cannot overlap. It is
            // restarted only after a failure and is disposed after a success.
            timer.Stop();
            
            if (StartHost())
            {
                timer.Elapsed -= OnTimer;
                timer.Enabled = false;
                timer.Dispose();
            }
            else
                timer.Start();
        }

        #region "recicle y descarga de instancias"

        private static Object mSyncObj = new Object();
        /// <summary>
        /// Number of calls in progress in this domain; AddCall and SubtractCall change it under
        /// mSyncObj.
        /// </summary>
        private static int mCallsInDomain;
        private static bool mUnload = false;
        private static Thread CurrentThread;

        internal static void AddCall()
        {
            lock (mSyncObj)
            {
                mCallsInDomain++;
            }
        }

        internal static void SubtractCall()
        {
            lock (mSyncObj)
            {
                mCallsInDomain--;
            }

            // Each completed call may be the last one a pending unload is waiting for, so the
            // unload check follows the decrement.
            Unload();
        }

        /// <summary>
        /// Does nothing until RecycleInternal sets mUnload. After that, it starts a background
        /// thread that unloads the domain once no calls are counted.
        /// </summary>
        private static void Unload()
        {
            if (mUnload && mCallsInDomain <= 0)
            {
                // The calling thread is recorded so the unload thread can wait for it to finish.
                CurrentThread = Thread.CurrentThread;
                Thread unloadThread = new Thread(new ThreadStart(StartUnloadThread));
                unloadThread.Name = "UnloadDomainThread";
                unloadThread.IsBackground = true;
                unloadThread.Start();
            }
        }

        /// <summary>
        /// Waits up to 30 seconds for the recorded thread and then unloads this domain; every
        /// error, including one from the unload itself, is discarded.
        /// </summary>
        private static void StartUnloadThread()
        {
            try
            {
                /* Esperamos que el thread llamador termine, 
                 * de esta forma dejamos que el .NET Framework acabe 
                 * la comunicación con el servidor */
                CurrentThread.Join(30000); //espera máxima - 30 segundos

                AppDomain.Unload(AppDomain.CurrentDomain);
            }
            catch
            {
                //ignoramos los errores
            }
        }
        #endregion
    }
}
