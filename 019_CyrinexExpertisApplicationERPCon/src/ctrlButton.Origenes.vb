Partial Public Class ctrlButton

    ''' <summary>What a till button loads when pressed (its Origen, passed on with CargarDatos): a family's articles, or an article.</summary>
    Public Enum Origenes
        Familia
        Articulo
    End Enum

End Class
