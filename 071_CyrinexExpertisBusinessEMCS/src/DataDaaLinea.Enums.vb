Partial Public Class DataDaaLinea

    ''' <summary>Category of a line's wine product (CategoriaProductoVitivinicola): the agency's codes.</summary>
    Public Enum enumCategorProductoVitivinicola As Int32
        NoEspumoso = 1
        Espumoso = 2
        Aromatizado = 3
        BebidaAromatizadaAVino = 4
        CocktelAromatizadodeProductosVitivinicolas = 5
    End Enum

End Class
