' A modal dialog that collects a harvest-cost entry: date, article, cost, deposit and harvest
' year. Each public property reads or writes its input control directly. On load, at run time, the
' date defaults to today and the harvest year to the value returned by the business task. Accept
' checks article, date and cost in that order, closes with OK only when all three pass, and
' otherwise shows a message and keeps the dialog open.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine


Public Class frmLanzarCosteVendimia

    Property Fecha() As Date
        Get
            Return CDate(clbFecha.Value)
        End Get
        Set(ByVal value As Date)
            clbFecha.Value = value
        End Set
    End Property

    Property IDArticulo() As String
        Get
            Return CStr(AdvIdArticulo.Value)
        End Get
        Set(ByVal value As String)
            AdvIdArticulo.Value = value
        End Set
    End Property

    Property Coste() As Decimal
        Get
            Return CDec(nbxCoste.Value)
        End Get
        Set(ByVal value As Decimal)
            nbxCoste.Value = value
        End Set
    End Property

    Property IDDeposito() As String
        Get
            Return CStr(AdvIdDeposito.Value)
        End Get
        Set(ByVal value As String)
            AdvIdDeposito.Value = value
        End Set
    End Property

    ''' <summary>
    ''' CInt throws if the text is empty or not numeric. The setter assigns an Integer to Text,
    ''' which relies on the implicit conversion allowed by Option Strict Off.
    ''' </summary>
    Property Vendimia() As Integer
        Get
            Return CInt(txtVendimia.Text & String.Empty)
        End Get
        Set(ByVal value As Integer)
            txtVendimia.Text = value
        End Set
    End Property

    Private Sub frmLanzarCosteVendimia_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            ' Runs only at run time, so the designer never calls the business task; the dialog
            ' defaults to the latest harvest and today's date.
            Dim NumVendimia As Integer = ExpertisApp.ExecuteTask(Of Object, Integer) _
               (AddressOf Business.Bodega.BdgVendimia.UltimaVendimia, Nothing)
            clbFecha.Value = Today
            txtVendimia.Text = NumVendimia

        End If
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        ' Only the first failing check shows its message. Deposit and harvest year are never
        ' checked, so OK can be returned with them blank.
        If Length(AdvIdArticulo.Value) = 0 Then
            ExpertisApp.GenerateMessage("El campo Artículo es obligatorio")
        ElseIf Nz(clbFecha.Value, Date.MinValue) = Date.MinValue Then
            ExpertisApp.GenerateMessage("El campo Fecha es obligatorio")
        ElseIf Nz(nbxCoste.Value, Nothing) = 0 Then
            ExpertisApp.GenerateMessage("El campo Coste es obligatorio")
        Else
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' On a modal dialog, setting DialogResult is enough to close the form.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub AdvIdArticulo_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvIdArticulo.SetPredefinedFilter
        ' Only articles without lot-based stock management are offered as grape quality.
        e.Filter.Add("GestionStockPorLotes", False)
    End Sub
End Class
