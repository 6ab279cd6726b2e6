Namespace Cyrinex.Expertis.Business.BusinessEnum

    ''' <summary>
    ''' State of a CRM incident (tbEmpresaIncidencia.Estado): a new incident starts registered.
    ''' </summary>
    Public Enum enumEstadoIncidenciaCRM
        Registrado = 0
    End Enum

End Namespace
