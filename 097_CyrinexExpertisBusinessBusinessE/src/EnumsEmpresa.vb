Namespace Cyrinex.Expertis.Business.BusinessEnum

    ''' <summary>
    ''' How the advanced companies query joins one filter area (companies, activities, categories,
    ''' contacts) to the others: AND (Y) or OR (O).
    ''' </summary>
    Public Enum enumOperandos
        Y = 0
        O = 1
        ' The vineyard book generation's names for them.
        BkAnd = Y
        BkOr = O
    End Enum

    ''' <summary>
    ''' Operator of a question's condition in the surveys query (CIEncuestas): equal, not equal,
    ''' greater, less, greater or equal, less or equal, contains and does not contain.
    ''' </summary>
    Public Enum enumOperadores
        Igual = 0
        Distinto = 1
        Mayor = 2
        Menor = 3
        MayorIgual = 4
        MenorIgual = 5
        Contiene = 6
        NoConetiene = 7
    End Enum

    ''' <summary>
    ''' State of a company's incident as the company screen gives it to a new one: open, the
    ''' state a new incident is registered in (enumEstadoIncidenciaCRM.Registrado).
    ''' </summary>
    Public Enum XEstadoIncidencia
        Abierta = enumEstadoIncidenciaCRM.Registrado
    End Enum

End Namespace
