' Dialog that lists detail rows for a set of wine IDs whose QUdVino exceeds zero, and returns the
' row the user double-clicks. The caller sets Vinos before the form loads; the load handler turns
' those IDs into a filter, and afterwards Vino reads IDVino from the grid.
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE

Public Class frmVinosDeposito
    Inherits FormBase
    Private aVinos() As System.Guid

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

    Public Property Vinos() As System.Guid()
        Get
            Return aVinos
        End Get
        Set(ByVal Value As System.Guid())
            aVinos = Value
        End Set
    End Property
    Public ReadOnly Property Vino() As Object
        Get
            Return Grid.GetValue("IDVino")
        End Get
    End Property

    Private Sub frmVinosDeposito_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim filEntidades As Filter = New Filter
        Dim filVinos As Filter

        filEntidades.Add(New NumberFilterItem("QUdVino", FilterOperator.GreaterThan, 0))

        ' Each ID goes into one OR group, which is ANDed with the QUdVino condition. For example,
        ' two IDs a and b give QUdVino > 0 AND (IDVino = a OR IDVino = b). Vinos must be set
        ' first, because its Length is read here.
        filVinos = New Filter(FilterUnionOperator.Or)
        For i As Integer = 0 To aVinos.Length - 1
            filVinos.Add(New GuidFilterItem("IDVino", aVinos(i)))
        Next
        filEntidades.Add(filVinos)

        Dim oBE As New DataEngine
        Grid.DataSource = oBE.Filter("frmBdgOrigenVinoDetalle", filEntidades, Nothing, Nothing, False, False)
    End Sub

    Private Sub Grid_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.DoubleClick
        ' An OK result marks that a row was chosen, so Vino then holds that row's IDVino.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
