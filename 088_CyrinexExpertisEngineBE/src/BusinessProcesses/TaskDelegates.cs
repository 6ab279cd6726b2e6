namespace Cyrinex.Expertis.Engine.BE.BusinessProcesses
{
    /// <summary>
    /// Delegado para recibir un método con la firma:
    /// <c>void Operation(TIn data, Engine.BE.BusinessProcesses.ServiceProvider services)</c>.
    /// </summary>
    /// <typeparam name="TIn">Tipo de los datos que llegarán a través de "data".</typeparam>
    /// <param name="data">Los datos con los que realizará la operación.</param>
    public delegate void Task<TIn>(TIn data, ServiceProvider services);

    /// <summary>
    /// Delegado para recibir un método con la firma:
    /// <c>TOut Operation(TIn data, Engine.BE.BusinessProcesses.ServiceProvider services)</c>.
    /// </summary>
    /// <typeparam name="TIn">Tipo de dato que llegará a través de "data".</typeparam>
    /// <typeparam name="TOut">Tipo de dato que devolverá como resultado.</typeparam>
    /// <param name="data">Datos con los que realizará la operación.</param>
    /// <returns>Los datos como resultado de la operación.</returns>
    public delegate TOut Task<TIn, TOut>(TIn data, ServiceProvider services);

    /// <summary>
    /// Untyped form used when data types are only known at runtime.
    /// </summary>
    public delegate object Task(object data, ServiceProvider services);
}
