' A modal dialog for exchanging a loyalty card's points for gift articles. The caller sets the
' four properties and then calls AbrirFormulario, which loads the card's points rows and every
' redeemable article, shows the balance and opens the form modally. Each cell edit recomputes the
' redeemed total from points value times quantity. Accept checks that total against the balance
' and, when a delivery note id is set, passes the whole grid table to the ADDRegalosFidelizacion
' task before closing.
Option Compare Text
Option Strict Off
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine

Public Class frmPuntosMarketing
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    ''' <summary>
    ''' Backing fields for the properties below; AbrirFormulario reads them, so they must be set
    ''' before it is called.
    ''' </summary>
    Dim MIDCliente As String
    Dim MDescCliente As String
    Dim MIDAlbaran As Integer
    Dim MIDTarjetaFidelizacion As String

    Public Property IDCliente() As String
        Get
            Return MIDCliente
        End Get
        Set(ByVal Value As String)
            MIDCliente = Value
        End Set
    End Property

    Public Property DescCliente() As String
        Get
            Return MDescCliente
        End Get
        Set(ByVal Value As String)
            MDescCliente = Value
        End Set
    End Property

    Public Property IDAlbaran() As Integer
        Get
            Return MIDAlbaran
        End Get
        Set(ByVal Value As Integer)
            MIDAlbaran = Value
        End Set
    End Property

    Public Property IDTarjeta() As String
        Get
            Return MIDTarjetaFidelizacion
        End Get
        Set(ByVal Value As String)
            MIDTarjetaFidelizacion = Value
        End Set
    End Property

    Public Sub AbrirFormulario()
        Dim PuntosDisponibles As Double
        Dim de As New DataEngine
        Dim DtPuntosCanjeables As DataTable
        Dim DtArticulosCanjeables As DataTable
        Dim f As New Filter

        f.Add("IDTarjetaFidelizacion", IDTarjeta)
        ' The card's points rows are selected by card id; the article query on the next line has
        ' no filter.
        DtPuntosCanjeables = de.Filter("vFrmMntoTFGridPuntos", f, Nothing, Nothing, False, False)
        DtArticulosCanjeables = de.Filter("vFrmArticuloFidelizacion", CType(Nothing, IFilter), Nothing, Nothing, False, False)

        If Not DtArticulosCanjeables Is Nothing AndAlso DtArticulosCanjeables.Rows.Count > 0 Then
            'Añadimos una columna en el datatable para poder establecer la cantidad canjeable
            DtArticulosCanjeables.Columns.Add("Cantidad", GetType(Integer)).DefaultValue = 0
            'Los ponemos a cero para evitar usuarios ocurrentes
            Dim dr As DataRow
            ' DefaultValue only applies to rows added later, so existing rows would keep a null
            ' quantity without this loop.
            For Each dr In DtArticulosCanjeables.Rows
                dr("Cantidad") = 0
            Next
            ' When no articles come back the grid keeps no table, and SumarPuntosArticulos then
            ' returns 0.
            Me.gridArticulosMarketing.DataSource = DtArticulosCanjeables
        End If

        Me.txtCodCliente.Text = IDCliente
        Me.txtDescCliente.Text = DescCliente
        Me.txtIDTarjeta.Text = IDTarjeta

        PuntosDisponibles = 0

        If Not DtPuntosCanjeables Is Nothing AndAlso DtPuntosCanjeables.Rows.Count > 0 Then
            ' The balance is total assigned minus total used; for example, 500 assigned and 120
            ' used gives 380. Option Strict Off lets the two Object results be subtracted.
            PuntosDisponibles = DtPuntosCanjeables.Compute("SUM (PuntosAsignados)", Nothing) - DtPuntosCanjeables.Compute("SUM (PuntosUtilizados)", Nothing)
        End If

        Me.txtPuntosUtilizables.Value = PuntosDisponibles
        ' Blocks until one of the buttons closes the form.
        Me.ShowDialog()
    End Sub

    Private Function SumarPuntosArticulos() As Integer
        Dim iPuntos As Integer
        Dim DtArticulosCanjeables As DataTable
        Dim dr As DataRow

        DtArticulosCanjeables = CType(Me.gridArticulosMarketing.DataSource, DataTable)
        If DtArticulosCanjeables Is Nothing Then Return 0

        ' Select with no arguments reads every row of the table, whatever filter the grid is
        ' showing.
        For Each dr In DtArticulosCanjeables.Select
            ' An article worth 50 points with quantity 3 adds 150 to the total.
            iPuntos += dr("ValorPuntosMArketing") * dr("Cantidad")
        Next

        Return iPuntos
    End Function

    Private Sub gridCanjeables_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles gridArticulosMarketing.CellUpdated
        'Actualizar el total sumando todos los artículos 
        'Forzar la edición a EnterKeyBehavior.NextCell y UpdateMode.CellUpdate
        Dim f As New Filter

        Me.txtPuntosCanjeados.Value = SumarPuntosArticulos()

        ' Only the display is narrowed after an edit; the total above is always summed from the
        ' table.
        f.Add("PuntosMarketing", FilterOperator.GreaterThan, 0, FilterType.Numeric)
        Me.gridArticulosMarketing.Filter = f
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        Dim iPuntos As Integer
        Dim DrGuardar As Cyrinex.Expertis.Business.Negocio.ProcesoAlbaranVenta.DataRegalosFidelizacion

        ' The total is recomputed here rather than read back from the textbox.
        iPuntos = SumarPuntosArticulos()
        Me.txtPuntosCanjeados.Value = iPuntos

        ' A total of zero or less closes the form without saving.
        If (iPuntos <= 0) Then
            Me.Close()
            Exit Sub
        ElseIf (iPuntos > Me.txtPuntosUtilizables.Value) Then
            ExpertisApp.GenerateMessage("Los puntos asignados superan el saldo en puntos de la tarjeta.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        Else
            'Guardar el registro y cerrar
            If IDAlbaran > 0 Then
                ' The whole table is passed, including rows whose quantity is still 0.
                DrGuardar = New Cyrinex.Expertis.Business.Negocio.ProcesoAlbaranVenta.DataRegalosFidelizacion(Me.IDAlbaran, CType(Me.gridArticulosMarketing.DataSource, DataTable))
                ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Negocio.ProcesoAlbaranVenta.DataRegalosFidelizacion) _
                           (AddressOf Cyrinex.Expertis.Business.Negocio.ProcesoAlbaranVenta.ADDRegalosFidelizacion, _
                           DrGuardar)
            End If

            ' With IDAlbaran at 0 nothing is saved, but the form still closes.
            Me.Close()
        End If
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' Closes without saving any quantities.
        Me.Close()
    End Sub

End Class
