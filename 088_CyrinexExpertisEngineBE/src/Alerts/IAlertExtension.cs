using Cyrinex.Expertis.Engine.BE.Alerts;
using System.Data;

namespace Cyrinex.Expertis.Engine.BE.Alerts
{
    /// <summary>
    /// Custom logic for an alert, instantiated by reflection from AlertBusiness.AssemblyName and
    /// ClassFullName.
    /// </summary>
    public interface IAlertExtension
    {
        /// <summary>
        /// Valida las condiciones de especificadas para una linea de datos en una alerta
        /// </summary>
        /// <param name="args"> En esta objeto se establecen la alerta y la fila con la que se validaran las condiciones</param>
        bool MatchesCondition(AlertExtensionArgs args);

        /// <summary>
        /// Obtiene las lines de datos que deben ponerse en el mensaje de una alerta en momentos que no son altas, bajas o modificaciones.
        /// </summary>
        /// <param name="args"> en el objeto se establece la alerta para la que se generar el mensaje</param>
        DataTable TimedMatches(AlertExtensionArgs args);

        /// <summary>
        /// Obtiene la lista de direcciones a las que se envía el mensaje de la alerta.
        /// </summary>
        string[] Recipients(AlertExtensionArgs args);

        /// <summary>
        /// Construye el mensaje que se mostrará en la alerta.
        /// </summary>
        string Message(AlertExtensionArgs args);

        
        /// <summary>
        /// Realiza una acción que se envia de parámetro a partir de un mensaje de alerta procesado por esta clase
        /// </summary>
        void ExecuteAction(AlertExtensionArgs args);
    }
}
