/*
 * Raises PropertyChanged for a property named by a string, or by a lambda from which the name is
 * read. All overloads end in the one that takes event args.
 */
using System;
using System.ComponentModel;
using System.Linq.Expressions;

namespace Manager.util
{
    /// <summary>
    /// Enlace para actualizar las vistas
    /// </summary>
    public class NotificationObject : INotifyPropertyChanged
    {
        protected void OnPropertyChanged(PropertyChangedEventArgs e)
        {
            // Copying the delegate first means a handler removed between the null check and the
            // call cannot cause a null invocation.
            var temp = PropertyChanged;
            if (temp != null)
                temp(this, e);
        }

        protected void OnPropertyChanged<TModel>(Expression<Func<TModel, object>> propertyExpression)
        {            
            OnPropertyChanged(PropertyNameHelper.GetPropertyName(propertyExpression));
        }

        protected void OnPropertyChanged<T>(Expression<Func<T>> propertyExpression)
        {
            // Only a bare member access such as () => Name raises the event. Any other lambda body
            // raises nothing.
            if (propertyExpression.Body.NodeType == ExpressionType.MemberAccess)
            {
                var memberExpression = propertyExpression.Body as MemberExpression;
                var propertyName = memberExpression.Member.Name;
                OnPropertyChanged(propertyName);
            }
        }

        protected virtual void OnPropertyChanged(string propertyName)
        {
            OnPropertyChanged(new PropertyChangedEventArgs(propertyName));
        }

        public event PropertyChangedEventHandler PropertyChanged;
    }
}
