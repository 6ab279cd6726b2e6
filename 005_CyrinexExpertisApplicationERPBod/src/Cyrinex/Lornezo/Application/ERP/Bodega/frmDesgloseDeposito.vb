' Shows how the wines in a deposit break down into their components. Building the form with wine
' rows puts a fresh deposit control in the paint panel and fills the grid with origin details for
' those wines. Picking a wine in the grid reads its components, ranks them by quantity, and hands
' the deposit control one percentage volume per component to draw. The CtrlDeposito setter
' rebuilds the panel and the Vinos setter reloads the grid, so the constructor assigns the control
' first.
Option Compare Text

Imports Cyrinex.Expertis.Application.ERP.Bodega
Imports Cyrinex.Lornezo.Engine

Namespace Global.Cyrinex.Lornezo.Application.ERP.Bodega
Public Class frmDesgloseDeposito

#Region " Propiedades "

    Private _ctrlDeposito As CtrlDepositoBase
    Public Property CtrlDeposito() As CtrlDepositoBase
        Get
            Return _ctrlDeposito
        End Get
        Set(ByVal value As CtrlDepositoBase)
            _ctrlDeposito = value
            IniciarPanelPintado()
        End Set
    End Property

    ''' <summary>
    ''' Starts as an empty array, so reads before the constructor assigns the wines see zero rows.
    ''' </summary>
    Private _vinos As DataRow() = New DataRow() {}
    Public Property Vinos() As DataRow()
        Get
            Return _vinos
        End Get
        Set(ByVal value As DataRow())
            _vinos = value
            TratarVinos()
        End Set
    End Property

#End Region

 
#Region " Constructores "

    ''' <summary>
    ''' Private, so callers can only build the form from a set of wine rows.
    ''' </summary>
    Private Sub New()

        ' Llamada requerida por el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub

    Public Sub New(ByVal vinos As DataRow())
        Me.New()

        Me.CtrlDeposito = New CtrlDepositoDesglose
        Me.Vinos = vinos

    End Sub

#End Region

#Region " Métodos públicos "

    Public Sub AddDeposito(ByVal ctrlDeposito As CtrlDepositoBase)
        Me.PaintPanel.Controls.Add(ctrlDeposito)
    End Sub

#End Region

#Region " Métodos privados "

    Private Sub TratarVinos()
        ' Or-union: a detail row matches when its IDVino equals any of the given wines.
        Dim fil As New Filter(FilterUnionOperator.Or)
        For i As Integer = 0 To Me.Vinos.Length - 1
            fil.Add(New GuidFilterItem("IDVino", Me.Vinos(i)("IDVino")))
        Next
        Me.grdVinos.DataSource = New BE.DataEngine().Filter("frmBdgOrigenVinoDetalle", fil)
    End Sub

    Private Sub IniciarPanelPintado()
        Me.PaintPanel.Controls.Clear()

        If Me.CtrlDeposito IsNot Nothing Then
            ' Leaves a 10-pixel margin on every side, so a 400x300 panel gives a 380x280 control
            ' at (10,10).
            Me.CtrlDeposito.Height = Me.PaintPanel.Height - 20
            Me.CtrlDeposito.Width = Me.PaintPanel.Width - 20
            Me.CtrlDeposito.Top = 10
            Me.CtrlDeposito.Left = 10
        End If

        Me.PaintPanel.Controls.Add(Me._ctrlDeposito)
    End Sub

    Private Sub IniciarInfoVino()
        If Me.CtrlDeposito Is Nothing Then Exit Sub

        If ((Me.Vinos IsNot Nothing) AndAlso (Me.Vinos.Length <> 0)) = False Then Exit Sub
    End Sub

    Private Sub CargarInfoVino(ByVal idVino As Guid)
        If Me.CtrlDeposito Is Nothing Then Exit Sub

        If ((Me.Vinos IsNot Nothing) AndAlso (Me.Vinos.Length <> 0)) = False Then Exit Sub

        Dim composiciones As DataTable = New BE.DataEngine().Filter("vBdgfrmDesgloseDeposito", New GuidFilterItem("IDVino", idVino))
        If ((composiciones IsNot Nothing) AndAlso (composiciones.Rows.Count > 0)) = True Then
            Dim volumenes(-1) As Volumen

            Dim negArticulo As New Cyrinex.Expertis.Business.Negocio.Articulo
            Dim comp = (From c As DataRow In composiciones
                        Order By c("Cantidad") Descending
                        Select c).ToList()

            Dim ttlPeso As Double = 0
            For Each c As DataRow In comp
                ' Net weight is (Cantidad - Merma) * Factor, with a null Factor counted as 1 and
                ' null quantities as 0.
                ttlPeso += Nz(c("Cantidad"), 0) * Nz(c("Factor"), 1) - Nz(c("Merma"), 0) * Nz(c("Factor"), 1)
            Next c

            For Each c As DataRow In comp
                Dim pctg As Double = 0
                ' A zero total is replaced by 1 to avoid dividing by zero. With net weights 30 and
                ' 10, the total is 40, giving 75% and 25%.
                If ttlPeso = 0 Then
                    ttlPeso = 1
                End If
                Dim peso As Double = Nz(c("Cantidad"), 0) * Nz(c("Factor"), 1) - Nz(c("Merma"), 0) * Nz(c("Factor"), 1)
                pctg = (peso / ttlPeso) * 100

                Dim col As Color = Color.White
                ' Color holds a Win32 color integer; white is used when it is empty.
                If Length(c("Color")) > 0 Then col = ColorTranslator.FromWin32(CInt(c("Color")))
                ReDim Preserve volumenes(UBound(volumenes) + 1)
                volumenes(UBound(volumenes)) = New Volumen(CType(c("IDVinoComponente"), Guid), pctg, col, String.Format("Art. {0} - {1}%", c("IDArticulo"), Format(pctg, "0.0#")))
            Next c

            Me.CtrlDeposito.Volumenes = volumenes
            Me.PaintPanel.Refresh()
        Else
            ' A wine with no composition rows clears the drawn volumes.
            Me.CtrlDeposito.Volumenes = Nothing
            Me.PaintPanel.Refresh()
        End If
    End Sub

#End Region

    Private Sub frmDesgloseDeposito_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skips data access while the form is open in the designer.
        If Not Me.DesignMode Then
            IniciarInfoVino()
        End If
    End Sub

    Private Sub grdVinos_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdVinos.SelectionChanged
        ' Loads only when the selected row has a non-empty IDVino.
        If Length(Me.grdVinos.GetValue("IDVino")) > 0 Then
            Me.CargarInfoVino(Me.grdVinos.GetValue("IDVino"))
        End If
    End Sub
End Class
End Namespace
