''' <summary>
''' The price history of an article for a customer (or a supplier): the prices it was sold (or
''' bought) at until each change, newest first, under the price it has now. Opened from the
''' customer's articles (Opt.Precios: HistoricoPreciosCliente) or from their quantity scales
''' (Opt.QDesde: HistoricoPreciosClienteQDesde, of the quantity given); the rows can be corrected,
''' added or removed, and Aceptar keeps the changes.
''' </summary>
Public Class FrmHistoricoPreciosClieProv

    ''' <summary>Which history: of the article's price, or of a quantity scale of it.</summary>
    Public Enum Opt
        Precios = 0
        QDesde = 1
    End Enum

    Public Opcion As Opt = Opt.Precios
    ''' <summary>The history entity (HistoricoPreciosCliente, HistoricoPreciosClienteQDesde, ...).</summary>
    Public Entity As Cyrinex.Expertis.Engine.BE.BusinessHelper
    Public IDEntity As Object
    Public DescIdentity As Object
    Public IDArticulo As Object
    Public DescArticulo As Object
    Public Cantidad As Object
    Public Precio As Object
    Public PVP As Object
    Public Dto1 As Object
    Public Dto2 As Object
    Public Dto3 As Object

    ''' <summary>The field of the history that holds the customer (or the supplier).</summary>
    Private ReadOnly Property CampoEntidad() As String
        Get
            If Entity IsNot Nothing AndAlso Entity.GetType().Name.IndexOf("Proveedor", StringComparison.OrdinalIgnoreCase) >= 0 Then Return "IDProveedor"
            Return "IDCliente"
        End Get
    End Property

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        If Entity IsNot Nothing Then
            Dim f As New Filter
            f.Add(New StringFilterItem(CampoEntidad, IDEntity))
            f.Add(New StringFilterItem("IDArticulo", IDArticulo))
            If Opcion = Opt.QDesde Then f.Add(New NumberFilterItem("QDesde", Nz(Cantidad, 0)))
            GridHistorico.EntityName = Entity.GetType().Name
            GridHistorico.Filter = f
        End If
        lblEntidad.Text = IDEntity & " - " & DescIdentity
        lblArticulo.Text = IDArticulo & " - " & DescArticulo & If(Opcion = Opt.QDesde, "   (desde " & Nz(Cantidad, 0) & ")", String.Empty)
        lblActual.Text = String.Format("Actual:  Precio {0}   PVP {1}   Dto1 {2}   Dto2 {3}   Dto3 {4}", Nz(Precio, 0), Nz(PVP, 0), Nz(Dto1, 0), Nz(Dto2, 0), Nz(Dto3, 0))
        MyBase.OnLoad(e)
        If GridHistorico.DataSource IsNot Nothing AndAlso TypeOf GridHistorico.DataSource Is DataTable Then
            DirectCast(GridHistorico.DataSource, DataTable).DefaultView.Sort = "FechaCambio DESC"
        End If
    End Sub

    Private Sub GridHistorico_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridHistorico.AddingRecord
        ' A row added by hand is of the customer and article shown (and of the quantity scale).
        With GridHistorico
            .Value(CampoEntidad) = IDEntity
            .Value("IDArticulo") = IDArticulo
            If Opcion = Opt.QDesde Then .Value("QDesde") = Nz(Cantidad, 0)
            If Length(.Value("FechaCambio")) = 0 Then .Value("FechaCambio") = Date.Today
        End With
    End Sub

    Private Sub CmbAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbAceptar.Click
        UpdateData(True)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

End Class
