using System;
using System.Data;

namespace Cyrinex.Expertis.Business.BusinessEnum
{
    /// <summary>
    /// Copying this struct copies only the table references, so every copy shares and edits the
    /// same DtSerie, udtActivo and udtHistorico tables.
    /// </summary>
    public struct udtCambioDeEstadoActivo
    {
        public DataTable DtSerie;
        public DataTable udtActivo;
        public DataTable udtHistorico;
    }

    /// <summary>
    /// Only this struct is marked serializable; the others here are not.
    /// </summary>
    [Serializable]
    public struct udtDatosTransporteVenta
    {
        public string IDProveedor, IDProvincia, IDTipoCamion;
        public System.DateTime FechaPrevista;
        public double Precio;
        /// <summary>
        /// Unset DateTime fields stay at DateTime.MinValue, so callers cannot tell an unset time
        /// from a real one.
        /// </summary>
        public System.DateTime HoraSalida;
        public System.DateTime HoraLlegada;
        public string Conductor;
    }

    public struct udtDtStock
    {
        public bool blnGestionStock;
        public bool blnGestionPorLotes;
        public bool blnGestionNSerie;
        /// <summary>
        /// A default instance holds zero here, false in the flags and null in every table.
        /// </summary>
        public int lngResultado;
        public int lngIdLineaMov;
        public double dblStock;
        public string strIDGenerico;
        public DataTable DtArtAlm;
        public DataTable DtDesglose;
        public System.Data.DataTable DtHistMov;
        public System.Data.DataTable DtLog;
        public System.Data.DataTable DtAux;
    }

    public struct udtRcsMateriales
    {
        //El DT de materiales de la orden de fabricación
        public DataTable DtOrdenEstructura;
        //El DT de los consumos de materiales realizados
        public DataTable DtOFControlEstructura;
        public DataTable udtStockCarrier;
    }

    public struct udtRcsProduccion
    {
        //Información de la de fabricación
        public DataTable DtOrdenFabricacion;
        //Avance de la orde de fabricación
        public DataTable DtOFControl;
        //Las rutas de fabricación 
        public DataTable DtOrdenRuta;
        //Los elementos fabricados

        public DataTable DtOrdenEstructura;
        //Una estructura con la información de los materiales
        public udtRcsMateriales udtMateriales;
        //Una estructura con la información del producto terminado
        public udtRcsProductoTerminado udtProductoTerminado;
    }


    public struct udtRcsProductoTerminado
    {
        //El DT de de cada uno de los elementos fabricados
        public DataTable DtOFControlEstructura;

        public DataTable udtStockCarrier;
    }
}
