using System;
using System.Data;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine.BE.BusinessProcesses;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>
    /// What the business parts ask of the accounting part (073, FinancieroInterface) without
    /// referencing it: the account rules of their documents, the default exercise of a date, the
    /// analytic distribution of their lines, an account's balance and statement, and removing
    /// journal lines.
    /// </summary>
    public interface IFinanciero
    {
        void ComprobarCContable(BusinessRuleData data, ServiceProvider services);
        void FormatoCuentaContable(BusinessRuleData data, ServiceProvider services);
        string EjercicioPredeterminado(DateTime Fecha, ServiceProvider services);
        string EjercicioPredeterminadoB(DateTime Fecha, ServiceProvider services);
        void CambioCContable(BusinessRuleData data, ServiceProvider services);
        void ActualizarAnalitica(DataDocRow data, ServiceProvider services);
        void NuevaAnaliticaLinea(DataDocRow data, ServiceProvider services);
        IPropertyAccessor AnaliticaCommonBusinessRules(BusinessRuleData data, ServiceProvider services);
        void AnaliticaCommonValidateRules(DataRow data, ServiceProvider services);
        DataTable CuentaSaldo(string IDEjercicio, string IDCContable);
        DataTable ExtractoCuenta(string IDEjercicio, string IDCContable);
        bool DeleteWhere(string IDEjercicio, Filter Filtro);
    }
}
