''' <summary>
''' The structures (bills of materials) of the articles: their component lines are ArticuloEstructura
''' rows (tbArticuloEstructura: IDArticulo, IDComponente, Cantidad), grouped by the structure they
''' belong to (IDEstructura), one of an article's structures its main one (Principal). This class
''' holds what the structure processes take.
''' </summary>
Partial Public Class Estructura

    ''' <summary>The article whose structure is unfolded (ArticuloPadre) and which of its structures (Estructura; any when empty).</summary>
    <Serializable()> Public Class DatosEstrucPrincipal
        Public ArticuloPadre As String
        Public Estructura As String
    End Class

End Class
