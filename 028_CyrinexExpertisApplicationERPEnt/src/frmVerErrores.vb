' Shows a table of errors in a grid and closes when Accept is clicked. Callers set the source
' circuit before the form loads, because loading reads it to show either the customer or the
' supplier column.
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class frmVerErrores
    Inherits FormBase

#Region " Campos "

   ''' <summary>
   ''' Read only when the form loads, so a value set after loading has no effect.
   ''' </summary>
   Private mintCircuito As Circuito

#End Region

#Region "Propiedades"

   Public WriteOnly Property Errores() As DataTable
      Set(ByVal Value As DataTable)
         Me.Grid.DataSource = Value
      End Set
   End Property

   Public WriteOnly Property CircuitoOrigen() As Circuito
      Set(ByVal Value As Circuito)
         Me.mintCircuito = Value
      End Set
   End Property

#End Region

#Region "Eventos"

   Private Sub btnAceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAceptar.Click
      Me.Close()
   End Sub

   Private Sub frmVerErrores_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
      Me.LoadEnums()
      Me.SettingGrid()
   End Sub

#End Region

#Region "Métodos"

   Private Sub LoadEnums()
      ' Fills the TipoEntrega column's value list from the enumTipoEntrega enumeration.
      EnumData.PopulateValueList("enumTipoEntrega", Me.Grid.Columns("TipoEntrega"))
   End Sub

   Private Sub SettingGrid()
      ' Any other circuit value leaves both columns' visibility unchanged.
      Select Case Me.mintCircuito
         Case Circuito.Ventas : Me.Grid.Columns("IDCliente").Visible = True : Me.Grid.Columns("IDProveedor").Visible = False
         Case Circuito.Compras : Me.Grid.Columns("IDCliente").Visible = False : Me.Grid.Columns("IDProveedor").Visible = True
      End Select
   End Sub

#End Region

End Class
