Namespace Cyrinex.Expertis.Business.BusinessEnum

    ''' <summary>
    ''' Kind of a contract state (tbRHEstadoContrato.Estado): 0 the contract is ended (leave), 1 it
    ''' is in force. The human resources part names the same two values in three ways: a state
    ''' type (Baja/Alta), the contract being in force (No_Vigente/Vigente) and the contract's
    ''' standing (ContratoDeBaja/ContratoDeAlta).
    ''' </summary>
    Public Enum enumRHEstadoContrato
        Baja = 0
        Alta = 1
        No_Vigente = Baja
        Vigente = Alta
        ContratoDeBaja = Baja
        ContratoDeAlta = Alta
    End Enum

    ''' <summary>
    ''' Leave or hire, for the situations of an employee (tbRHSituacion.Estado,
    ''' tbRHSituacionDetalle.Estado) and the state of a contract, with the values of
    ''' enumRHEstadoContrato.
    ''' </summary>
    Public Enum enumBajaAlta
        Baja = 0
        Alta = 1
        enumDABaja = Baja : enumDAAlta = Alta
    End Enum

    ''' <summary>
    ''' State of an employee as its contract gives it (vNegRHContratoInfo.Estado): on leave (no
    ''' contract in force) or hired.
    ''' </summary>
    Public Enum enumRHEstadoOperario
        rhOpBaja = 0
        rhOpAlta = 1
    End Enum

    ''' <summary>
    ''' State of an employee's survey (tbRHOperarioEncuesta.Estado): still being answered, or
    ''' every dimension answered.
    ''' </summary>
    Public Enum enumRHEstadoEncuesta
        EnCurso = 0
        Contestada = 1
    End Enum

    ''' <summary>
    ''' State of a risk evaluation revision (tbRHEvaluacionOficioRevision.Estado): open to changes,
    ''' or approved (it has an approval date) and locked.
    ''' </summary>
    Public Enum enumModificable
        Modificable = 0
        NoModificable = 1
        Borrador = Modificable : Modificado = NoModificable
    End Enum

End Namespace
