namespace Cyrinex.Expertis.Engine
{
    /// <summary>
    /// Explicit values 0 and 1.
    /// </summary>
    public enum BackgroundImageMode
    {
        Normal = 0,
        Strech = 1,
        // The Shell's name for the image stretched to the window.
        MosaicExtended = Strech
    }
}
