using System;
using System.Data;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>
    /// The analysis server the charts' MDX statements run on: its server and database, kept as the
    /// parameters GRAFSERV and GRAFBD (tbParametro). A new object reads them; SaveChanges stores them.
    /// </summary>
    [Serializable]
    public class ParamServerBDInfo
    {
        public const string ParamServidor = "GRAFSERV";
        public const string ParamBaseDatos = "GRAFBD";

        public string Servidor;
        public string BaseDatos;

        public ParamServerBDInfo()
        {
            Parametro p = new Parametro();
            Servidor = p.Texto(ParamServidor);
            BaseDatos = p.Texto(ParamBaseDatos);
        }

        /// <summary>Stores the server and the database (their parameter rows made where missing).</summary>
        public void SaveChanges(string servidor, string baseDatos)
        {
            Guardar(ParamServidor, "Servidor de análisis de los gráficos", servidor);
            Guardar(ParamBaseDatos, "Base de datos de análisis de los gráficos", baseDatos);
            Servidor = servidor;
            BaseDatos = baseDatos;
        }

        private static void Guardar(string idParametro, string descripcion, string valor)
        {
            Parametro p = new Parametro();
            DataTable dt = p.SelOnPrimaryKey(idParametro);
            if (dt == null || dt.Rows.Count == 0)
            {
                dt = p.AddNewForm();
                dt.Rows[0]["IDParametro"] = idParametro;
                dt.Rows[0]["DescParametro"] = descripcion;
            }
            dt.Rows[0]["Valor"] = valor;
            p.Update(dt);
        }
    }
}
