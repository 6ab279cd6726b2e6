' Option Compare Text makes string comparisons here case-insensitive. The class is a detail form
' with no toolbar commands for adding, deleting, confirming or cancelling rows. It fills enum
' dropdowns on three grids when loaded, and puts the delivery-note grid's row count into a total
' box.
Option Compare Text

Public Class CIDetalleHistPedProgEDI

#Region "Constructor - Destructor"

  Public Sub New()
    MyBase.New()

    ' El Diseñador de Windows Forms requiere esta llamada.
    InitializeComponent()

    ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
    Me.ToolBar.Commands("NewRow").Visible = Janus.Windows.UI.InheritableBoolean.False
    Me.ToolBar.Commands("Delete").Visible = Janus.Windows.UI.InheritableBoolean.False
    Me.ToolBar.Commands("OK").Visible = Janus.Windows.UI.InheritableBoolean.False
    Me.ToolBar.Commands("Cancel").Visible = Janus.Windows.UI.InheritableBoolean.False
  End Sub

#End Region

#Region "Eventos ficha"
  Private Sub CIDetalleHistPedProgEDI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Me.LoadEnums()
  End Sub
#End Region

#Region "Manipular ficha"
  Private Sub LoadEnums()
    'Enums sobre grid
    Engine.UI.EnumData.PopulateValueList("enumpvlEstado", Me.jsGridPedidos.Columns("Estado"))
    Engine.UI.EnumData.PopulateValueList("enumEquivalencia", Me.jsGridEDIPedidoVentaLinea.Columns("Equivalencia"))
    Engine.UI.EnumData.PopulateValueList("enumavlEstadoFactura", Me.jsGridAlbaranes.Columns("EstadoFactura"))

  End Sub

  Private Sub CIDetalleHistPedProgEDI_Navigated(ByVal sender As Object, ByVal e As Engine.UI.NavigatedEventArgs) Handles Me.Navigated
    If Me.jsGridAlbaranes.DataSource IsNot Nothing Then
      ' CType throws if DataSource is not a DataTable. The Integer count becomes text implicitly,
      ' so 12 rows show "12".
      Me.txtTotal.Text = CType(Me.jsGridAlbaranes.DataSource, DataTable).Rows.Count
    End If
  End Sub
#End Region

  Private Sub TspLineas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TspLineas.Click
    ' Repeats the Navigated update so the total refreshes on a tab click.
    If Me.jsGridAlbaranes.DataSource IsNot Nothing Then
      Me.txtTotal.Text = CType(Me.jsGridAlbaranes.DataSource, DataTable).Rows.Count
    End If
  End Sub
End Class
