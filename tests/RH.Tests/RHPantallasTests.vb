' 054 RH (and 021's dedication screen and clock terminals): every human resources screen opens from
' its menu item (Recursos humanos) through the
' Shell's session, as the class its program row names, and closes; a dialog it shows on opening is
' only the screen's own request for a filter it needs.
<TestFixture()> Public Class RHPantallasTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub CerrarSesion()
        ShellSession.Close()
    End Sub

    <TestCase("MNTORANGOSEDAD", "MntoRangosEdad")>
    <TestCase("CICONSULTAEVALUACIONES", "CIConsultaEvaluaciones")>
    <TestCase("CIPROPUESTASEVALUACIONES", "CIPropuestasEvaluaciones")>
    <TestCase("MNTOEVALAGRUP", "MntoEvalAgrup")>
    <TestCase("MNTOEVALAGRUPEMPRESA", "MntoEvalAgrupEmpresa")>
    <TestCase("MNTOEVALOFICIOEMPRESA", "MntoEvalOficioEmpresa")>
    <TestCase("RHEVALUACIONRIESGOOFICIO", "MntoEvaluacionRiesgosOficio")>
    <TestCase("MNTOEVALUACIONES", "MntoEvaluaciones")>
    <TestCase("MNTOOBJETIVOS", "MntoObjetivos")>
    <TestCase("MNTOVALORACIONEVALUACIONRIEGOS", "MntoValoracionEvaluacionRiegos")>
    <TestCase("CIACCIONESFORMATIVAS", "CIAccionesFormativas")>
    <TestCase("CIRESUMENACCIONESFORMATIVAS", "CIResumenAccionesFormativas")>
    <TestCase("RHACCIONFORMATIVA", "MntoAccionFormativa")>
    <TestCase("MNTOAGRUPACIONTRIPARTITA", "MntoAgrupacionTripartita")>
    <TestCase("MNTOAPTITUD", "MntoAptitud")>
    <TestCase("MNTOGRUPOFORMACION", "MntoGrupoFormacion")>
    <TestCase("MNTOMODALIDADFORMACION", "MntoModalidadFormacion")>
    <TestCase("MNTONIVELFORMACION", "MntoNivelFormacion")>
    <TestCase("MNTORIESGOACCIONCORRECTORA", "MntoRiesgoAccionCorrectora")>
    <TestCase("RHGRAFORGANI", "GrafOrganigrama")>
    <TestCase("MNTOEMPRESASECCION", "MntoEmpresaSeccion")>
    <TestCase("RHORGANIGRAMA", "MntoOrganigrama")>
    <TestCase("RHOFICIO", "MntoRHOficio")>
    <TestCase("CIALTASBAJASMENSUALES", "CIAltasBajasMensuales")>
    <TestCase("RHCALOPERARIO", "CICalendarioAno")>
    <TestCase("CICALENDARIODIA", "CICalendarioDia")>
    <TestCase("CICALENDARIOMES", "CICalendarioMes")>
    <TestCase("CICONTRATOSSUBVENCION", "CIContratosSubvencion")>
    <TestCase("CICUADROTRIPARTITO", "CICuadroTripartito")>
    <TestCase("CIFINALIZACIONPERIODOPRUEBA", "CIFinalizacionPeriodoPrueba")>
    <TestCase("CIGESTIONVACACIONES", "CIGestionVacaciones")>
    <TestCase("CIOPERARIOPERMISOS", "CIOperarioPermisos")>
    <TestCase("CIOPERARIOSDEBAJA", "CIOperariosDeBaja")>
    <TestCase("CIPERMISOSSOLAPASOP", "CIPermisosSolapasOp")>
    <TestCase("CISUSTITUCIONESIT", "CISustitucionesIT")>
    <TestCase("CITRABAJADORESPORCENTRO", "CITrabajadoresPorCentro")>
    <TestCase("CITRABAJADORESSINVACUNA", "CITrabajadoresSinVacuna")>
    <TestCase("RHCALENDAREF", "MntoCalendarioReferencia")>
    <TestCase("MNTOCALENDARIOREFERENCIAANO", "MntoCalendarioReferenciaAno")>
    <TestCase("MNTOCALENDARIOS", "MntoCalendarios")>
    <TestCase("MNTOCOLECTIVO", "MntoColectivo")>
    <TestCase("MNTOCONTRATOINEM", "MntoContratoInem")>
    <TestCase("MNTOCONTRATOSS", "MntoContratoSS")>
    <TestCase("MNTOESTADOCIVIL", "MntoEstadoCivil")>
    <TestCase("RHEXCEDENCIA", "MntoExcedencia")>
    <TestCase("RHOPER", "MntoFichaTrabajador")>
    <TestCase("MNTOIDIOMATITULO", "MntoIdiomaTitulo")>
    <TestCase("MNTONIVELACADEMICO", "MntoNivelAcademico")>
    <TestCase("MNTOSANCIONES", "MntoSanciones")>
    <TestCase("MNTOSITUACIONDETALLE", "MntoSituacionDetalle")>
    <TestCase("MNTOSUBVENCION", "MntoSubvencion")>
    <TestCase("MNTOSUSTITUCION", "MntoSustitucion")>
    <TestCase("CIMAPADERIESGOS", "CIMapaDeRiesgos")>
    <TestCase("CIRIESGOSOFICIO", "CIRiesgosOficio")>
    <TestCase("MNTOFUENTESRIESGOS", "MntoFuentesRiesgos")>
    <TestCase("MNTOPLANTILLASRIESGO", "MntoPlantillasRiesgo")>
    <TestCase("MNTORESPONSABLE", "MntoResponsable")>
    <TestCase("CIALTASBAJASSERVICIOMEDICO", "CIAltasBajasServicioMedico")>
    <TestCase("CIBAJASIT", "CIBajasIT")>
    <TestCase("CIITMENSUAL", "CIITMensual")>
    <TestCase("CIMNTOPARTES", "CIMntoPartes")>
    <TestCase("CIPARTESPENDIENTES", "CIPartesPendientes")>
    <TestCase("CIRECONOCIMIENTOSMEDICOS", "CIReconocimientosMedicos")>
    <TestCase("CIVACUNACIONESPENDIENTES", "CIVacunacionesPendientes")>
    <TestCase("RHFICHAMEDICA", "MntoFichaMedica")>
    <TestCase("RHOPEIT", "MntoIT")>
    <TestCase("MNTOMAESTROSPARTESACCIDENTE", "MntoMaestrosPartesAccidente")>
    <TestCase("MNTOPATOLOGIA", "MntoPatologia")>
    <TestCase("MNTORHPRUEBA", "MntoRHPrueba")>
    <TestCase("MNTOTIPOVACUNA", "MntoTipoVacuna")>
    <TestCase("CIDEDICACION", "CIDedicacion")>
    <TestCase("MNTOCONTROLPRES", "MntoControlPresencia")>
    <TestCase("MNTOCONTROLPRESPIN", "MntoControlPresenciaPIN")>
    <TestCase("MNTOCONTROLPRESSEN", "MntoControlPresenciaSencillo")>
    Public Sub CadaPantallaSeAbreDesdeSuMenu(ByVal [alias] As String, ByVal clase As String)
        Dim form As Form = Nothing
        Dim dialogos As New List(Of String)
        Try
            Responder(Sub() form = ShellSession.OpenProgram([alias]), Function(f As Form)
                                                                          dialogos.Add(Texto(f))
                                                                          Return DialogResult.OK
                                                                      End Function)
            ' A consultation that runs its query on opening tells which filter it needs (the screen's own
            ' message); any other dialog is an error.
            Dim errores As List(Of String) = dialogos.Where(Function(t) t.IndexOf("obligatori", StringComparison.OrdinalIgnoreCase) < 0 AndAlso t.IndexOf("necesario filtrar", StringComparison.OrdinalIgnoreCase) < 0).ToList()
            Assert.IsEmpty(errores, String.Join(" | ", errores))
            Assert.IsNotNull(form)
            Assert.AreEqual(clase, form.GetType().Name)
            Assert.IsTrue(form.Visible)
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

End Class
