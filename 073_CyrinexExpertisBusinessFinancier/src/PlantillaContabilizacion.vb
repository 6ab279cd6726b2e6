''' <summary>
''' Posting templates (tbPlantillaContabilizacion): for each kind of posting (Tipo, e.g.
''' FacturaVenta) and each of its steps (IDMetodo, e.g. CuentaCliente) the account, the side (DH)
''' and the description of the line the step writes. Only the row marked Seleccion is used.
''' </summary>
Public Class PlantillaContabilizacion
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbPlantillaContabilizacion"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

End Class
