using System;
using System.ComponentModel;
using System.Linq.Expressions;

namespace Manager
{
    /// <summary>
    /// Property names are read from lambdas, so a renamed property changes the name returned here
    /// too.
    /// </summary>
    static class PropertyNameHelper
    {
        /// <summary>
        ///  Creates the Args EventArgs to invoke the NotifyPropertyChanged.
        /// </summary>
        /// <typeparam name="T">The source type.</typeparam>
        /// <param name="propertyExpression">The property expression.</param>
        /// <returns>PropertyChangedEventArgs</returns>
        public static PropertyChangedEventArgs CreateArgs<T>(Expression<Func<T, object>> propertyExpression)
        {
            return new PropertyChangedEventArgs(GetPropertyName(propertyExpression));
        }

        /// <summary>
        /// Gets the name of the T property.
        /// </summary>
        /// <typeparam name="T">The source object.</typeparam>
        /// <param name="propertyExpression">The property expression.</param>
        /// <returns></returns>
        public static string GetPropertyName<T>(Expression<Func<T, object>> propertyExpression)
        {
            var lambda = propertyExpression as LambdaExpression;
            MemberExpression memberExpression;

            // Value-type properties are boxed to object, so the body is a Convert wrapping the
            // member access, as in x => x.Count.
            if (lambda.Body is UnaryExpression)
            {
                var unaryExpression = lambda.Body as UnaryExpression;
                memberExpression = unaryExpression.Operand as MemberExpression;
            }
            else
            {
                memberExpression = lambda.Body as MemberExpression;
            }

            // Bodies that are not member accesses, such as method calls, leave memberExpression
            // null and throw. For x => x.A.B only "B" is returned.
            return memberExpression.Member.Name;
        }

        /// <summary>
        /// Extends the object class by allowing it to get the name for the expressed property.
        /// </summary>
        /// <typeparam name="T"></typeparam>
        /// <param name="obj">The obj.</param>
        /// <param name="propertyExpression">The property expression.</param>
        /// <returns></returns>
        public static string GetPropertyName<T>(this object obj, Expression<Func<T, object>> propertyExpression)
        {
            return GetPropertyName(propertyExpression);
        }
    }
}
