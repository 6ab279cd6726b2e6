#region Directivas Using

using System;
using System.Linq.Expressions;


using Manager.util;

#endregion

namespace Manager.UIModels
{
    /// <summary>
    /// Modelo base de la aplicación que se encarga de la notificación de 
    /// eventos de cambios de propiedades haciendo uso de expresiones lambda 
    /// en vez de los tradicionales strings.
    /// </summary>
    public abstract class NotificationModel : NotificationObject
    {
        /// <summary>
        /// Besides raising PropertyChanged, tells the application that data changed, so every
        /// setter that uses it marks the document as modified.
        /// </summary>
        protected void NotifyDataChanged<T>(Expression<Func<T>> propertyExpression)
        {
            this.OnPropertyChanged(propertyExpression);
            AppManager.NotifyDataChanged();
        }
    }
}
