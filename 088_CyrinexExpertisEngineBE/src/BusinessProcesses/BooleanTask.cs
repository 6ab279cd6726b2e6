namespace Cyrinex.Expertis.Engine.BE.BusinessProcesses
{
    /// <summary>
    /// Delegado para recibir un método con la firma:
    /// <c>bool Validation(TIn data, Engine.BE.BusinessProcesses.ServiceProvider services)</c>.
    /// </summary>
    /// <typeparam name="TIn">Tipo de los datos que llegarán a través de "data".</typeparam>
    /// <param name="data">Los datos con los que realizará la operación.</param>
    public delegate bool BooleanTaskDelegate<TIn>(TIn data, ServiceProvider services);
}
