Imports Cyrinex.Expertis.Engine.UI
Imports Caja = Cyrinex.Expertis.Application.ERP.ControlCaja

' 019 ControlCaja, issue 68: the till's dialogs that read views no db file made: the stock and price
' lists of an item (TPV "Almacenes").
<TestFixture()> Public Class Vistas019Tests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarPantallas()
        Pantallas.Cerrar()
    End Sub

    ''' <summary>A dialog's own handler or step, run as its button or key runs it.</summary>
    Private Shared Sub Invocar(ByVal f As Object, ByVal metodo As String, ByVal ParamArray argumentos() As Object)
        f.GetType().GetMethod(metodo, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).Invoke(f, argumentos)
    End Sub

    ''' <summary>
    ''' A T-shirt read at the till, "Almacenes" lists its stock in the shop's two stores (13 in all) and
    ''' its price in the shop's list; the store chosen becomes the line's warehouse.
    ''' </summary>
    <Test()> Public Sub CajaMuestraElStockYLasTarifasDelArticuloYTomaElAlmacenElegido()
        Dim form As SimpleMnto = CajaVentaTpv2Tests.AbrirCaja("TPV")
        Pantallas.Control(Of System.Windows.Forms.Control)(form, "TxtCodigo").Text = "CAJ019-CAM"
        Pantallas.SinMensajes(Sub() Pantallas.Control(Of System.Windows.Forms.Button)(form, "BtnAceptar").PerformClick())
        Dim stock As String = Nothing, precio As Double
        Dim textos As List(Of String) = Pantallas.Responder(Sub() Pantallas.Control(Of System.Windows.Forms.Button)(form, "BtnAlmacenes").PerformClick(),
            Function(f As System.Windows.Forms.Form, texto As String)
                If TypeOf f Is Caja.frmGestionAlmacenTPV Then
                    stock = Pantallas.Control(Of System.Windows.Forms.Control)(f, "txtStockFisico").Text
                    Dim tarifas As DataTable = Pantallas.Datos(Pantallas.Campo(Of Grid)(f, "GrdTarifas"))
                    precio = CDbl(tarifas.Select("IDTarifa = 'T019'")(0)("Precio"))
                    Dim grid As Grid = Pantallas.Campo(Of Grid)(f, "GrdStock")
                    grid.Row = Pantallas.Fila(grid, "IDAlmacen", "V002ALM")
                    Invocar(f, "GrdStock_DoubleClick", grid, EventArgs.Empty)
                    Return f.DialogResult
                End If
                Return System.Windows.Forms.DialogResult.Cancel
            End Function)
        Assert.AreEqual(1, textos.Count, String.Join(" | ", textos))
        Assert.AreEqual(13, CDbl(stock))
        Assert.AreEqual(10, precio, 0.0001)
        Dim linea As DataRow = DirectCast(Pantallas.Campo(Of Grid)(form, "GrdTPV").DataSource, DataTable).Select("IDArticulo = 'CAJ019-CAM'")(0)
        Assert.AreEqual("V002ALM", linea("IDAlmacen"))
    End Sub

End Class
