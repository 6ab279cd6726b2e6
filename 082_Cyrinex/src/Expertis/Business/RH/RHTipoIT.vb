Namespace Expertis.Business.RH
    ''' <summary>
    ''' Types of a sick leave (tbRHTipoIT, keyed by IDTipoIT). A type flagged Incidente is an
    ''' incident: it is never left open and gets no leave or return notices.
    ''' </summary>
    Public Class RHTipoIT
        Inherits BusinessHelper

        Private Const cnEntidad As String = "tbRHTipoIT"

        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class
End Namespace
