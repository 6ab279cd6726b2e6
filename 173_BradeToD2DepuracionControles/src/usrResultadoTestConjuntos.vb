' A user control that runs the questionnaire's validation sets through the GestorDepuracion
' singleton and shows each set's result in its own tab. InicializarResultadoTest stores the
' instance, edit flag, configuration and optional callback, and tears down the old tabs.
' EjecutarTestConjuntos saves the active field, passes the rules, then refreshes in a fixed order.
' RefrescarResultadoTest loads the result dataset into _dsResultadoTest, builds tabs only while
' the tab control is empty, and names them. RefrescarControlesDetalleResultados then feeds that
' dataset to each child and appends its failed count. Child controls raise
' RefrescarResultadoTestEv to repeat the two refresh steps.
Imports System.Type
Imports Galvelor.ETramit.NetTramitNet
Imports Galvelor.EDN.Controles.GestorMensajes
Imports BradeTo.D2.Depuracion.Interfaz
Imports BradeTo.D2.Depuracion.Formularios

Friend NotInheritable Class usrResultadoTestConjuntos

  ''' <summary>
  ''' Tab names mark the tabs this control created, so the refresh loop can recognise them among any
  ''' other pages.
  ''' </summary>
  Const ccNOMBRETABREGLAS = "tbReglas"
  Const ccNOMBRETABRELACIONES = "tbRelaciones"

#Region " Campos Privados "
  ''' <summary>
  ''' CambioTrimestre changes COD_TRIMESTRE on this object in place, so every later test uses the
  ''' new quarter.
  ''' </summary>
  Private _idInstCuest As InfoCuest
  Private _netTramitNet As Galvelor.ETramit.NetTramitNet.NetTramitNet
  ''' <summary>
  ''' Written only by RefrescarResultadoTest and read by RefrescarControlesDetalleResultados, so the
  ''' first must run before the second.
  ''' </summary>
  Private _dsResultadoTest As DataSetsCDRom.Depuracion.DSTResultadoTest
  Private _conjuntosTest As New List(Of String)
  Private _modificable As Boolean
  Private _configuracion As clsConfiguracionDepuracion
  ''' <summary>
  ''' When set, the run button invokes this delegate instead of running the local test.
  ''' </summary>
  Private metodoEjectuaTest As EjecutarElTest
#End Region 'Campos privados

  Public Sub New()
    MyBase.New()

    'El Diseñador de Windows Forms requiere esta llamada.
    InitializeComponent()
    Me.btnDetalleValidacion.Imagen = My.Resources.DetalleRegla.ToBitmap()
    Me.btnEjecutarTest.Imagen = My.Resources.EjecutarTest.ToBitmap()

  End Sub

  Public Property netTramit() As Galvelor.ETramit.NetTramitNet.NetTramitNet
    Get
      Return _netTramitNet
    End Get
    Set(ByVal Value As Galvelor.ETramit.NetTramitNet.NetTramitNet)
      _netTramitNet = Value
    End Set
  End Property

  ''' <summary>
  ''' Must run before the test or refresh methods, since they dereference _idInstCuest and
  ''' _configuracion.
  ''' </summary>
  Public Sub InicializarResultadoTest(ByVal idInstCuest As InfoCuest, ByVal modificable As Boolean, ByVal configuracion As clsConfiguracionDepuracion, ByVal pasarReglas As Boolean, ByVal metodoEjecutaTest As EjecutarElTest)
    _idInstCuest = idInstCuest
    _modificable = modificable
    _configuracion = configuracion
    Me.metodoEjectuaTest = metodoEjecutaTest
    Me.btnEjecutarTest.Enabled = _modificable
    Me.btnDetalleValidacion.Enabled = _modificable
    ' Walks backwards and detaches each child's refresh handler before disposing its page, so a
    ' disposed child no longer calls back here; the Clear that follows leaves the control empty,
    ' which lets the next refresh rebuild the tabs.
    For iPagina As Integer = Me.tabCtl.TabPages.Count - 1 To 0 Step -1
      Dim tpAnterior As TabPage = Me.tabCtl.TabPages(iPagina)
      For Each oControl As Control In tpAnterior.Controls
        If TypeOf oControl Is usrResultadoTestReglas Then
          RemoveHandler CType(oControl, usrResultadoTestReglas).RefrescarResultadoTestEv, AddressOf Me.RefrescarResultadoTestEvento
        End If
      Next
      tpAnterior.Dispose()
    Next
    Me.tabCtl.TabPages.Clear()
    ' With pasarReglas False the control stays without tabs until a test is run.
    If pasarReglas Then
      EjecutarTestConjuntos()
    End If
  End Sub

  Public Sub CambioTrimestre(ByVal numTrimestre As Integer)
    ' Reruns only when the quarter actually changes: with quarter 2 stored, passing 2 does nothing
    ' and passing 3 stores 3 and reruns.
    If numTrimestre <> _idInstCuest.COD_TRIMESTRE Then
      _idInstCuest.COD_TRIMESTRE = numTrimestre
      EjecutarTestConjuntos()
    End If
  End Sub

  Public Sub EjecutarTestConjuntos()
    ' Saves the field being edited first, so the rules evaluate its latest value.
    If Not IsNothing(netTramit) Then
      netTramit.GuardaValorCampoActivo(True)
    End If
    'NOTA: en lugar de pasar el netTramit como referencia, si se considera necesario, podemos proporcionar el objeto que haga las sustituciones

    Dim bRecursivo As Boolean = False
    Dim aIdConjuntos As List(Of String) = Nothing
    BradeTo.D2.Depuracion.Formularios.GestorDepuracion.singletonGestorDepuracion.Instancia.PasarReglasCuestionario(_idInstCuest, True, aIdConjuntos, bRecursivo)
    ' Order matters: the first call reloads _dsResultadoTest and titles the tabs, and the second
    ' pushes that dataset into the child grids.
    RefrescarResultadoTest()
    RefrescarControlesDetalleResultados()
  End Sub

  ''' <summary>
  ''' Reruns the test, then returns False at the first mandatory set with failed rules. Example: a
  ''' mandatory set with 0 failures and an optional set with 5 gives True. An empty set table also
  ''' gives True.
  ''' </summary>
  Public Function CumpleObligatorias() As Boolean
    EjecutarTestConjuntos()
    Dim odsResultado As DataSetsCDRom.Depuracion.DSTResultadoTest = GestorDepuracion.singletonGestorDepuracion.Instancia.DameResultadosTest(_idInstCuest, _modificable, _conjuntosTest)
    For Each oGTC_TP_RESULTADO_CONJUNTOSRow As DataSetsCDRom.Depuracion.DSTResultadoTest.GTC_TP_RESULTADO_CONJUNTOSRow In odsResultado.GTC_TP_RESULTADO_CONJUNTOS
      If Convert.ToBoolean(oGTC_TP_RESULTADO_CONJUNTOSRow.ES_OBLIGATORIO) Then
        If oGTC_TP_RESULTADO_CONJUNTOSRow.REGLAS_INCUMPLIDAS > 0 Then
          Return False
        End If
      End If
    Next
    Return True
  End Function

  ''' <summary>
  ''' Reruns the test and gathers "code # description" for each rule row with result 1 in mandatory
  ''' sets that report failures.
  ''' </summary>
  Public Function ObligatoriasIncumplidas() As List(Of String)
    Dim listaErrores As New List(Of String)
    EjecutarTestConjuntos()
    Dim odsResultado As DataSetsCDRom.Depuracion.DSTResultadoTest = GestorDepuracion.singletonGestorDepuracion.Instancia.DameResultadosTest(_idInstCuest, _modificable, _conjuntosTest)
    For Each oGTC_TP_RESULTADO_CONJUNTOSRow As DataSetsCDRom.Depuracion.DSTResultadoTest.GTC_TP_RESULTADO_CONJUNTOSRow In odsResultado.GTC_TP_RESULTADO_CONJUNTOS
      If Convert.ToBoolean(oGTC_TP_RESULTADO_CONJUNTOSRow.ES_OBLIGATORIO) Then
        If oGTC_TP_RESULTADO_CONJUNTOSRow.REGLAS_INCUMPLIDAS > 0 Then
          For Each oRow As DataSetsCDRom.Depuracion.DSTResultadoTest.GTC_TP_RESULTADO_REGRELSRow In oGTC_TP_RESULTADO_CONJUNTOSRow.GetGTC_TP_RESULTADO_REGRELSRows()
            If oRow.COD_RESULTADO_TEST = 1 Then
              listaErrores.Add(oRow.COD_REGLARELACION & " # " & oRow.DESC_REGLARELACION)
            End If
          Next
        End If
      End If
    Next
    Return listaErrores
  End Function

  ''' <summary>
  ''' Same walk as ObligatoriasIncumplidas but over non-mandatory sets.
  ''' </summary>
  Public Function RecomendadasIncumplidas() As List(Of String)
    Dim listaErrores As New List(Of String)
    EjecutarTestConjuntos()
    Dim odsResultado As DataSetsCDRom.Depuracion.DSTResultadoTest = GestorDepuracion.singletonGestorDepuracion.Instancia.DameResultadosTest(_idInstCuest, _modificable, _conjuntosTest)
    For Each oGTC_TP_RESULTADO_CONJUNTOSRow As DataSetsCDRom.Depuracion.DSTResultadoTest.GTC_TP_RESULTADO_CONJUNTOSRow In odsResultado.GTC_TP_RESULTADO_CONJUNTOS
      If Not Convert.ToBoolean(oGTC_TP_RESULTADO_CONJUNTOSRow.ES_OBLIGATORIO) Then
        If oGTC_TP_RESULTADO_CONJUNTOSRow.REGLAS_INCUMPLIDAS > 0 Then
          For Each oRow As DataSetsCDRom.Depuracion.DSTResultadoTest.GTC_TP_RESULTADO_REGRELSRow In oGTC_TP_RESULTADO_CONJUNTOSRow.GetGTC_TP_RESULTADO_REGRELSRows()
            If oRow.COD_RESULTADO_TEST = 1 Then
              listaErrores.Add(oRow.COD_REGLARELACION & " # " & oRow.DESC_REGLARELACION)
            End If
          Next
        End If
      End If
    Next
    Return listaErrores
  End Function

  Private Sub RefrescarResultadoTest()

    'Nos quedamos con los datos del test
    _dsResultadoTest = GestorDepuracion.singletonGestorDepuracion.Instancia.DameResultadosTest(_idInstCuest, _modificable, _conjuntosTest)

    Dim diccReglasSeleccionadas As New Dictionary(Of Decimal, Integer)
    Dim diccReglasDeseleccionadas As New Dictionary(Of Decimal, Integer)
    Dim diccConjuntos As New Dictionary(Of Decimal, String)

    Dim sSort As String
    Dim drConjuntos As DataRow()

    If Not IsNothing(_dsResultadoTest.GTC_TP_RESULTADO_CONJUNTOS) Then
      'Ordenanos los conjuntos primero las validaciones 

      sSort = _dsResultadoTest.GTC_TP_RESULTADO_CONJUNTOS.ES_DE_REGLASColumn.ColumnName & " DESC, "
      sSort &= _dsResultadoTest.GTC_TP_RESULTADO_CONJUNTOS.ORDENColumn.ColumnName
      drConjuntos = _dsResultadoTest.GTC_TP_RESULTADO_CONJUNTOS.Select("", sSort)

      If Not IsNothing(drConjuntos) AndAlso drConjuntos.Length > 0 Then
        ' Evaluated once per refresh: tabs are created only when none exist, so later refreshes
        ' just retitle existing tabs, and a set that starts meeting its condition gets no tab
        ' until the control is reinitialised.
        Dim bPrimerConjunto As Boolean = (tabCtl.TabPages.Count = 0)
        For Each oGTC_TP_RESULTADO_CONJUNTOSRow As DataSetsCDRom.Depuracion.DSTResultadoTest.GTC_TP_RESULTADO_CONJUNTOSRow In drConjuntos
          Dim cumpleCond As Boolean = GestorDepuracion.singletonGestorDepuracion.Instancia.ConjuntoCumpleCondicion(_idInstCuest, oGTC_TP_RESULTADO_CONJUNTOSRow.COD_CONJUNTO, Convert.ToBoolean(oGTC_TP_RESULTADO_CONJUNTOSRow.ES_DE_REGLAS))
          Dim sn As Boolean = Convert.ToBoolean(oGTC_TP_RESULTADO_CONJUNTOSRow.ES_DE_REGLAS)
          ' A tab is created when the set's condition holds on the first build, and either the set
          ' is a relation set or the configuration allows showing rule sets.
          If cumpleCond AndAlso bPrimerConjunto AndAlso (Not sn OrElse (sn AndAlso _configuracion.mostrarConjuntosReglas)) Then
            Dim tpUnica As TabPage = New TabPage()
            If sn Then
              tpUnica.Name = ccNOMBRETABREGLAS
            Else
              tpUnica.Name = ccNOMBRETABRELACIONES
            End If

            ' The tab's Tag carries the set id so the retitling loop below can match the tab to
            ' its set.
            tpUnica.Tag = CStr(oGTC_TP_RESULTADO_CONJUNTOSRow.ID_CONJUNTO)
            tabCtl.TabPages.Add(tpUnica)
            NuevoControlResultadoReglasTest(tpUnica, Convert.ToBoolean(oGTC_TP_RESULTADO_CONJUNTOSRow.ES_DE_REGLAS), Convert.ToInt32(oGTC_TP_RESULTADO_CONJUNTOSRow.ID_CONJUNTO), oGTC_TP_RESULTADO_CONJUNTOSRow.COD_CONJUNTO)
          End If

          ' Dictionary.Add throws if two set rows share an ID_CONJUNTO.
          diccReglasSeleccionadas.Add(oGTC_TP_RESULTADO_CONJUNTOSRow.ID_CONJUNTO, 0)
          diccReglasDeseleccionadas.Add(oGTC_TP_RESULTADO_CONJUNTOSRow.ID_CONJUNTO, 0)
          diccConjuntos.Add(oGTC_TP_RESULTADO_CONJUNTOSRow.ID_CONJUNTO, oGTC_TP_RESULTADO_CONJUNTOSRow.COD_CONJUNTO)
        Next
      End If
    End If

    ' Counts results per set: code 1 goes to the first dictionary and code 0 to the second.
    ' Example: rows 1, 1, 0 for set 7 give 2 and 1. A rule row whose set has no row above makes
    ' the indexer throw.
    If Not IsNothing(_dsResultadoTest.GTC_TP_RESULTADO_REGRELS) Then
      For Each oGTC_TP_RESULTADO_REGRELSRow As DataSetsCDRom.Depuracion.DSTResultadoTest.GTC_TP_RESULTADO_REGRELSRow In _dsResultadoTest.GTC_TP_RESULTADO_REGRELS.Rows
        If oGTC_TP_RESULTADO_REGRELSRow.COD_RESULTADO_TEST = 1 Then
          diccReglasSeleccionadas(oGTC_TP_RESULTADO_REGRELSRow.ID_CONJUNTO) = 1 + diccReglasSeleccionadas(oGTC_TP_RESULTADO_REGRELSRow.ID_CONJUNTO)
        ElseIf oGTC_TP_RESULTADO_REGRELSRow.COD_RESULTADO_TEST = 0 Then
          diccReglasDeseleccionadas(oGTC_TP_RESULTADO_REGRELSRow.ID_CONJUNTO) = 1 + diccReglasDeseleccionadas(oGTC_TP_RESULTADO_REGRELSRow.ID_CONJUNTO)
        End If
      Next
    End If

    For Each tpUnica As TabPage In tabCtl.TabPages
      If tpUnica.Name = ccNOMBRETABREGLAS Or tpUnica.Name = ccNOMBRETABRELACIONES Then
        ' Only tabs whose set is still in the new results get their text reset to the set's
        ' COD_CONJUNTO, which also becomes the child's Titulo.
        If diccConjuntos.ContainsKey(tpUnica.Tag) AndAlso diccReglasSeleccionadas.ContainsKey(tpUnica.Tag) AndAlso diccReglasDeseleccionadas.ContainsKey(tpUnica.Tag) Then
          tpUnica.Text = diccConjuntos(tpUnica.Tag)

          ' Controls(0) is the results control that NuevoControlResultadoReglasTest placed in the
          ' tab.
          If TypeOf (tpUnica.Controls(0)) Is usrResultadoTestReglas Then
            Dim oExpedientesRep As usrResultadoTestReglas = CType(tpUnica.Controls(0), usrResultadoTestReglas)
            oExpedientesRep.Titulo = tpUnica.Text
          End If
        End If
      End If
    Next

  End Sub

  Private Sub btnEjecutarTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEjecutarTest.Click
    If metodoEjectuaTest Is Nothing Then
      EjecutarTestConjuntos()
    Else
      metodoEjectuaTest.Invoke()
    End If
  End Sub

  Private Sub btnDetalleRegla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetalleValidacion.Click
    DetalleRegla()
  End Sub

  ''' <summary>
  ''' Uses only the first results control in each tab. Because the text is rebuilt from Titulo,
  ''' counts do not pile up: Titulo "ABC" with 3 failures gives "ABC (3)" on every refresh.
  ''' </summary>
  Private Sub RefrescarControlesDetalleResultados()
    For Each tpUnica As TabPage In tabCtl.TabPages
      For Each oControl As Control In tpUnica.Controls
        If TypeOf oControl Is usrResultadoTestReglas Then
          Dim resConj As usrResultadoTestReglas = CType(oControl, usrResultadoTestReglas)
          resConj.InicializarResultadoTest(_idInstCuest, _modificable, _configuracion)
          resConj.RefrescarDatos(_dsResultadoTest)
          Dim titulo As String = resConj.Titulo
          tpUnica.Text = titulo & " (" & resConj.DameNumIncumplidas & ")"
          Exit For
        End If
      Next
    Next
  End Sub

  ''' <summary>
  ''' Opens the detail of the current grid row in the selected tab, assuming the grid is bound to
  ''' GTC_TP_RESULTADO_REGRELS rows through DataRowView.
  ''' </summary>
  Private Sub DetalleRegla()
    Dim oTabPage As TabPage = tabCtl.SelectedTab
    If Not oTabPage Is Nothing Then
      For Each oControl As Control In oTabPage.Controls
        If TypeOf oControl Is usrResultadoTestReglas Then
          Dim resConj As usrResultadoTestReglas = CType(oControl, usrResultadoTestReglas)

          'Obtenemos la fila seleccionada
          Dim oRow As DataGridViewRow = resConj.rejillaResultado.CurrentRow
          If Not oRow Is Nothing Then
            Dim oRowResultado As DataSetsCDRom.Depuracion.DSTResultadoTest.GTC_TP_RESULTADO_REGRELSRow
            oRowResultado = CType(CType(oRow.DataBoundItem, DataRowView).Row, DataSetsCDRom.Depuracion.DSTResultadoTest.GTC_TP_RESULTADO_REGRELSRow)
            resConj.AbrirDetalle(oRowResultado)
          Else
            ' Rows without a current one mean the user must pick one, shown as an error; an empty
            ' grid only gets an informational notice.
            If resConj.rejillaResultado.RowCount > 0 Then
              Mensaje.MostrarError("Debe seleccionar una fila", Me)
            Else
              Mensaje.MostrarInformacion("No hay filas para detallar", Me)
            End If
          End If
          ' Stops after the first results control so at most one detail opens.
          Return
        End If
      Next
    End If
  End Sub

  ''' <summary>
  ''' Grid name embeds the set id, e.g. "Conjunto_12". The handler hooked here is the one
  ''' InicializarResultadoTest detaches before disposing tabs.
  ''' </summary>
  Private Sub NuevoControlResultadoReglasTest(ByVal tpUnica As TabPage, ByVal bEsDeReglas As Boolean, ByVal CodigoConjunto As Integer, ByVal TextoConjunto As String)
    'Se crea pestaña para el conjunto
    Dim ctlResultadoReglasTest As New usrResultadoTestReglas()
    ctlResultadoReglasTest.rejillaResultado.Name = "Conjunto_" & CodigoConjunto.ToString
    tpUnica.Controls.Add(ctlResultadoReglasTest)
    ctlResultadoReglasTest.InicializarResultadoTest(_idInstCuest, _modificable, _configuracion)
    ctlResultadoReglasTest.esDeReglas = bEsDeReglas
    ctlResultadoReglasTest.codigoConjunto = CodigoConjunto
    ctlResultadoReglasTest.textoConjunto = TextoConjunto
    ctlResultadoReglasTest.netTramit = netTramit
    AddHandler ctlResultadoReglasTest.RefrescarResultadoTestEv, AddressOf Me.RefrescarResultadoTestEvento
    ctlResultadoReglasTest.DockPadding.Top = 2
    ctlResultadoReglasTest.Dock = DockStyle.Fill
  End Sub

  Private Sub BuscarIdentificadoresCjts(ByRef aCodConjuntos As ArrayList, ByRef aDescConjuntos As ArrayList)
    aCodConjuntos = New ArrayList
    aDescConjuntos = New ArrayList
    Dim tp As TabPage
    For iPaginaConj As Integer = 1 To tabCtl.TabPages.Count - 1    'El control de la primera pagina no es un usrResultadoTestReglas, sino un usrTestRI_CONF.
      tp = tabCtl.TabPages(iPaginaConj)
      For Each oControl As Control In tp.Controls
        ' Exact type comparison, so a subclass of usrResultadoTestReglas would be skipped.
        If oControl.[GetType].Equals(GetType(usrResultadoTestReglas)) Then
          Dim ctlResultadoReglasTest As usrResultadoTestReglas = CType(oControl, usrResultadoTestReglas)
          ' Only relation sets are collected, into two parallel lists where equal indexes describe
          ' the same set.
          If Not ctlResultadoReglasTest.esDeReglas Then
            aCodConjuntos.Add(ctlResultadoReglasTest.codigoConjunto)
            aDescConjuntos.Add(ctlResultadoReglasTest.textoConjunto)
          End If
        End If
      Next
    Next
  End Sub

  ''' <summary>
  ''' Refreshes from the stored results without passing the rules again, unlike
  ''' EjecutarTestConjuntos.
  ''' </summary>
  Private Sub RefrescarResultadoTestEvento(ByVal sender As System.Object, ByVal e As System.EventArgs)
    RefrescarResultadoTest()
    RefrescarControlesDetalleResultados()
  End Sub

End Class
