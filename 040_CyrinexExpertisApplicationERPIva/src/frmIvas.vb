''' <summary>
''' Form for IVA taxable bases whose second constructor binds the form and its jsgBases grid to
''' either the purchase-invoice or the sales-invoice base entity and view, linked by IDFactura.
''' </summary>
Public Class frmIvas

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()
    End Sub

  Public Sub New(ByVal esCompra As Boolean)
    ' Me.New() runs InitializeComponent first, so jsgBases exists before it is configured below.
    Me.New()
    If esCompra Then
      Me.EntityName = "FacturaCompraBaseImponible"
      Me.NavigationFields = "IDFactura"
      Me.ViewName = "vCtlCIIVACompraBasesImp"

      jsgBases.EntityName = "FacturaCompraBaseImponible"
      jsgBases.PrimaryDataFields = "IDFactura"
      jsgBases.SecondaryDataFields = "IDFactura"
      jsgBases.ViewName = "vCtlCIIVACompraBasesImp"
    Else
      Me.EntityName = "FacturaVentaBaseImponible"
      Me.NavigationFields = "IDFactura"
      Me.ViewName = "vCtlCIIVAVentaBaseImp"

      jsgBases.EntityName = "FacturaVentaBaseImponible"
      jsgBases.PrimaryDataFields = "IDFactura"
      jsgBases.SecondaryDataFields = "IDFactura"
      jsgBases.ViewName = "vCtlCIIVAVentaBaseImp"
    End If
  End Sub

End Class
