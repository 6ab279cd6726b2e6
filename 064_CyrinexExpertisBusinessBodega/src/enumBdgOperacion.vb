Namespace Global.Cyrinex.Expertis.Business.BusinessEnum

    ''' <summary>
    ''' The class of operation the operation control (005 BdgCtrlOperacion) works on. Real operations
    ''' (tbBdgOperacion, keyed by NOperacion) and planned ones (tbBdgOperacionPlan, keyed by
    ''' NOperacionPlan) are the two classes the control is built for; its files name each by several
    ''' names, which share one value: the real screen sets Dependencia, the control reads it as Real,
    ''' Reales, OperacionReal, Operacion and Planificado (its entity and field names for Planificado are
    ''' OPERACION_REAL's and "NOperacion"); the planned one as Plan, Previsto, Prevista, Planificada,
    ''' Planificadas, Planificacion, OperacionPrevista and OperacionPlanificada (OPERACION_PREVISTA's
    ''' names and "NOperacionPlan"). The other names are the kinds of operation some branches of the
    ''' control and its hosts test for; each has a value of its own.
    ''' </summary>
    Public Enum BdgClaseOperacion
        Ninguna = 0
        Real = 1
        Reales = Real
        OperacionReal = Real
        Operacion = Real
        Dependencia = Real
        Planificado = Real
        Plan = 2
        Previsto = Plan
        Prevista = Plan
        Planificada = Plan
        Planificadas = Plan
        Planificacion = Plan
        OperacionPrevista = Plan
        OperacionPlanificada = Plan
        Normal = 3
        Carga = 4
        Descarga = 5
        Combinada = 6
        Materia = 7
        Producción = 8
        Consumo = 9
        PrepararOperacion = 10
        EntradaBarricas = 11
        MaterialAMaterial = 12
        Traslado = 13
        RetiradaMaterialVino = 14
    End Enum

End Namespace

''' <summary>
''' Which operations a proposal (PrcPropuestaOperacion) makes or reads, and where the imputations of
''' an operation come from: none (Ninguna, NONE), real or planned operations, the field notebook
''' (Cuaderno), a consumption, a wine, or all of them.
''' </summary>
Public Enum enumBdgOrigenOperacion
    Ninguna = 0
    NONE = Ninguna
    Real = 1
    Planificada = 2
    Cuaderno = 3
    Consumo = 4
    Vino = 5
    Todos = 6
End Enum

''' <summary>
''' Where a proposal of operations is asked from: nowhere in particular (Ninguna), the deposits'
''' diagram (Diagrama), the planned operations (Planificado), a production task (TareaProduccion)
''' or a work order's code (CodigoOrden).
''' </summary>
Public Enum OrigenOperacion
    Ninguna = 0
    Diagrama = 1
    Planificado = 2
    TareaProduccion = 3
    CodigoOrden = 4
End Enum

''' <summary>
''' The state of a planned operation (tbBdgOperacionPlan.Estado): planned and still open to change
''' (Planificado, Abierta: 0, the pending ones), fully planned (CompletamentePlanificada: it has made
''' its real operation, shown as its complementary one), confirmed (Confirmado, Finalizada, Cerrado:
''' closed, its state no longer edited) or cancelled (Anulada).
''' </summary>
Public Enum BdgEstadoOperacionPlan
    Planificado = 0
    Abierta = Planificado
    CompletamentePlanificada = 1
    Confirmado = 2
    Finalizada = Confirmado
    Cerrado = Confirmado
    Anulada = 3
End Enum

''' <summary>How the hours given for a crew of workers are read (enumFactor): each worker's, or the crew's total to share among them.</summary>
Public Enum enumFactor
    PorOperario = 0
    Total = 1
End Enum
