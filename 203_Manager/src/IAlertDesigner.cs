namespace Manager
{
    /// <summary>
    /// The alert being designed (AlertViewModel): told through AppManager when one of the
    /// condition templates changed a value.
    /// </summary>
    public interface IAlertDesigner
    {
        void AlertDesignerChanged();
    }
}
