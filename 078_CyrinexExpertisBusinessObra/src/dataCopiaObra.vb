''' <summary>
''' Copy request for a work, adding the copy settings and a billable flag to the inherited source
''' ID.
''' </summary>
<Serializable()> _
Public Class dataCopiaObra
    Inherits dataCopia

    Public ConfiguracionCopia As dataConfigCopiaObra
    Public Facturable As Boolean = False

    Sub New(ByVal IDOrigen As Integer)
        MyBase.New(IDOrigen)
    End Sub
End Class

''' <summary>
''' Work copy settings on top of the general ones, adding class, resources, tasks and analytics,
''' plus SinOrigen, the only one of these defaulting to True.
''' </summary>
<Serializable()> _
Public Class dataConfigCopiaObra
    Inherits dataConfigCopia

    Public IDClase As Integer
    Public CopiarRecursos As Boolean = False
    Public CopiarTareas As Boolean = False
    Public SinOrigen As Boolean = True
    Public CopiarAnalitica As Boolean = False

End Class

<Serializable()> _
Public Class dataCopiaConceptoObra
    Inherits dataCopiaConcepto

    Public IDObraDestino As Integer
    Public Facturable As Boolean
    Public IDTarea As Integer

    ''' <summary>
    ''' The work ID is also passed to the base as IDPresupDestino, and percentages are always
    ''' copied; the second constructor leaves them off.
    ''' </summary>
    Sub New(ByVal IDObraDestino As Integer, ByVal IDTrabajoOrigen As Integer, ByVal IDTrabajoDestino As Integer, ByVal Facturable As Boolean)
        MyBase.New(IDObraDestino, IDTrabajoOrigen, IDTrabajoDestino, True)
        Me.IDObraDestino = IDObraDestino
        Me.Facturable = Facturable
    End Sub

    Sub New(ByVal IDObraDestino As Integer, ByVal IDTrabajoOrigen As Integer, ByVal IDTrabajoDestino As Integer, ByVal IDLineaConcepto As Nullable(Of Integer), ByVal RecalcularLinea As Boolean, ByVal Facturable As Boolean)
        MyBase.New(IDObraDestino, IDTrabajoOrigen, IDTrabajoDestino, IDLineaConcepto, RecalcularLinea)
        Me.IDObraDestino = IDObraDestino
        Me.Facturable = Facturable
    End Sub

End Class

''' <summary>
''' Carries the ID and number of the work a copy produces.
''' </summary>
<Serializable()> _
Public Class ResultadoCopiaObra
    Public IDObra As Integer
    Public NObra As String
End Class
