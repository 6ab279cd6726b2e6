''' <summary>
''' The harvest reports (tbBdgMaestroInformeVendimia: IDInformeVendimia, DescInformeVendimia, the
''' sales notes' report Informe, its AnexoVendimia and Destino), kept by 005's BdgMntoInformeVendimia grid.
''' </summary>
Public Class BdgInformeVendimia
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgMaestroInformeVendimia"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
