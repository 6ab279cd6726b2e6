' 173 BradeTo.D2.Depuracion.Controles: the rules debugging control (usrDepuracion) on a form, over a
' questionnaire whose values and rule sets are registered with the rules manager.
<TestFixture()> Public Class DepuracionControlesTests

    <Test()> Public Sub LasIncumplidasSeSeparanEnObligatoriasYRecomendadas()
        Dim id As New BradeTo.D2.Depuracion.Interfaz.InfoCuest With {.ID_INST_CUEST = 173D, .COD_EJERCICIO_METADATOS = 2024, .COD_TRIMESTRE = 1}
        Dim fv As New Galvelor.ETramit.FormulValor(New Galvelor.ETramit.IdFormul("M303"))
        fv.AgregarCamp(New Galvelor.ETramit.ValorCamp("C01", "Base", Galvelor.ETramit.EVCTipus.Numero, 2, False))
        fv.AgregarCamp(New Galvelor.ETramit.ValorCamp("C02", "Cuota", Galvelor.ETramit.EVCTipus.Numero, 2, False))
        fv.GetCamp("C01").Valor = 100D
        fv.GetCamp("C02").Valor = 20D
        Dim formul As New Galvelor.ETramit.AdhForm.Formul
        formul.AgregarFormulValor(fv)
        BradeTo.D2.Depuracion.Formularios.GestorVisualizacion.singletonGestorVisualizacion.Instancia.RegistrarFormul(id, formul)
        Dim gestor = BradeTo.D2.Depuracion.Formularios.GestorDepuracion.singletonGestorDepuracion.Instancia
        gestor.RegistrarCuestionario(id, fv)
        gestor.AgregarConjunto(id, Conjunto(1D, "V1", True, {"R1", "Cuota al 21%", "C02 = C01 * 0.21"}, {"R2", "Base positiva", "C01 > 0"}))
        gestor.AgregarConjunto(id, Conjunto(2D, "V2", False, {"R3", "Cuota mayor de 50", "C02 > 50"}))

        Using f As New Form, ctl As New BradeTo.D2.Depuracion.Controles.usrDepuracion
            f.Controls.Add(ctl)
            ctl.MostrarDepuracion = True
            ctl.InicializarDepuracion(id, True, New BradeTo.D2.Depuracion.Controles.clsConfiguracionAgregados, Nothing)

            Assert.IsFalse(ctl.CumpleObligatorias())
            CollectionAssert.AreEqual({"R1 # Cuota al 21%"}, ctl.ObligatoriasIncumplidas())
            CollectionAssert.AreEqual({"R3 # Cuota mayor de 50"}, ctl.RecomendadasIncumplidas())

            fv.GetCamp("C02").Valor = 21D
            Assert.IsTrue(ctl.CumpleObligatorias())
        End Using
    End Sub

    ' The results panel shows one tab per rule set as soon as the control is initialised.
    <Test()> Public Sub AlIniciarseMuestraUnaPestanaPorConjunto()
        Using f As New Form, ctl As New BradeTo.D2.Depuracion.Controles.usrDepuracion
            f.Controls.Add(ctl)
            ctl.MostrarDepuracion = True
            ctl.InicializarDepuracion(Cuestionario(1731D), True, New BradeTo.D2.Depuracion.Controles.clsConfiguracionAgregados, Nothing)
            Dim tabs As TabControl = CType(ctl.Controls.Find("tabCtl", True)(0), TabControl)
            Assert.AreEqual(2, tabs.TabPages.Count)
        End Using
    End Sub

    ' A field written and left when no one subscribed to field changes is kept.
    <Test()> Public Sub UnCampoSinSuscriptorSeGuarda()
        Using f As New Form, ctl As New BradeTo.D2.Depuracion.Controles.usrDepuracion
            f.Controls.Add(ctl)
            ctl.MostrarDepuracion = True
            ctl.InicializarDepuracion(Cuestionario(1732D), True, New BradeTo.D2.Depuracion.Controles.clsConfiguracionAgregados, Nothing)
            ctl.NetTramitNet.SituarCampo(New Galvelor.ETramit.IdFormul("M303"), "C01")
            Assert.IsTrue(ctl.NetTramitNet.EscribirCampoActivo("150"))
            Assert.IsTrue(ctl.GuardaValorCampoActivo(True))
        End Using
    End Sub

    ''' <summary>The questionnaire M303 (C01 100, C02 20) with the mandatory set V1 (R1 fails) and the set V2.</summary>
    Private Shared Function Cuestionario(ByVal idInst As Decimal) As BradeTo.D2.Depuracion.Interfaz.InfoCuest
        Dim id As New BradeTo.D2.Depuracion.Interfaz.InfoCuest With {.ID_INST_CUEST = idInst, .COD_EJERCICIO_METADATOS = 2024, .COD_TRIMESTRE = 1}
        Dim fv As New Galvelor.ETramit.FormulValor(New Galvelor.ETramit.IdFormul("M303"))
        fv.AgregarCamp(New Galvelor.ETramit.ValorCamp("C01", "Base", Galvelor.ETramit.EVCTipus.Numero, 2, False))
        fv.AgregarCamp(New Galvelor.ETramit.ValorCamp("C02", "Cuota", Galvelor.ETramit.EVCTipus.Numero, 2, False))
        fv.GetCamp("C01").Valor = 100D
        fv.GetCamp("C02").Valor = 20D
        Dim formul As New Galvelor.ETramit.AdhForm.Formul
        formul.AgregarFormulValor(fv)
        BradeTo.D2.Depuracion.Formularios.GestorVisualizacion.singletonGestorVisualizacion.Instancia.RegistrarFormul(id, formul)
        Dim gestor = BradeTo.D2.Depuracion.Formularios.GestorDepuracion.singletonGestorDepuracion.Instancia
        gestor.RegistrarCuestionario(id, fv)
        gestor.AgregarConjunto(id, Conjunto(1D, "V1", True, {"R1", "Cuota al 21%", "C02 = C01 * 0.21"}, {"R2", "Base positiva", "C01 > 0"}))
        gestor.AgregarConjunto(id, Conjunto(2D, "V2", False, {"R3", "Cuota mayor de 50", "C02 > 50"}))
        Return id
    End Function

    Private Shared Function Conjunto(ByVal idConjunto As Decimal, ByVal codigo As String, ByVal obligatorio As Boolean, ParamArray reglas As String()()) As BradeTo.D2.Depuracion.Formularios.ReglasFormulas.ConjuntoReglas
        Dim cj As New BradeTo.D2.Depuracion.Formularios.ReglasFormulas.ConjuntoReglas
        cj.datos.idConjunto = idConjunto
        cj.datos.sCodigoConjunto = codigo
        cj.datos.bObligatorio = obligatorio
        For Each r As String() In reglas
            Dim regla As New BradeTo.D2.Depuracion.Formularios.ReglasFormulas.ReglaRelacion
            regla.datos.sCodigoReglaRel = r(0)
            regla.datos.sDescripcion = r(1)
            regla.datos.sExpresion = r(2)
            cj.Reglas.Add(regla)
        Next
        Return cj
    End Function

End Class
