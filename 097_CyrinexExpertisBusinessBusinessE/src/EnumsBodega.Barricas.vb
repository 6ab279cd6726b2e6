Namespace Cyrinex.Expertis.Business.BusinessEnum

    ''' <summary>How a barrel stack stands (tbBdgDeposito.Disposicion; enum rows DiposicionBarrica).</summary>
    Public Enum DiposicionBarrica
        Vertical = 0
        Horizontal = 1
        Cuña = 2
        Ladrillo = 3
        Panal = 4
    End Enum

    ''' <summary>Which way the barrels of a stack face (tbBdgDeposito.Orientacion; enum rows OrientacionBarrica).</summary>
    Public Enum OrientacionBarrica
        Frente = 0
        Respaldo = 1
    End Enum

    ''' <summary>How a barrel stack is filled (tbBdgDeposito.Llenado; enum rows LlenadoBarrica): row by row, or by volume.</summary>
    Public Enum LlenadoBarrica
        PorFilas = 0
        PorVolumen = 1
    End Enum

End Namespace
