' 117 ControlPrdNET (shop-floor terminal): its frmMain opened behind the licence from the Shell's
' session (its own Sub Main ends in the licence message); an operator reports the start and the end of
' an order's operation, kept meanwhile in the terminal's file of started orders and then posted as a
' production report through Produccion's OFControl (db/app/seed/52_117_ControlPrdNET.sql: operator
' 1170, the press C117PRE, the started order 1170001 with its pressing operation there).
<TestFixture()> Public Class ControlPrdTests

    Private Const IDOF As Integer = 991170
    Private mForm As ControlPrdNET.frmMain

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <SetUp()> Public Sub AbrirTerminal()
        BorrarFichero()
        mForm = New ControlPrdNET.frmMain
        mForm.Show()
        Application.DoEvents()
    End Sub

    <TearDown()> Public Sub CerrarTerminal()
        ' Its Dispose would end the session (CloseSession), which the Shell's close ends instead.
        For Each f As Form In mForm.MdiChildren
            f.Dispose()
        Next
        mForm.Hide()
        Application.DoEvents()
        BorrarFichero()
        Dim oc As New OFControl
        Dim dt As DataTable = oc.Filter(New NumberFilterItem("IDOrden", IDOF))
        If dt.Rows.Count > 0 Then
            Dim r As New OFControlRechazo
            For Each dr As DataRow In dt.Rows
                r.Delete(r.Filter(New NumberFilterItem("IDOFControl", dr("IDOFControl"))))
            Next
            oc.Delete(dt)
        End If
        ' A posted report leaves the order reserved (081's stock update of the report): it is started again.
        Dim ofab As New OrdenFabricacion
        Dim o As DataTable = ofab.SelOnPrimaryKey(IDOF)
        If CInt(o.Rows(0)("Estado")) <> CInt(Cyrinex.Expertis.Business.BusinessEnum.enumofEstado.ofeIniciada) Then
            o.Rows(0)("Estado") = CInt(Cyrinex.Expertis.Business.BusinessEnum.enumofEstado.ofeIniciada)
            ofab.Update(o)
        End If
    End Sub

    <Test()> Public Sub ElOperarioIniciaYTerminaLaOperacionDeLaOrden()
        ' Start: operator typed on the keypad, centre, the one order of the centre, today and now.
        Opcion("Inicio Operación")
        Dim operario As ControlPrdNET.frmSelOperario = Paso(Of ControlPrdNET.frmSelOperario)()
        Teclear(Sub() Pulsar(Campo(Of Control)(operario, "txtIdOperario")), "1170")
        Assert.AreEqual("1170", operario.txtIdOperario.Text)
        Pulsar(operario.btnOk)
        StringAssert.StartsWith("Operario de prensa (1170)", Campo(Of ControlPrdNET.Boton)(mForm, "btnOperario").Caption)

        Dim centro As ControlPrdNET.frmSelCentro = Paso(Of ControlPrdNET.frmSelCentro)()
        centro.txtIdCentro.Text = "C117PRE"
        Pulsar(centro.btnOk)
        Assert.AreEqual("C117PRE", mForm.dtOFControl.Rows(0)("IDCentro"))

        Dim orden As ControlPrdNET.frmSelOrden = Paso(Of ControlPrdNET.frmSelOrden)()
        Assert.AreEqual("1170001", Campo(Of Control)(orden, "txtNOrden").Text)
        Pulsar(orden.btnOk)
        StringAssert.StartsWith("1170001 (C117-SOPORTE)", Campo(Of ControlPrdNET.Boton)(mForm, "btnOrden").Caption)

        Pulsar(Paso(Of ControlPrdNET.frmSelFecha)().btnOk)
        Dim hora As ControlPrdNET.frmSelHora = Paso(Of ControlPrdNET.frmSelHora)()
        hora.txtHora.Text = "08:00"
        Pulsar(hora.btnOk)

        ' GuardarInicio keeps the started order in the terminal's file, nothing posted yet.
        Dim iniciadas As DataTable = Fichero()
        Assert.AreEqual(1, iniciadas.Rows.Count)
        Assert.AreEqual(CStr(IDOF), CStr(iniciadas.Rows(0)("IDOrden")))
        Assert.AreEqual("1170", iniciadas.Rows(0)("IDOperario"))
        Assert.AreEqual("PRENSA", iniciadas.Rows(0)("IDOperacion"))
        Assert.AreEqual(0, New OFControl().Filter(New NumberFilterItem("IDOrden", IDOF)).Rows.Count)

        ' End: the started order, today at 10:00, 15 good pieces and no rejects.
        Opcion("Fin Operación")
        Dim iniciada As ControlPrdNET.frmSelOrdenIniciada = Paso(Of ControlPrdNET.frmSelOrdenIniciada)()
        Assert.AreEqual("1170001", Campo(Of Control)(iniciada, "txtNOrden").Text)
        Pulsar(iniciada.btnOk)
        Pulsar(Paso(Of ControlPrdNET.frmSelFecha)().btnOk)
        hora = Paso(Of ControlPrdNET.frmSelHora)()
        hora.txtHora.Text = "10:00"
        Pulsar(hora.btnOk)
        Dim cantidad As ControlPrdNET.frmSelCantidad = Paso(Of ControlPrdNET.frmSelCantidad)()
        Teclear(Sub() Pulsar(Campo(Of Control)(cantidad, "txtQBuena")), "15")
        Pulsar(cantidad.btnOk)
        ' Two pieces rejected for burrs: the cause's button, the quantity on the keypad.
        Dim rechazo As ControlPrdNET.frmSelRechazo = Paso(Of ControlPrdNET.frmSelRechazo)()
        Dim rebaba As ControlPrdNET.Boton = Botones(rechazo).Single(Function(b) CStr(b.Tag) = "R117A")
        Teclear(Sub() Pulsar(rebaba), "2")
        Assert.IsTrue(rebaba.Selected)
        Pulsar(rechazo.btnOk)

        ' GuardarFin posts the report with the start kept in the file and empties the file.
        Dim parte As DataTable = New OFControl().Filter(New NumberFilterItem("IDOrden", IDOF))
        Assert.AreEqual(1, parte.Rows.Count)
        Dim p As DataRow = parte.Rows(0)
        Assert.AreEqual("1170", p("IDOperario"))
        Assert.AreEqual("C117PRE", p("IDCentro"))
        Assert.AreEqual("PRENSA", p("IDOperacion"))
        Assert.AreEqual(991171, CInt(p("IDOrdenRuta")))
        Assert.AreEqual(15.0, CDbl(p("QBuena")))
        Assert.AreEqual(Today, CDate(p("FechaInicio")).Date)
        Assert.AreEqual(8, CDate(p("HoraInicio")).Hour)
        Assert.AreEqual(10, CDate(p("HoraFin")).Hour)
        Dim rechazos As DataTable = New OFControlRechazo().Filter(New NumberFilterItem("IDOFControl", p("IDOFControl")))
        Assert.AreEqual(1, rechazos.Rows.Count)
        Assert.AreEqual("R117A", rechazos.Rows(0)("IDCausaRechazo"))
        Assert.AreEqual(2.0, CDbl(rechazos.Rows(0)("QRechazadaUdProduccion")))
        Assert.AreEqual(0, Fichero().Rows.Count)
    End Sub

    <Test()> Public Sub UnaOrdenYaIniciadaEnElCentroNoSeIniciaOtraVez()
        Opcion("Inicio Operación")
        Teclear(Sub() Pulsar(Campo(Of Control)(Paso(Of ControlPrdNET.frmSelOperario)(), "txtIdOperario")), "1170")
        Pulsar(Paso(Of ControlPrdNET.frmSelOperario)().btnOk)
        Dim centro As ControlPrdNET.frmSelCentro = Paso(Of ControlPrdNET.frmSelCentro)()
        centro.txtIdCentro.Text = "C117PRE"
        Pulsar(centro.btnOk)
        Pulsar(Paso(Of ControlPrdNET.frmSelOrden)().btnOk)
        Pulsar(Paso(Of ControlPrdNET.frmSelFecha)().btnOk)
        Pulsar(Paso(Of ControlPrdNET.frmSelHora)().btnOk)
        Assert.AreEqual(1, Fichero().Rows.Count)

        ' Operator, centre and order stay chosen: a second start asks only the date and time, and
        ' GuardarInicio refuses the order already started at the centre and steps back to the time.
        Opcion("Inicio Operación")
        Pulsar(Paso(Of ControlPrdNET.frmSelFecha)().btnOk)
        Dim hora As ControlPrdNET.frmSelHora = Paso(Of ControlPrdNET.frmSelHora)()
        Dim textos As List(Of String) = Pantallas.Responder(Sub() Pulsar(hora.btnOk))
        Assert.AreEqual(New String() {"Ya se ha iniciado la orden en el centro"}, textos.ToArray())
        Assert.AreSame(hora, Paso(Of ControlPrdNET.frmSelHora)())
        Assert.AreEqual(1, Fichero().Rows.Count)
    End Sub

    ' Letters in the order box find no order: OK stays off instead of the step failing.
    <Test()> Public Sub LetrasEnElNumeroDeOrdenNoDejanAceptar()
        Opcion("Inicio Operación")
        Teclear(Sub() Pulsar(Campo(Of Control)(Paso(Of ControlPrdNET.frmSelOperario)(), "txtIdOperario")), "1170")
        Pulsar(Paso(Of ControlPrdNET.frmSelOperario)().btnOk)
        Dim centro As ControlPrdNET.frmSelCentro = Paso(Of ControlPrdNET.frmSelCentro)()
        centro.txtIdCentro.Text = "C117PRE"
        Pulsar(centro.btnOk)
        Dim orden As ControlPrdNET.frmSelOrden = Paso(Of ControlPrdNET.frmSelOrden)()
        Dim numero As Control = Campo(Of Control)(orden, "txtNOrden")
        numero.Text = "A1"
        Pantallas.Salir(numero)
        Assert.IsFalse(orden.btnOk.Enabled)
    End Sub

    ' At the end of an operation an order number that matches no started order, typed and sent with
    ' Enter, is not taken: the step stays and the started order stays chosen.
    <Test()> Public Sub UnaOrdenNoIniciadaTecleadaConIntroNoSeAcepta()
        Opcion("Inicio Operación")
        Teclear(Sub() Pulsar(Campo(Of Control)(Paso(Of ControlPrdNET.frmSelOperario)(), "txtIdOperario")), "1170")
        Pulsar(Paso(Of ControlPrdNET.frmSelOperario)().btnOk)
        Dim centro As ControlPrdNET.frmSelCentro = Paso(Of ControlPrdNET.frmSelCentro)()
        centro.txtIdCentro.Text = "C117PRE"
        Pulsar(centro.btnOk)
        Pulsar(Paso(Of ControlPrdNET.frmSelOrden)().btnOk)
        Pulsar(Paso(Of ControlPrdNET.frmSelFecha)().btnOk)
        Pulsar(Paso(Of ControlPrdNET.frmSelHora)().btnOk)

        Opcion("Fin Operación")
        Dim iniciada As ControlPrdNET.frmSelOrdenIniciada = Paso(Of ControlPrdNET.frmSelOrdenIniciada)()
        Dim numero As Control = Campo(Of Control)(iniciada, "txtNOrden")
        numero.Text = "1170999"
        Try
            GetType(Control).GetMethod("OnKeyUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(numero, New Object() {New KeyEventArgs(Keys.Enter)})
        Catch ex As Reflection.TargetInvocationException
            Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
        End Try
        Assert.AreSame(iniciada, Paso(Of ControlPrdNET.frmSelOrdenIniciada)())
        Assert.AreEqual(IDOF, CInt(mForm.dtOFControl.Rows(0)("IDOrden")))
    End Sub

    ' An incident tapped again is deselected: the quantity goes without it.
    <Test()> Public Sub UnaIncidenciaDesmarcadaNoSeGuarda()
        Opcion("Inicio Operación")
        Teclear(Sub() Pulsar(Campo(Of Control)(Paso(Of ControlPrdNET.frmSelOperario)(), "txtIdOperario")), "1170")
        Pulsar(Paso(Of ControlPrdNET.frmSelOperario)().btnOk)
        Dim centro As ControlPrdNET.frmSelCentro = Paso(Of ControlPrdNET.frmSelCentro)()
        centro.txtIdCentro.Text = "C117PRE"
        Pulsar(centro.btnOk)
        Pulsar(Paso(Of ControlPrdNET.frmSelOrden)().btnOk)
        Pulsar(Paso(Of ControlPrdNET.frmSelFecha)().btnOk)
        Dim hora As ControlPrdNET.frmSelHora = Paso(Of ControlPrdNET.frmSelHora)()
        hora.txtHora.Text = "08:00"
        Pulsar(hora.btnOk)

        Opcion("Fin Operación")
        Pulsar(Paso(Of ControlPrdNET.frmSelOrdenIniciada)().btnOk)
        Pulsar(Paso(Of ControlPrdNET.frmSelFecha)().btnOk)
        hora = Paso(Of ControlPrdNET.frmSelHora)()
        hora.txtHora.Text = "10:00"
        Pulsar(hora.btnOk)
        Dim cantidad As ControlPrdNET.frmSelCantidad = Paso(Of ControlPrdNET.frmSelCantidad)()
        Dim averia As ControlPrdNET.Boton = Botones(cantidad).Single(Function(b) CStr(b.Tag) = "AVERIA")
        Pulsar(averia)
        Pulsar(averia)
        Assert.IsFalse(averia.Selected)
        Teclear(Sub() Pulsar(Campo(Of Control)(cantidad, "txtQBuena")), "15")
        Pantallas.Responder(Sub() Pulsar(cantidad.btnOk))
        Assert.AreEqual(String.Empty, mForm.dtOFControl.Rows(0)("IDIncidencia").ToString())
    End Sub

#Region " Ayudas "

    Private Shared Function Campo(Of T)(ByVal form As Object, ByVal nombre As String) As T
        Return Pantallas.Campo(Of T)(form, nombre)
    End Function

    ''' <summary>A tap on a terminal control (its buttons are labels): its Click.</summary>
    Private Shared Sub Pulsar(ByVal c As Control)
        Try
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, New Object() {EventArgs.Empty})
        Catch ex As Reflection.TargetInvocationException
            Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
        End Try
        Application.DoEvents()
    End Sub

    ''' <summary>Runs the tap that opens the keypad and types the code on it.</summary>
    Private Shared Sub Teclear(ByVal accion As System.Action, ByVal codigo As String)
        Pantallas.Responder(accion, Function(f As Form, texto As String)
                                        Dim pad As ControlPrdNET.NumPad = TryCast(f, ControlPrdNET.NumPad)
                                        Assert.IsNotNull(pad, texto)
                                        For Each c As Char In codigo
                                            Pulsar(pad.Controls.OfType(Of System.Windows.Forms.Button)().Single(Function(b) b.Text = c))
                                        Next
                                        Return DialogResult.OK
                                    End Function)
    End Sub

    ''' <summary>The operator's menu (a tap on the operator's button) and one of its options.</summary>
    Private Sub Opcion(ByVal texto As String)
        Pulsar(Campo(Of ControlPrdNET.Boton)(mForm, "btnOperario"))
        Dim menu As Control = Campo(Of Control)(mForm, "pnlMenu")
        Assert.IsTrue(menu.Visible)
        Pulsar(menu.Controls.OfType(Of ControlPrdNET.Boton)().Single(Function(b) b.Caption = texto))
    End Sub

    Private Shared Function Botones(ByVal c As Control) As IEnumerable(Of ControlPrdNET.Boton)
        Dim todos As New List(Of ControlPrdNET.Boton)
        For Each h As Control In c.Controls
            If TypeOf h Is ControlPrdNET.Boton Then todos.Add(DirectCast(h, ControlPrdNET.Boton))
            todos.AddRange(Botones(h))
        Next
        Return todos
    End Function

    ''' <summary>The step the terminal shows now.</summary>
    Private Function Paso(Of T As Form)() As T
        Application.DoEvents()
        Dim f As T = mForm.MdiChildren.OfType(Of T)().LastOrDefault(Function(x) x.Visible)
        Assert.IsNotNull(f, GetType(T).Name & " no está a la vista")
        ' Mono activates an MDI child before its Load; the steps read their data on Activated, after
        ' Load as on Windows: the step gets the focus once more.
        GetType(Form).GetMethod("OnActivated", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, New Object() {EventArgs.Empty})
        Application.DoEvents()
        Return f
    End Function

    Private Shared Function Fichero() As DataTable
        Dim ds As New DataSet
        ds.ReadXml(New ControlPrdNET.General().FilePath())
        Return ds.Tables(0)
    End Function

    Private Shared Sub BorrarFichero()
        Dim ruta As String = AppDomain.CurrentDomain.BaseDirectory & "Fichaje.rcs"
        If IO.File.Exists(ruta) Then IO.File.Delete(ruta)
    End Sub

#End Region

End Class
