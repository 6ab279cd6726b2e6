''' <summary>
''' What a new process control of a production order's step needs: the step and the control's date.
''' </summary>
<Serializable()> _
Public Class DataGenerarControlProceso
    Public IDOrdenRuta As Integer
    Public FechaControl As Date

    Public Sub New(ByVal IDOrdenRuta As Integer, ByVal FechaControl As Date)
        Me.IDOrdenRuta = IDOrdenRuta
        Me.FechaControl = FechaControl
    End Sub
End Class
