' 054 RH: the sick leaves' screen (RHOPEIT) and the employees' evaluation (MNTOEVALUACIONES) opened on
' a record as a user does: the leave's calendar of notices, the warning on closing a leave whose
' substitute is himself substituted, and the evaluation's tabs of the company's groupings.
<TestFixture()> Public Class RHBajasEvaluacionPantallasTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub CerrarSesion()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Pantallas.Cerrar()
    End Sub

    Private Shared Function AbrirEn(ByVal [alias] As String, ByVal clave As Object) As SimpleMnto
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir([alias]), SimpleMnto)
        Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {clave}))
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>The leave's calendar shows its notices (vMntoRHCalendarioPartes).</summary>
    <Test()> Public Sub LaITMuestraSusPartesEnElCalendario()
        Dim op As String = Trabajador()
        Contrato(op, #1/8/2024#)
        Dim it As Integer = Baja(op, #4/2/2024#)
        Dim form As SimpleMnto = AbrirEn("RHOPEIT", it)
        Assert.AreEqual(it, form.CurrentRow("IDOperarioIT"))
        Dim calendario As DataTable = DirectCast(Pantallas.Campo(Of Object)(form, "CldPartes").dsCalendar, DataTable)
        Assert.AreEqual(1, calendario.Rows.Count)
        Assert.AreEqual("BAJA", calendario.Rows(0)("IDTipoParte"))
        Assert.AreEqual(#4/2/2024#, calendario.Rows(0)("FechaParte"))
    End Sub

    ''' <summary>
    ''' Closing the leave (its return notice) of an employee whose substitute is on leave himself, with
    ''' a substitute of his own, warns that both substitutes' contracts are to end
    ''' (vRHGetOperariosSustitutosDelSustitutoIT).
    ''' </summary>
    <Test()> Public Sub AlCerrarLaITAvisaDeLosSustitutosDelSustituto()
        Dim op As String = Trabajador(), sustituto As String = Trabajador(), segundo As String = Trabajador()
        Contrato(op, #1/8/2024#)
        Dim it As Integer = Baja(op, #4/2/2024#)
        Contrato(sustituto, #4/3/2024#, "Sustitucion", True, "IDSustitucion", "IT", "IDOperarioSustituye", op)
        Baja(sustituto, #4/10/2024#)
        Contrato(segundo, #4/11/2024#, "Sustitucion", True, "IDSustitucion", "IT", "IDOperarioSustituye", sustituto)
        Assert.AreEqual(sustituto, New RHOperarioIT().SelOnPrimaryKey(it).Rows(0)("IDOperarioSustituto"))

        Dim form As SimpleMnto = AbrirEn("RHOPEIT", it)
        Ayudas.Valor(form, "cbxFechaFin", #4/20/2024#)
        Pantallas.Salir(Pantallas.Control(Of System.Windows.Forms.Control)(form, "cbxFechaFin"))
        Ayudas.Valor(form, "cmbIdTipoParte", "ALTA")
        Pantallas.Salir(Pantallas.Control(Of System.Windows.Forms.Control)(form, "cmbIdTipoParte"))
        Dim textos As List(Of String) = Pantallas.Responder(Sub() Pantallas.Comando(form, "Ok"))

        Dim aviso As String = textos.FirstOrDefault(Function(t) t IsNot Nothing AndAlso t.Contains("Al cerrar la IT"))
        Assert.IsNotNull(aviso, String.Join(" | ", textos))
        StringAssert.Contains("los Contratos de los Operarios sustitutos siguientes", aviso)
        StringAssert.Contains(sustituto & " - ", aviso)
        StringAssert.Contains(segundo & " - ", aviso)
        Assert.IsFalse(CBool(New RHOperarioIT().SelOnPrimaryKey(it).Rows(0)("Abierta")))
    End Sub

    ''' <summary>
    ''' Ending a leave of absence with the return to the company, where its substitute is on sick leave
    ''' with a substitute of his own, warns that both substitutes' contracts are to end
    ''' (vRHGetOperariosSustitutosDelSustitutoExcedencia).
    ''' </summary>
    <Test()> Public Sub AlVolverDeLaExcedenciaAvisaDeLosSustitutosDelSustituto()
        Dim op As String = Trabajador(), sustituto As String = Trabajador(), segundo As String = Trabajador()
        Dim c As Integer = Contrato(op, #1/8/2024#)
        Modificar(New RHOperarioContrato(), c, "IDEstado", "EXC", "FechaBaja", #5/31/2024#, "IDTipoBaja", "EXC", "IDCausaBaja", "EXCV")
        Dim info As RHOperarioExcedencia.ADDExcedenciaInfo = Tarea(Of RHOperarioExcedencia.ADDExcedenciaInfo, RHOperarioExcedencia.ADDExcedenciaInfo)( _
            AddressOf RHOperarioExcedencia.ADDExcedencia, New RHOperarioExcedencia.ADDExcedenciaInfo(op, #6/1/2024#, "VOL"))
        Contrato(sustituto, #6/1/2024#, "Sustitucion", True, "IDSustitucion", "EXC", "IDOperarioSustituye", op)
        Baja(sustituto, #7/1/2024#)
        Contrato(segundo, #7/2/2024#, "Sustitucion", True, "IDSustitucion", "IT", "IDOperarioSustituye", sustituto)
        Assert.AreEqual(sustituto, New RHOperarioExcedencia().SelOnPrimaryKey(info.IDOpExcedencia).Rows(0)("IDOperarioSustituto"))

        Dim form As SimpleMnto = AbrirEn("RHEXCEDENCIA", info.IDOpExcedencia)
        Dim textos As List(Of String) = Pantallas.Responder(Sub()
                                                                Dim fin As System.Windows.Forms.Control = Pantallas.Control(Of System.Windows.Forms.Control)(form, "cbxFechaFinReal")
                                                                ' The date typed in the box, left (the question of the return), then in the record.
                                                                CallByName(fin, "BindableValue", CallType.Let, #11/30/2024#)
                                                                Pantallas.Salir(fin)
                                                                form.CurrentRow("FechaFinReal") = #11/30/2024#
                                                                Pantallas.Comando(form, "Ok")
                                                            End Sub, DialogResult.Yes)

        Dim aviso As String = textos.FirstOrDefault(Function(t) t IsNot Nothing AndAlso t.Contains("Al cerrar la Excedencia"))
        Assert.IsNotNull(aviso, String.Join(" | ", textos))
        StringAssert.Contains("los Contratos de los Operarios sustitutos siguientes", aviso)
        StringAssert.Contains(sustituto & " - ", aviso)
        StringAssert.Contains(segundo & " - ", aviso)
        Assert.AreEqual("ALTA", FilaContrato(c)("IDEstado"), "back in the company")
    End Sub

    ''' <summary>An employee's evaluation shows a tab for each grouping of the company (vRHEvalAgrup) with its values.</summary>
    <Test()> Public Sub LaEvaluacionTieneUnaPestañaPorAgrupacionDeLaEmpresa()
        Dim agrup As String = NuevoCodigo("G", 4), tipo As String = NuevoCodigo("TF"), factor As String = NuevoCodigo("F")
        Dim empresa As String = NuevoCodigo("EM")
        Insertar(New RHEmpresa(), "IDEmpresa", empresa, "DescEmpresa", "Empresa " & empresa)
        Guardar(New RHEvalAgrup(), "IDEvalAgrup", agrup, "DescEvalAgrup", "Competencias", "Orden", 1, "MostrarMarca", True)
        Guardar(New RHEvalTipoFactor(), "IDTipoFactor", tipo, "IDEvalAgrup", agrup, "DescTipoFactor", "Técnicos", "Orden", 1)
        Guardar(New RHEvalFactor(), "IDFactor", factor, "IDTipoFactor", tipo, "DescFactor", "Calidad", "Orden", 1)
        Guardar(New RHEvalValor(), "IDFactor", factor, "DescValor", "Bajo", "Orden", 1, "Factor", 1)
        Guardar(New RHEvalAgrupEmpresa(), "IDEmpresa", empresa, "IDEvalAgrup", agrup, "Orden", 1)
        Dim op As String = Trabajador()
        Tarea(Of RHEvalOperario.dataNuevaEvaluacion)(AddressOf RHEvalOperario.NuevaEvaluacion, New RHEvalOperario.dataNuevaEvaluacion(op, empresa, Seccion))
        Dim id As Object = New RHEvalOperario().Filter(New StringFilterItem("IDOperario", op)).Rows(0)("IDEvaluacion")

        Dim form As SimpleMnto = AbrirEn("MNTOEVALUACIONES", id)
        Dim pestañas As Janus.Windows.UI.Tab.UITab = Pantallas.Campo(Of Janus.Windows.UI.Tab.UITab)(form, "TabAgrup")
        CollectionAssert.AreEqual(New String() {"Competencias", "Objetivos Evaluación", "Resultado Evaluación"},
                                  pestañas.TabPages.Cast(Of Janus.Windows.UI.Tab.UITabPage)().Select(Function(p) p.Text).ToArray())
        Dim grid As Object = Pantallas.Campo(Of Object)(form, "Grid")
        CollectionAssert.AreEqual(New String() {"Bajo"}, Pantallas.Columna(DirectCast(grid, Janus.Windows.GridEX.GridEX), "DescValor").ToArray())
        Assert.IsTrue(grid.Columns("Marca").Visible, "the grouping's MostrarMarca")
    End Sub

    ''' <summary>
    ''' The risk valuation saves without an error while it has no consequence levels yet (its first
    ''' setting up), and is shown again with nothing pending: its Requery stays on.
    ''' </summary>
    <Test()> Public Sub LaValoracionDeRiesgosSinConsecuenciasSeGuarda()
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("MNTOVALORACIONEVALUACIONRIEGOS"), SimpleMnto)
        Pantallas.SinMensajes(Sub() form.UpdateData())
        Assert.AreEqual(Janus.Windows.UI.InheritableBoolean.True, form.Requery.Enabled)
    End Sub

End Class
