/*
 * Holds one alert condition as five strings: a temporal modifier, a table, a field, an operator
 * and a value. Each setter stores the new value and then raises PropertyChanged for that property
 * through the expression-based OnPropertyChanged of NotificationObject, so bound views refresh.
 */
using System.Linq.Expressions;
using Manager.util;
using Cyrinex.Expertis.Engine;

namespace Manager.UIModels
{
    public class DesignAlertCondition : NotificationObject
    {
        private string _temporalModifier;
        private string _table;

        public string TemporalModifier
        {
            get { return _temporalModifier; }
            set
            {
                // No equality check is made, so assigning the value already held still raises a
                // change notification.
                _temporalModifier = value;
                OnPropertyChanged(() => this.TemporalModifier);
            }
        }


        public string Table
        {
            get { return _table; }
            set
            {
                _table = value;
                OnPropertyChanged(() => this.Table);
            }
        }
        private string _field;

        public string Field
        {
            get { return _field; }
            set
            {
                _field = value;
                OnPropertyChanged(() => this.Field);
            }
        }
        private string _operator;

        public string Operator
        {
            get { return _operator; }
            set
            {
                _operator = value;
                OnPropertyChanged(() => this.Operator);
            }
        }
        private string _value;

        public string Value
        {
            get { return _value; }
            set
            {
                _value = value;
                OnPropertyChanged(() => this.Value);
            }
        }
    }
}
