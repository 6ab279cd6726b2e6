' 021 ControlPresencia: the clock terminals opened from their menu items (Recursos humanos >
' Control de presencia): on the simple one (MNTOCONTROLPRESSEN), and on the card and PIN ones, an
' operator identified by PIN or card clocks in, then out, and the records are kept through 069's
' ControlPresencia. Each test clocks a new employee of its own.
<TestFixture()> Public Class ControlPresenciaTerminalesRhhTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub CerrarSesion()
        ShellSession.Close()
    End Sub

    ''' <summary>A new employee with its own PIN and card.</summary>
    Private Function Empleado(ByRef pin As String, ByRef tarjeta As String) As String
        Dim id As String = Trabajador()
        Dim n As String = CStr(Math.Abs(Guid.NewGuid().GetHashCode())).PadLeft(10, "0"c)
        pin = "9" & n.Substring(0, 3)
        tarjeta = "849" & n
        Modificar(New Operario(), id, "PINControl", pin, "TarjetaControl", tarjeta)
        Return id
    End Function

    ''' <summary>Opens the terminal, types the code as the reader or the keyboard does and presses Aceptar; the messages shown close by themselves.</summary>
    Private Sub Fichar(ByVal [alias] As String, ByVal codigo As String)
        Dim form As Form = Pantallas.Abrir([alias])
        Try
            Pantallas.Campo(Of System.Windows.Forms.TextBox)(form, "TxtOperario").Text = codigo
            Application.DoEvents()
            Pantallas.SinMensajes(Sub() Pantallas.Campo(Of Object)(form, "BtnAceptar").PerformClick())
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    Private Sub AssertEntrada(ByVal id As String)
        Dim dt As DataTable = New Presencia().Filter(New StringFilterItem("IDOperario", id))
        Assert.AreEqual(1, dt.Rows.Count)
        Assert.IsTrue(CBool(dt.Rows(0)("Entrada")))
        Assert.AreEqual(Today, CDate(dt.Rows(0)("Fecha")).Date)
    End Sub

    <Test()> Public Sub ElTerminalSencilloFichaEntradaYLuegoSalida()
        Dim pin As String = Nothing, tarjeta As String = Nothing
        Dim id As String = Empleado(pin, tarjeta)
        Fichar("MNTOCONTROLPRESSEN", pin)
        AssertEntrada(id)
        Fichar("MNTOCONTROLPRESSEN", tarjeta)
        Dim dt As DataTable = New Presencia().Filter(New StringFilterItem("IDOperario", id), "Hora")
        Assert.AreEqual(2, dt.Rows.Count)
        Assert.IsFalse(CBool(dt.Rows(1)("Entrada")), "the second record of the day is the exit")
    End Sub

    ''' <summary>The card terminal and the PIN terminal clock the operator typed, not the first of their list.</summary>
    <Test()> Public Sub LosTerminalesDeTarjetaYPinFichanAlOperarioTecleado()
        Dim pin As String = Nothing, tarjeta As String = Nothing
        Dim id As String = Empleado(pin, tarjeta)
        Fichar("MNTOCONTROLPRES", tarjeta)
        AssertEntrada(id)
        Fichar("MNTOCONTROLPRESPIN", pin)
        Dim dt As DataTable = New Presencia().Filter(New StringFilterItem("IDOperario", id), "Hora")
        Assert.AreEqual(2, dt.Rows.Count)
        Assert.IsFalse(CBool(dt.Rows(1)("Entrada")))
    End Sub

    ''' <summary>A 4-digit PIN of no operator on the PIN terminal clears the box and says so once.</summary>
    <Test()> Public Sub UnPinQueNoExisteSeAvisaUnaSolaVez()
        Dim form As Form = Pantallas.Abrir("MNTOCONTROLPRESPIN")
        Try
            Dim avisos As Func(Of Integer) = Function() Application.OpenForms.Cast(Of Form)().Count(Function(f) f.GetType().Name = "frmMessages")
            Dim antes As Integer = avisos()
            Dim caja As System.Windows.Forms.TextBox = Pantallas.Campo(Of System.Windows.Forms.TextBox)(form, "TxtOperario")
            caja.Text = "0000"
            Assert.AreEqual("", caja.Text)
            Assert.AreEqual(antes + 1, avisos())
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

End Class
