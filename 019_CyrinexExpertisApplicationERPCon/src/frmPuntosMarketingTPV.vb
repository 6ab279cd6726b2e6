' Shows a loyalty card's points balance and lets the user choose marketing articles to redeem
' against it. Before the form is shown, the caller must set the four properties, because LoadData
' reads them on Load to query the card's points and to fill the header boxes. LoadData also loads
' the redeemable articles and gives each one a zeroed Cantidad column. Every grid edit recomputes
' the redeemed total through SumarPuntosArticulos. On accept, that total is checked against the
' balance and, when a delivery note id is set, the grid's table is passed to a business task.
Option Compare Text

#Region "Imports"
Imports System.Windows.Forms

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.UI.Forms
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business
#End Region

Public Class frmPuntosMarketingTPV
    Inherits FormBase

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

#Region "Propiedades"

    Dim MIDCliente As String
    Dim MDescCliente As String
    Dim MIDAlbaran As Integer
    Dim MIDTarjetaFidelizacion As String

    Public Property IDCliente() As String
        Get
            Return MIDCliente
        End Get
        Set(ByVal value As String)
            MIDCliente = value
        End Set
    End Property

    Public Property DescCliente() As String
        Get
            Return MDescCliente
        End Get
        Set(ByVal value As String)
            MDescCliente = value
        End Set
    End Property

    Public Property IDAlbaran() As Integer
        Get
            Return MIDAlbaran
        End Get
        Set(ByVal value As Integer)
            MIDAlbaran = value
        End Set
    End Property

    Public Property IDTarjeta() As String
        Get
            Return MIDTarjetaFidelizacion
        End Get
        Set(ByVal value As String)
            MIDTarjetaFidelizacion = value
        End Set
    End Property
#End Region

    Private Sub LoadData()
        Dim LFilter As New Filter
        Dim LDE As New DataEngine
        LFilter.Add("IDTarjetaFidelizacion", IDTarjeta)

        Dim LDTGridPuntos As DataTable = LDE.Filter("vFrmMntoTFGridPuntos", LFilter, Nothing, Nothing, False, False)
        Dim LDTArticulos As DataTable = LDE.Filter("vFrmArticuloFidelizacion", CType(Nothing, IFilter), Nothing, Nothing, False, False)

        ' The Cantidad column is added only when articles exist. Otherwise the grid gets no data
        ' source, and SumarPuntosArticulos then returns 0.
        If Not LDTArticulos Is Nothing AndAlso LDTArticulos.Rows.Count > 0 Then
            With LDTArticulos.Columns.Add("Cantidad", GetType(Integer))
                .DefaultValue = 0
            End With

            ' DefaultValue only affects rows added later, so existing rows are zeroed here;
            ' without this, Cantidad would be DBNull in the product inside SumarPuntosArticulos.
            For Each dtr As DataRow In LDTArticulos.Rows
                dtr!Cantidad = 0
            Next

            gridArticulosMarketing.DataSource = LDTArticulos
        End If
        Me.txtCodCliente.Text = IDCliente
        Me.txtDescCliente.Text = DescCliente
        Me.txtIDTarjeta.Text = IDTarjeta

        Dim LPuntos As Double = 0
        If LDTGridPuntos IsNot Nothing AndAlso LDTGridPuntos.Rows.Count > 0 Then
            ' The balance is total assigned minus total used over all the card's rows. For
            ' example, 500 assigned and 120 used gives 380. When there are no rows, the balance
            ' stays 0.
            LPuntos = LDTGridPuntos.Compute("SUM (PuntosAsignados)", Nothing) - LDTGridPuntos.Compute("SUM (PuntosUtilizados)", Nothing)
        End If
        txtPuntosUtilizables.Value = LPuntos
    End Sub
    ''' <summary>
    ''' Adds ValorPuntosMArketing times Cantidad for every row in the grid's table. For example,
    ''' rows 50×2 and 30×1 give 130.
    ''' </summary>
    Private Function SumarPuntosArticulos() As Integer
        Dim ltab As DataTable = gridArticulosMarketing.DataSource
        If ltab Is Nothing Then Return 0
        Dim LSuma As Integer
        For Each lreg As DataRow In (ltab.Select)
            LSuma += lreg("ValorPuntosMArketing") * lreg("Cantidad")
        Next
        Return LSuma
    End Function

#Region "Form Events"

    Private Sub frmPuntosMarketingTPV_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadData()
    End Sub

    Private Sub gridCanjeables_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles gridArticulosMarketing.CellUpdated
        Dim lFil As New Filter

        txtPuntosCanjeados.Value = SumarPuntosArticulos()

        ' After each edit, the grid is filtered to rows whose PuntosMarketing is above zero.
        lFil.Add("PuntosMarketing", FilterOperator.GreaterThan, 0, FilterType.Numeric)

        gridArticulosMarketing.Filter = lFil

    End Sub

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        Dim LCantidad As Integer = SumarPuntosArticulos()

        txtPuntosCanjeados.Value = LCantidad
        ' A zero total closes the form without running the business task.
        If LCantidad <= 0 Then
            Me.Close()
            Exit Sub
        End If

        ' A total above the balance shows a message and leaves the dialog open so quantities can
        ' be corrected.
        If LCantidad > txtPuntosUtilizables.Value Then
            ExpertisApp.GenerateMessage("Los puntos asignados superan el saldo en puntos de la tarjeta.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Exit Sub
        End If

        ' Gifts are recorded only for a positive IDAlbaran. Otherwise the dialog still returns OK,
        ' but nothing is saved.
        If IDAlbaran > 0 Then
            Dim lRegalos As New Business.Negocio.ProcesoAlbaranVenta.DataRegalosFidelizacion(IDAlbaran, gridArticulosMarketing.DataSource)
            ExpertisApp.ExecuteTask(Of Business.Negocio.ProcesoAlbaranVenta.DataRegalosFidelizacion)(AddressOf Business.Negocio.ProcesoAlbaranVenta.ADDRegalosFidelizacion, lRegalos)

        End If
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSalir.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub
#End Region

End Class
