using System;

namespace Cyrinex.Expertis.Engine
{
    /// <summary>
    /// Conjunto de condiciones de una alerta unidas todas por el mismo operador.
    /// </summary>
    [Serializable]
    public class AlertConditionsElement
    {
        public ConditionUnionOperator UnionOperator { get; set; }
        public AlertConditionElement[] Conditions { get; set; }
    }
}
