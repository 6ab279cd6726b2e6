''' <summary>A grower's card of a harvest broken down by municipality (tbBdgCartillistaVendimiaMunicipio:
''' hectares, yields and maxima of red and white grapes), 005 BdgCartillista's municipalities' grid.</summary>
Public Class BdgCartillistaMunicipio
    Inherits BusinessHelper
    Public Sub New()
        MyBase.New("tbBdgCartillistaVendimiaMunicipio")
    End Sub
End Class

''' <summary>A grower's card of a harvest broken down by vineyard (tbBdgCartillistaVendimiaFinca: its
''' surface, yield and maximum), 005 BdgCartillista's vineyards' grid.</summary>
Public Class BdgCartillistaFinca
    Inherits BusinessHelper
    Public Sub New()
        MyBase.New("tbBdgCartillistaVendimiaFinca")
    End Sub
End Class

''' <summary>A grower's card of a harvest broken down by variety (tbBdgCartillistaVendimiaVariedad: its
''' maximum), 005 BdgCartillista's varieties' grid.</summary>
Public Class BdgCartillistaVariedad
    Inherits BusinessHelper
    Public Sub New()
        MyBase.New("tbBdgCartillistaVendimiaVariedad")
    End Sub
End Class
