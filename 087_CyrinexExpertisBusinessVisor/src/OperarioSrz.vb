' Holds a serializable record pairing an IDOperario string with its first PeriodoSrz, a display
' position and a visibility flag.
Namespace Cyrinex.Expertis.Business.Visor

    <Serializable()> _
    Public Class OperarioSrz
        Public IDOperario As String
        Public FirstPeriodo As PeriodoSrz
        Public Position As Integer
        Public Visible As Boolean

        Public Sub New(ByVal oIDOperario As String)
            IDOperario = oIDOperario
        End Sub

        Public Sub New(ByVal oIDOperario As String, ByVal oVisible As Boolean, ByVal oPosition As Integer)
            ' FirstPeriodo stays Nothing from either constructor; the one-argument form leaves
            ' Position at 0 and Visible False.
            MyClass.New(oIDOperario)
            Position = oPosition
            Visible = oVisible
        End Sub

    End Class

End Namespace
