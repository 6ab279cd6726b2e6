''' <summary>
''' The deposits on a diagram (tbBdgDiagramaDeposito: IDDiagrama, IDDeposito, the place X, Y, Ancho, Alto on
''' the drawing and whether it is locked there, Bloqueado), which 005's BdgDiagramaDeposito saves, and the
''' diagram's work on the business (005 BdgDiagramaDeposito, CtrlPaintPanelDeposito): a grape intake still
''' to put in a deposit, dropped on one, goes into it.
''' </summary>
Public Class BdgDiagramaDeposito
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgDiagramaDeposito"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    ''' <summary>The intake and the deposit it goes into.</summary>
    <Serializable()> Public Class stAsignarEntradaADeposito
        Public IDEntrada As String
        Public IDDeposito As String
    End Class

    ''' <summary>Whether the intake went into the deposit, and else why not.</summary>
    <Serializable()> Public Class stAsignarEntradaADepositoResult
        Public Realizado As Boolean
        Public Mensaje As String
    End Class

    ''' <summary>
    ''' Puts what is left of the intake (its net weight less what its deposit lines already hold) in
    ''' the deposit, as a new deposit line of the intake (tbBdgEntradaDeposito) of the harvest's grape
    ''' item of the intake's variety type; the line makes the wine in the deposit. Nothing is left, an
    ''' intake or deposit that does not exist, or a grape item that is missing, give the reason back.
    ''' </summary>
    <Task()> Public Shared Function AsignarEntradaADeposito(ByVal data As stAsignarEntradaADeposito, ByVal services As ServiceProvider) As stAsignarEntradaADepositoResult
        Dim rslt As New stAsignarEntradaADepositoResult
        Try
            If New BdgDeposito().SelOnPrimaryKey(data.IDDeposito).Rows.Count = 0 Then ApplicationService.GenerateError("El depósito | no existe.", data.IDDeposito)
            Dim dtEnt As DataTable = New BdgEntrada().SelOnPrimaryKey(data.IDEntrada)
            If dtEnt.Rows.Count = 0 Then ApplicationService.GenerateError("La entrada | no existe.", data.IDEntrada)
            Dim drEnt As DataRow = dtEnt.Rows(0)

            Dim ed As New BdgEntradaDeposito
            Dim dtLineas As DataTable = ed.Filter(New NumberFilterItem("IDEntrada", FilterOperator.Equal, drEnt("IDEntrada")))
            Dim dblAsignado As Double
            For Each dr As DataRow In dtLineas.Rows
                dblAsignado += Nz(dr("Cantidad"), 0)
            Next
            Dim dblPendiente As Double = Nz(drEnt("Neto"), 0) - dblAsignado
            If dblPendiente <= 0 Then ApplicationService.GenerateError("La entrada | no tiene cantidad pendiente de llevar a depósito.", drEnt("NEntrada"))

            Dim strArticulo As String = String.Empty
            Dim dtVar As DataTable = New BdgVariedad().SelOnPrimaryKey(drEnt("IDVariedad"))
            If dtVar.Rows.Count > 0 Then
                strArticulo = BdgVendimia.ArticuloUva(New BdgVendimia.StArticuloUva(drEnt("Vendimia"), CType(Nz(dtVar.Rows(0)("TipoVariedad"), 0), BdgTipoVariedad)), services)
            End If
            If Length(strArticulo) = 0 Then ApplicationService.GenerateError("La vendimia de la entrada | no tiene artículo de uva para su variedad.", drEnt("NEntrada"))

            Dim dtNueva As DataTable = ed.AddNew()
            Dim drN As DataRow = dtNueva.NewRow
            drN("IDEntrada") = drEnt("IDEntrada")
            drN("IDDeposito") = data.IDDeposito
            drN("IDArticulo") = strArticulo
            drN("Cantidad") = dblPendiente
            dtNueva.Rows.Add(drN)
            ed.Update(dtNueva)
            rslt.Realizado = True
        Catch ex As Exception
            rslt.Realizado = False
            rslt.Mensaje = ex.Message
        End Try
        Return rslt
    End Function

End Class
