using System;
using Cyrinex.Expertis.Engine.BE;

namespace Cyrinex.Expertis.Business.General
{
    public partial class Contador
    {
        public partial class DatosCounterValue
        {
            /// <summary>The date of the document the number is for (the till's tickets and transfer receipts give it).</summary>
            public DateTime DateValue;

            public DatosCounterValue()
            {
            }

            public DatosCounterValue(string IDCounter, BusinessHelper TargetClass, string TargetField, string DateField, DateTime DateValue)
            {
                this.IDCounter = IDCounter;
                this.TargetClass = TargetClass;
                this.TargetField = TargetField;
                this.DateField = DateField;
                this.DateValue = DateValue;
            }
        }
    }
}
