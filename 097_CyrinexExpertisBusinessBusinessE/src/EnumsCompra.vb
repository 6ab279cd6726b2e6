Namespace Cyrinex.Expertis.Business.BusinessEnum

    ''' <summary>
    ''' State of a purchase offer (tbOfertaCabecera.Estado), worked out from its supplier lines
    ''' (ProcesoOfertaCompra.TratarEstadoOferta): pending while a line is unsent or unconfirmed,
    ''' confirmed when every line is, awarded (2, the value the offer line rules read) once a line
    ''' is; a rejected offer keeps its state. A copied offer starts as a manual one, pending.
    ''' </summary>
    Public Enum enumOfertaCabecera
        Pendiente = 0
        Manual = 0
        Confirmada = 1
        Adjudicada = 2
        Rechazada = 3
        ' The offer screens' names (211): an open offer (draft, in progress), one whose lines are all confirmed (presented, completed), awarded, and closed (a final state kept like a rejected one).
        Borrador = Pendiente
        Abierto = Pendiente
        enumOfertaEnCurso = Pendiente
        Presentada = Confirmada
        enumofCompletadas = Confirmada
        enumofAdjudicada = Adjudicada
        Cerrada = Rechazada
        enumofCerrada = Rechazada
    End Enum

    ''' <summary>
    ''' Origin of a purchase offer (tbOfertaCabecera.IDOrigenOferta) when none is given: the value
    ''' enumofOrigen gives an offer made by hand.
    ''' </summary>
    Public Enum enumOfertaOrigen
        NoEspecificado = enumofOrigen.orManual
    End Enum

End Namespace
