/*
 * Keeps an observable list of DesignAlertCondition items together with the operator that joins
 * them. The parameterless constructor picks ConditionUnionOperator.Or.
 */
using System.Collections.ObjectModel;
using System.Linq.Expressions;
using Manager.util;
using Cyrinex.Expertis.Engine;

namespace Manager.UIModels
{
    public class DesignAlertConditions : ObservableCollection<DesignAlertCondition>
    {
        private ConditionUnionOperator _unionOperator;

        public DesignAlertConditions()
            : this(ConditionUnionOperator.Or)
        {
        }
        public DesignAlertConditions(ConditionUnionOperator unionOperator)
        {
            this.UnionOperator = unionOperator;
        }

        public ConditionUnionOperator UnionOperator
        {
            get { return _unionOperator; }
            // The setter raises no notification, so bindings on UnionOperator do not see later
            // changes.
            set { _unionOperator = value; }
        }
    }
}
