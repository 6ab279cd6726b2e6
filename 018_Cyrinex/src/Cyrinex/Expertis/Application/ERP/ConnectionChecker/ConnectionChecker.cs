/*
 * Periodically tests whether the remoting host and port can be reached over TCP, reporting each
 * attempt through ConnectEvent. The constructor copies the host and port from
 * ExpertisApp.RemotingInfo once. BeginCheck then starts a timer, but only if that data is usable.
 * On each tick the handler stops the timer, times a TCP connect, raises ConnectEvent with the
 * outcome and elapsed seconds, and restarts the timer. CheckInterval must be set before BeginCheck
 * to take effect, since the interval is read only when the timer is created.
 */
using System;
using System.Timers;
using System.Diagnostics;
using Cyrinex.Expertis.Engine.UI;
using Lornezo.Application.ERP.ConnectionChecker;

namespace Cyrinex.Expertis.Application.ERP.ConnectionChecker
{
    public class ConnectionChecker
    {
        /// <summary>
        /// Being a struct, ConnectionInformation returns a copy, so callers cannot change the
        /// stored host or port through it.
        /// </summary>
        public struct ConnectionProperties
        {
            public string Host;
            public int Port;
        }

        /// <summary>
        /// BeginCheck multiplies this by 60 * 1000, so 0.05 minutes gives 3000 ms, which is one
        /// check every three seconds.
        /// </summary>
        private const double timerInterval = 0.05; //En minutos (ver constructor)

        private System.Timers.Timer _checkConnectionTimer;
        private Stopwatch watcher;

        public event System.EventHandler<ConnectEventArgs> ConnectEvent;

        private double _ckeckInterval;
        private ConnectionProperties _remotingData;



        #region Constructores

        public ConnectionChecker()
        {
            //Guardo los datos de la conexión remoting
            Cyrinex.Expertis.Engine.UI.ExpertisApp.RemotingProperties myRemotingProps = Cyrinex.Expertis.Engine.UI.ExpertisApp.RemotingInfo;
            _remotingData.Host = myRemotingProps.Host;
            _remotingData.Port = myRemotingProps.Port;
            _ckeckInterval = timerInterval;
        }

        /// <summary>
        /// The chained this() loads the remoting host and port first, then the given interval
        /// replaces the default.
        /// </summary>
        public ConnectionChecker(double checkInterval)
            : this()
        {
            _ckeckInterval = checkInterval;
        }

        #endregion

        #region Properties
        public double CheckInterval
        {
            get { return _ckeckInterval; }
            set { _ckeckInterval = value; }
        }

        public ConnectionProperties ConnectionInformation
        {
            get { return _remotingData; }
        }
        #endregion

        #region Métodos

        public void BeginCheck()
        {
            //Inicio el proceso de control de conexión
            if (!(string.IsNullOrEmpty(ConnectionInformation.Host)
                  || ConnectionInformation.Port == 0))
            {
                _checkConnectionTimer = new System.Timers.Timer(CheckInterval * 60 * 1000);
                _checkConnectionTimer.Elapsed += new System.Timers.ElapsedEventHandler(CheckConnectionTimer_Elapsed);
                _checkConnectionTimer.Start();
            }
        }

        private void CheckConnectionTimer_Elapsed(object sender, ElapsedEventArgs e)
        {
            //La secuencia es:
            // - Detener el timer
            // - Intentar la conexión
            // - Volver a iniciar el timer
            //Esto es para evitar superponer una verificación con la anterior en 
            //casos de conexiones lentas
            System.Timers.Timer myTmr = (System.Timers.Timer)sender;
            myTmr.Stop();

            //Iniciar la marcación de tiempos
            watcher = new Stopwatch();

            try
            {
                //Intentar la conexión
                watcher.Start();
                RetrieveTcp(this.ConnectionInformation.Host, this.ConnectionInformation.Port);
                watcher.Stop();

                // Copying the delegate to a local keeps a handler removed on another thread,
                // between the null test and the call, from causing a NullReferenceException.
                System.EventHandler<ConnectEventArgs> connectedHandler = ConnectEvent;
                if (connectedHandler != null)
                    connectedHandler(this, new ConnectEventArgs { IsConnected = true, ElapsedSeconds = watcher.Elapsed.TotalSeconds });

            }
            catch (Exception ex)
            {
                // Any exception from the connect, such as a refused connection or an unresolvable
                // host, is reported as IsConnected false, with the time spent until the failure.
                watcher.Stop();
                System.EventHandler<ConnectEventArgs> failedHandler = ConnectEvent;
                if (failedHandler != null)
                    failedHandler(this, new ConnectEventArgs { IsConnected = false, ElapsedSeconds = watcher.Elapsed.TotalSeconds });
            }
            finally
            {
                // Restarting in finally keeps the cycle running after either outcome, and the next
                // wait counts from this point.
                myTmr.Start();
            }
        }

        private void RetrieveTcp(String server, Int32 port)
        {
            using (System.Net.Sockets.TcpClient myTcpClient = new System.Net.Sockets.TcpClient())
            {
                // The using block closes the connection at once, because only whether Connect
                // succeeds matters.
                myTcpClient.Connect(server, port);
            }
        }

        #endregion
    }
}
