' 034 GeneracionFicheros, the screens of the official and bank files, opened from their menu rows:
' the models and their layout, the declarations of a model (a file generated, kept in the history
' and read back), the models' information programs, the buildings, the 347 letters and the queries
' of what a file declares.
<TestFixture()> Public Class GeneracionFicherosTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        Pantallas.Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarPantallas()
        Pantallas.Cerrar()
    End Sub

    ' The models' screen shows the seeded flat model with its layout (three fields, one page) and
    ' saves a change of its description through FicherosModelo.
    <Test()> Public Sub ElModeloMuestraSuPlantillaYGuardaUnCambio()
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("MNTOFICH"), SimpleMnto)
        form.NavigateToPrimaryKey(New Object() {"TXT01"})
        Application.DoEvents()
        Assert.AreEqual("TXT01", form.CurrentRow("IDModelo"))
        Dim plantilla As Grid = Pantallas.Control(Of Grid)(form, "GrdDatosPlantilla")
        CollectionAssert.AreEqual({"NIF", "RazonSocial", "Importe"}, Pantallas.Columna(plantilla, "NombreCampo"))
        form.CurrentRow("DescModelo") = "Fichero plano de prueba (cambiado)"
        Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "Ok"))
        Assert.AreEqual("Fichero plano de prueba (cambiado)", New Cyrinex.Expertis.Business.Ficheros.FicherosModelo().SelOnPrimaryKey("TXT01").Rows(0)("DescModelo"))
    End Sub

    ' A flat file whose lines end in a lone CR and whose last line holds the #VARIABLE# marker with
    ' no lines after it (General.CrearFichero): each line once, the marker emptied.
    <Test()> Public Sub ElFicheroConRetornoDeCarroYVariableAlFinalEscribeCadaLineaUnaVez()
        Dim carpeta As String = Path.Combine(Path.GetTempPath(), "fich_" & Guid.NewGuid().ToString("N"))
        Try
            Dim datos As New FicherosModeloDetalle.EstDatosFichero
            datos.DtDatos = New DataTable
            datos.DtDatos.Columns.Add("Linea", GetType(String))
            For Each linea As String In {"R1", "R2", "CAB#VARIABLE#"}
                datos.DtDatos.Rows.Add(linea)
            Next
            datos.StrRutaFichero = carpeta
            datos.StrFichero = "VAR87"
            datos.DataDelim.IDDelFila = enumFichDelimFila.Retorno_de_carro_CR
            Assert.AreEqual(String.Empty, Cyrinex.Expertis.Application.ERP.GeneracionFicheros.General.CrearFichero(datos, enumTipoSalidaFicheroDeclaracion.Posicional))
            Assert.AreEqual("R1" & vbCr & "R2" & vbCr & "CAB" & vbCr, File.ReadAllText(Path.Combine(carpeta, "VAR87")))
        Finally
            If Directory.Exists(carpeta) Then Directory.Delete(carpeta, True)
        End Try
    End Sub

    ' "Generar Fichero" of the declarations screen: the year and folder chosen in FrmLanzarFichero,
    ' the model's layout is evaluated and written as one fixed-width line in TXT01-20240101-20241231-2024 (the model, its dates and year); the
    ' declaration is kept in the model's history with the file's name and folder.
    <Test()> Public Sub LaDeclaracionGeneraElFicheroYLoGuardaEnElHistorial()
        Dim carpeta As String = Path.Combine(Path.GetTempPath(), "fich_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(carpeta)
        Try
            Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("MNTOFICHDECLA"), SimpleMnto)
            form.NavigateToPrimaryKey(New Object() {"TXT01"})
            Application.DoEvents()
            Dim textos As List(Of String) = Pantallas.Accion(form, "Generar Fichero",
                Function(f As Form, texto As String)
                    Dim lanzar = TryCast(f, Cyrinex.Expertis.Application.ERP.GeneracionFicheros.FrmLanzarFichero)
                    If lanzar IsNot Nothing Then
                        Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(f, "cmbAnioDeclaracion").Value = 2024
                        Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.CalendarBox)(f, "cbxFechaDesde").Value = #1/1/2024#
                        Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.CalendarBox)(f, "cbxFechaHasta").Value = #12/31/2024#
                        Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.TextBox)(f, "TxtRutaFichero").Text = carpeta
                        Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.Button)(f, "BtnAceptar").PerformClick()
                    End If
                    Return DialogResult.OK
                End Function)
            Dim fichero As String = Path.Combine(carpeta, "TXT01-20240101-20241231-2024")
            Assert.IsTrue(File.Exists(fichero), String.Join(" | ", textos))
            Dim lineas() As String = File.ReadAllLines(fichero)
            Assert.AreEqual(1, lineas.Length)
            Assert.AreEqual("B12345678", lineas(0).Substring(0, 9))
            Assert.AreEqual("EMPRESA DEMOSTRACION", lineas(0).Substring(9, 20))
            Dim decla As DataTable = New Cyrinex.Expertis.Business.Ficheros.FicherosModeloDeclaracion().Filter(New StringFilterItem("RutaFichero", carpeta))
            Assert.AreEqual(1, decla.Rows.Count)
            Assert.AreEqual("TXT01", decla.Rows(0)("IDTipoFichero"))
            Assert.AreEqual("TXT01-20240101-20241231-2024", decla.Rows(0)("NombreFichero"))
        Finally
            Directory.Delete(carpeta, True)
        End Try
    End Sub

    ' A model keeps its declarations' data (the data screen opens on them) only where one of its
    ' information programs is that screen.
    <Test()> Public Sub SoloElModeloConLaPantallaDeDatosGuardaSusDatos()
        Dim info As New Cyrinex.Expertis.Business.Ficheros.FicherosModeloInfo
        Dim dt As DataTable = info.AddNewForm()
        dt.Rows(0)("IDModelo") = "TXT01"
        dt.Rows(0)("Formulario") = "MNTOFICHDECLADAT"
        dt.Rows(0)("Descripcion") = "Datos"
        info.Update(dt)
        Try
            Assert.IsTrue(New Cyrinex.Expertis.Business.Ficheros.DataFichDeclaDatos().CheckModelo("TXT01"))
            Assert.IsFalse(New Cyrinex.Expertis.Business.Ficheros.DataFichDeclaDatos().CheckModelo("RM"))
        Finally
            info.Delete(info.Filter(New StringFilterItem("IDModelo", "TXT01")))
        End Try
    End Sub

    ' The scripts of a model (MntoFicheros' "Generar Scripts Plantilla"): its tables once, then the
    ' definition of each view its layout names, as the database keeps it.
    <Test()> Public Sub LosScriptsLlevanElModeloYLaDefinicionDeSusVistas()
        Dim datos As New List(Of Cyrinex.Expertis.Business.Ficheros.XSDToXML.DataProcsViews)
        datos.Add(New Cyrinex.Expertis.Business.Ficheros.XSDToXML.DataProcsViews("TXT01", True, "tbFicherosModelo", True, Cyrinex.Expertis.Business.Ficheros.XSDToXML.enumTipoDatoScripts.tbModelo))
        datos.Add(New Cyrinex.Expertis.Business.Ficheros.XSDToXML.DataProcsViews("TXT01", True, "tbFicherosModeloDetalle", True, Cyrinex.Expertis.Business.Ficheros.XSDToXML.enumTipoDatoScripts.tbModelo))
        datos.Add(New Cyrinex.Expertis.Business.Ficheros.XSDToXML.DataProcsViews("TXT01", True, "vFichClientes", False, Cyrinex.Expertis.Business.Ficheros.XSDToXML.enumTipoDatoScripts.tbVista))
        Dim script As String = ExpertisApp.ExecuteTask(Of List(Of Cyrinex.Expertis.Business.Ficheros.XSDToXML.DataProcsViews), String)(AddressOf Cyrinex.Expertis.Business.Ficheros.XSDToXML.GenerateScripts, datos)
        Assert.AreEqual(1, System.Text.RegularExpressions.Regex.Matches(script, "SCRIPT MODELO: TXT01").Count)
        StringAssert.Contains("nifrepresentantelegal", script.ToLowerInvariant())
    End Sub

    ' The buildings' grid shows the seeded building the 347 declares.
    <Test()> Public Sub LosInmueblesMuestranElSembrado()
        Dim form As Form = Pantallas.Abrir("INMCAB")
        CollectionAssert.Contains(Pantallas.Columna(Pantallas.Control(Of Grid)(form, "Grid"), "IDInmueble"), "LOCAL1")
    End Sub

    ' Each other program opens from its menu row with no message.
    <Test()> Public Sub LasDemasPantallasAbren()
        For Each [alias] As String In {"GRDFICHMOD", "MNTOGENCARTAS347", "CIFICHCLI", "CIFICHPROV", "CIFICHFACV", "CIFICHFACC", "CIFICHIVAINV", "CIFICHLISTAFACT", "TIPOIVAFICH"}
            Assert.IsNotNull(Pantallas.Abrir([alias]), [alias])
            Pantallas.Cerrar()
        Next
    End Sub

    ' The data of a declaration (MNTOFICHDECLADAT, opened as the declarations' screen opens it on a
    ' declaration, with its data row made first): a stored amount shows in its field, and one
    ' changed is saved. Its rates are a declaration's (a quota's base is worked out from
    ' them when the quota is left). The screen's boxes bound to no field stay empty in the Janus
    ' stand-in, where Janus shows a zero: the test gives them that zero, which the save scales
    ' (FormatNumbers reads every box's text as a number).
    <Test()> Public Sub LosDatosDeLaDeclaracionSeMuestranYSeGuardan()
        Dim datos As New DataFichDeclaDatos(260001, "TXT01", 2024, 1, #1/1/2024#, #12/31/2024#, enumFichPeriodoDeclaracion.Anual)
        ExpertisApp.ExecuteTask(Of DataFichDeclaDatos)(AddressOf FicherosModeloDeclaracionDatos.CheckExistsData, datos)
        Dim bo As New FicherosModeloDeclaracionDatos
        Try
            Dim dt As DataTable = bo.Filter(New NumberFilterItem("ID", 260001))
            dt.Rows(0)("Deducible_AIBI") = 12345
            For Each tipo As String In {"IG", "RG", "RE", "AI"}
                dt.Rows(0)("Devengado_" & tipo & "TipoNOR") = 21 : dt.Rows(0)("Devengado_" & tipo & "TipoRED") = 10 : dt.Rows(0)("Devengado_" & tipo & "TipoSRED") = 4
            Next
            bo.Update(dt)
            Dim form As Form = Nothing
            Pantallas.SinMensajes(Sub() form = ExpertisApp.OpenForm("MNTOFICHDECLADAT", New FilterItem("ID", FilterOperator.Equal, 260001),
                                      New Cyrinex.Expertis.Application.ERP.GeneracionFicheros.DataFrmDeclaDatos("Datos Fichero: TXT01", datos, False)))
            Assert.AreEqual(12345, CDbl(Pantallas.Control(Of NumericTextBox)(form, "NumericTextBox23").Text))
            For Each nombre As String In {"NtbTerritComun", "NumericTextBox3", "NumericTextBox4", "NumericTextBox5", "NumericTextBox6", "NumericTextBox7", "NumericTextBox8",
                                          "NumericTextBox9", "NumericTextBox12", "NumericTextBox13", "NumericTextBox14", "NumericTextBox22", "NumericTextBox28", "NumericTextBox29",
                                          "NumericTextBox35", "NumericTextBox36", "NumericTextBox37", "NumericTextBox38", "NumericTextBox39", "NumericTextBox40", "ntxtCuoCompPerAntAlava"}
                Pantallas.Control(Of NumericTextBox)(form, nombre).Text = "0"
            Next
            DirectCast(form, SimpleMnto).CurrentRow("Deducible_AICuota") = 25.5
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "OK"))
            Assert.AreEqual(25.5, CDbl(bo.Filter(New NumberFilterItem("ID", 260001)).Rows(0)("Deducible_AICuota")))
        Finally
            bo.Delete(bo.Filter(New NumberFilterItem("ID", 260001)))
        End Try
    End Sub

    ' The purchases' base of the Bizkaia panel of a declaration's data, 1000 at the normal rate and
    ' left: the base total is 1000 and the supported and deductible quota totals 210 each.
    <Test()> Public Sub LaBaseDeLasComprasDaSusTotalesDeCuota()
        Dim datos As New DataFichDeclaDatos(260002, "TXT01", 2024, 1, #1/1/2024#, #12/31/2024#, enumFichPeriodoDeclaracion.Anual)
        ExpertisApp.ExecuteTask(Of DataFichDeclaDatos)(AddressOf FicherosModeloDeclaracionDatos.CheckExistsData, datos)
        Dim bo As New FicherosModeloDeclaracionDatos
        Try
            Dim form As Form = Nothing
            Pantallas.SinMensajes(Sub() form = ExpertisApp.OpenForm("MNTOFICHDECLADAT", New FilterItem("ID", FilterOperator.Equal, 260002),
                                      New Cyrinex.Expertis.Application.ERP.GeneracionFicheros.DataFrmDeclaDatos("Datos Fichero: TXT01", datos, False)))
            Dim nor As NumericTextBox = Pantallas.Control(Of NumericTextBox)(form, "ntxtCompBINOR")
            nor.Value = 1000
            Pantallas.Salir(nor)
            CollectionAssert.AreEqual({1000.0, 210.0, 210.0}, From nombre In {"NTxtTotalBIBC", "ntxtTotalDeducibleCompraCuotaSoportada", "ntxtTotalDeducibleCompraCuotaDeducible"}
                                                               Select CDbl(Pantallas.Control(Of NumericTextBox)(form, nombre).Text))
        Finally
            bo.Delete(bo.Filter(New NumberFilterItem("ID", 260002)))
        End Try
    End Sub

    ' A 320G declaration whose model names no report, viewed from its VerInforme cell, opens the report
    ' of the former model the files' parameters hold (320: report 320G).
    <Test()> Public Sub La320GSinInformeAbreElInformeDelModeloAnterior()
        Dim modelo As New FicherosModelo, decla As New FicherosModeloDeclaracion
        Try
            Dim m As DataTable = modelo.AddNewForm()
            m.Rows(0)("IDModelo") = "320G" : m.Rows(0)("DescModelo") = "320 Gipuzkoa" : m.Rows(0)("PeriodoDeclaracion") = 6 : m.Rows(0)("TipoSalida") = 1 : m.Rows(0)("Declaracion") = True
            modelo.Update(m)
            Dim d As DataTable = decla.AddNewForm()
            d.Rows(0)("IDDeclaracion") = 260003 : d.Rows(0)("IDTipoFichero") = "320G" : d.Rows(0)("FechaDeclaracion") = #1/1/2024#
            d.Rows(0)("Ejercicio") = 2024 : d.Rows(0)("AñoDeclaracionIVA") = 2024 : d.Rows(0)("NDeclaracionIVA") = 1
            decla.Update(d)
            Using TestSession.EnterCall()
                AdminData.Execute("UPDATE tbFicherosParametros SET Modelo = '320'")
            End Using
            Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("MNTOFICHDECLA"), SimpleMnto)
            form.NavigateToPrimaryKey(New Object() {"320G"})
            Application.DoEvents()
            Dim grid As Grid = Pantallas.Control(Of Grid)(form, "GrdDeclaraciones")
            grid.Row = Pantallas.Fila(grid, "IDDeclaracion", "260003")
            Pantallas.SinMensajes(Sub() form.GetType().GetMethod("AccionVerInforme", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, Nothing))
            Assert.AreEqual("320G", Ayudas.Documento().Name)
        Finally
            Using TestSession.EnterCall()
                AdminData.Execute("UPDATE tbFicherosParametros SET Modelo = ''")
            End Using
            decla.Delete(decla.Filter(New NumberFilterItem("IDDeclaracion", 260003)))
            modelo.Delete(modelo.Filter(New StringFilterItem("IDModelo", "320G")))
        End Try
    End Sub

End Class
