''' <summary>
''' Abstract base holding two public Boolean flags; each subclass constructor picks their values,
''' which otherwise default to False.
''' </summary>
Public MustInherit Class clsConfiguracionDepuracion

    Public mostrarConjuntosReglas As Boolean
    Public activacionConjuntos As Boolean

End Class
