// Stand-in for Oracle's client (Oracle.DataAccess.Types.OracleDecimal), which can't be had here.
using System;

namespace Oracle.DataAccess.Types
{
    public struct OracleDecimal
    {
        private readonly decimal _value;

        public OracleDecimal(decimal value)
        {
            _value = value;
        }

        public decimal Value
        {
            get { return _value; }
        }

        public double ToDouble()
        {
            return Convert.ToDouble(_value);
        }

        public int ToInt32()
        {
            return Convert.ToInt32(_value);
        }
    }
}
