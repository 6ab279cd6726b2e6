/*
 * Event data holding a connection flag and a seconds value; both start at their defaults (false
 * and 0) and are set through the properties after construction.
 */
using System;

namespace Lornezo.Application.ERP.ConnectionChecker
{
    public class ConnectEventArgs : EventArgs
    {

        private bool isConnected;

        private double elapsedSeconds;

        public ConnectEventArgs()
        {
        }

        public bool IsConnected
        {
            get
            {
                return this.isConnected;
            }
            set
            {
                this.isConnected = value;
            }
        }

        /// <summary>
        /// The setter accepts any double without checks, including negative values.
        /// </summary>
        public double ElapsedSeconds
        {
            get
            {
                return this.elapsedSeconds;
            }
            set
            {
                this.elapsedSeconds = value;
            }
        }
    }
}
