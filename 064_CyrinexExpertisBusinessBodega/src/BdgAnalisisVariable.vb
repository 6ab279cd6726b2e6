''' <summary>
''' The variables an analysis measures (tbBdgAnalisisVariable, keyed by IDAnalisis and IDVariable),
''' in their order (Orden: a new line without one goes last) and with the range Minimo-Maximo they
''' are expected in; kept from 005's BdgAnalisis through the view frmBdgAnalisisVariable.
''' </summary>
Public Class BdgAnalisisVariable
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgAnalisisVariable"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
