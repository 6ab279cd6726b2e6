namespace Cyrinex.Expertis.Engine
{
    /// <summary>
    /// Explicit values 0 through 4. Stored numbers rely on them.
    /// </summary>
    public enum AssociateActionTo 
    {
        SpecifiedPrograms = 0,
        AllPrograms = 1,
        SimpleMntoProgrmas = 2,
        CIMntoPrograms = 3,
        GridMntoPrograms = 4,
        // Names the Shell uses for the kinds of program.
        SimpleMnto = SimpleMntoProgrmas, CIMntoBase = CIMntoPrograms, Grid = GridMntoPrograms
    }
}
