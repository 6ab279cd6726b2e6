''' <summary>
''' The harvests (tbBdgVendimia, keyed by the year Vendimia): the yields per hectare of red (T)
''' and white (B) grapes (RdtoxHaT, RdtoxHaB) and their percentages (RdtoT, RdtoB), from which the
''' growers' maxima are worked out, and the grape articles and tariffs of each colour. The latest
''' harvest is the current one of the intake, invoicing and cost screens.
''' </summary>
Public Class BdgVendimia
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgVendimia"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    ''' <summary>The latest harvest (the highest Vendimia); 0 while there is none.</summary>
    <Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task()> Public Shared Function UltimaVendimia(ByVal data As Object, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider) As Integer
        Dim dt As DataTable = New BdgVendimia().Filter("TOP 1 Vendimia", , "Vendimia DESC")
        If dt Is Nothing OrElse dt.Rows.Count = 0 OrElse IsDBNull(dt.Rows(0)("Vendimia")) Then Return 0
        Return CInt(dt.Rows(0)("Vendimia"))
    End Function

    ''' <summary>What 005's frmVendimiaCrear asks for: the new harvest, the one it starts from and the new yields.</summary>
    <Serializable()> Public Class StCrearVendimia
        Public Vendimia As Integer
        Public VendimiaOrigen As Integer
        Public RdtoxHaT As Double
        Public RdtoxHaB As Double
        Public RdtoT As Double
        Public RdtoB As Double

        Public Sub New(ByVal Vendimia As Integer, ByVal VendimiaOrigen As Integer, ByVal RdtoxHaT As Double, ByVal RdtoxHaB As Double, ByVal RdtoT As Double, ByVal RdtoB As Double)
            Me.Vendimia = Vendimia
            Me.VendimiaOrigen = VendimiaOrigen
            Me.RdtoxHaT = RdtoxHaT
            Me.RdtoxHaB = RdtoxHaB
            Me.RdtoT = RdtoT
            Me.RdtoB = RdtoB
        End Sub
    End Class

    ''' <summary>
    ''' Creates harvest data.Vendimia from harvest data.VendimiaOrigen: a copy of the origin's row
    ''' (its articles and tariffs) with the yields given. Refused when the new harvest exists or the
    ''' origin does not.
    ''' </summary>
    <Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task()> Public Shared Sub CrearVendimia(ByVal data As StCrearVendimia, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        Dim v As New BdgVendimia
        If v.SelOnPrimaryKey(data.Vendimia).Rows.Count > 0 Then
            Cyrinex.Expertis.Engine.BE.ApplicationService.GenerateError("La Vendimia | ya existe.", data.Vendimia)
        End If
        Dim origen As DataTable = v.SelOnPrimaryKey(data.VendimiaOrigen)
        If origen.Rows.Count = 0 Then
            Cyrinex.Expertis.Engine.BE.ApplicationService.GenerateError("La Vendimia origen | no existe.", data.VendimiaOrigen)
        End If
        Dim nueva As DataTable = v.AddNewForm()
        Dim r As DataRow = nueva.Rows(0)
        For Each c As DataColumn In nueva.Columns
            If origen.Columns.Contains(c.ColumnName) Then r(c.ColumnName) = origen.Rows(0)(c.ColumnName)
        Next
        r("Vendimia") = data.Vendimia
        r("RdtoxHaT") = data.RdtoxHaT
        r("RdtoxHaB") = data.RdtoxHaB
        r("RdtoT") = data.RdtoT
        r("RdtoB") = data.RdtoB
        v.Update(nueva)
    End Sub
End Class
