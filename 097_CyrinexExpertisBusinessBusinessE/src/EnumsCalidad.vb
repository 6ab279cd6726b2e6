Namespace Cyrinex.Expertis.Business.BusinessEnum

    ''' <summary>
    ''' Kind of a quality evaluation criterion (tbMaestroCriterioValoracion.TipoCriterio). A new
    ''' criterion is not yet defined; manual, breakdown, report breakdown, exclusive and custom ones are
    ''' scored by hand or by their lines; the others are the criteria the processes compute: the
    ''' delivery rating, the supplier incidents' valuation and reactivity, the demerit of a receipt, the
    ''' receipt's location and damaged units, and the approval of raw materials (MP) and finished
    ''' products (PDB).
    ''' </summary>
    Public Enum enumCriteriosCalidad
        SinDefinir = 0
        CriterioManual = 1
        CriterioDesglose = 2
        DesgloseReporte = 3
        CriterioExclusivo = 4
        Personalizado = 5
        CriteriosCalificacionSuministro = 6
        Valoracion = 7
        Reactividad = 8
        Demerito = 9
        LOCALIZACON_RECEPCION = 10
        NUM_UNIDADES_DAADAS = 11
        enuAutorizacionPDB = 12
        enuAutorizacionMP = 13
    End Enum

End Namespace
