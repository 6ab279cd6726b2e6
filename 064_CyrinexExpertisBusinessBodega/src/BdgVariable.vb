''' <summary>
''' The analysis variables (tbBdgVariable, keyed by IDVariable): description, abbreviation, kind
''' (TipoVariable 0: numeric), unit (UdMedida), the range they are charted in (Minimo, Maximo) and the
''' factor that scales them to a common axis (FactorEscala).
''' </summary>
Public Class BdgVariable
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgVariable"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
