Namespace Expertis.Business.RH
    ''' <summary>
    ''' Causes of a substitution (tbRHSustitucion, keyed by IDSustitucion). A cause flagged IT is a
    ''' substitution for a sick leave: the substituted employee is expected to have one open.
    ''' </summary>
    Public Class RHSustitucion
        Inherits BusinessHelper

        Private Const cnEntidad As String = "tbRHSustitucion"

        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class
End Namespace
