' Maintains declaration file models: each model's generated declarations are listed in a grid, and
' the user can view, regenerate or print them. Navigating to a model runs ComprobarModelo,
' ConfigActions and LoadInfoDeclaracion, which adjust the grid columns and actions and add one
' context-menu command per linked program. Navigating away removes those commands again, using the
' GUID keys stored in mProgramasModelo. The regeneration and report paths fill a
' FicherosModeloDetalle.EstFinalDataFile from the selected grid row plus the current model row and
' pass it to the General and FicherosModeloDetalle routines. When EsModeloBILA holds, a jar run
' through java.exe reads a config file and writes a PDF or an error text beside the declaration
' file, and BILA_ImprimirModelo opens whichever exists. Option Compare Text makes the plain = and
' Select Case string comparisons here ignore case.
Option Compare Text

Imports System.IO
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Ficheros
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.CommonMembers
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Application.ERP.FactElecCorreo

Public Class MntoFicherosDeclaracion
    Inherits SimpleMnto

#Region "Propiedades"
    ''' <summary>
    ''' Programs linked to the current model, reloaded by LoadInfoDeclaracion on every navigation.
    ''' Each entry's ID is replaced with a fresh GUID that also keys its context-menu command, so
    ''' the Navigating handler can remove exactly those commands; the list must still describe the
    ''' shown commands when Navigating fires.
    ''' </summary>
    Protected mProgramasModelo As List(Of DataFicherosModeloInfo)
    ''' <summary>
    ''' Closing_FrmFichDecla detaches its FormClosed handler through this field, so it must
    ''' reference the same form that raised the event.
    ''' </summary>
    Protected FrmFichDecla As Form
    ''' <summary>
    ''' True means no data form is pending. ComprobarFormDatosCerrado reads it to either lock the
    ''' toolbar and declarations panel or unlock them; it starts True so the form opens unlocked.
    ''' </summary>
    Protected MBlnFrmDatosClosed As Boolean = True

    ''' <summary>
    ''' Suffix inserted before .txt to name the error file the external module writes: for
    ''' declaration file "DECL" the error file is "DECL_ERR.txt" in the same folder. Its presence
    ''' after a run is read as failure.
    ''' </summary>
    Protected cnID_FICHERO_ERRORES As String = "_ERR"

    'Estas constantes se utilizarán paraejecutar el módulo de BILA
    Protected cnPROGRAMA_JAVA As String = "java.exe"
    ''' <summary>
    ''' Kept with the leading dot because EjecutarModuloImpresion compares it to Path.GetExtension,
    ''' which returns ".jar"-style values; under Option Compare Text ".JAR" matches too.
    ''' </summary>
    Protected cnEXTENSION_JAR As String = ".jar"
    Protected cnEXTENSION_PDF As String = ".pdf"
    Protected cnEXTENSION_TXT As String = ".txt"
    Protected cnEXTENSION_CONFIG As String = ".config"
    ''' <summary>
    ''' Prepended to the argument string only when the program is java.exe and the first parameter
    ''' has a .jar extension.
    ''' </summary>
    Protected cnOPCION_JAVA_JAR As String = "-jar"

#End Region

#Region "Enumerados"

    ''' <summary>
    ''' Called once from Load. It binds the output-type combo to its enum and turns the Trimestre
    ''' and Mes columns into lookups that show enum descriptions instead of raw numbers.
    ''' </summary>
    Private Sub LoadEnums()
        Me.CmbTipoSalida.DataSource = EnumData.EnumView("enumTipoSalidaFicheroDeclaracion")
        EnumData.PopulateValueList("enumtrimestredeclaracion", Me.GrdDeclaraciones.Columns("Trimestre"))
        EnumData.PopulateValueList("enumcamesaño", Me.GrdDeclaraciones.Columns("Mes"))
        ' Both lookup columns are display only, with no dropdown button, so the stored period of a
        ' past declaration cannot be edited in the grid.
        Me.GrdDeclaraciones.Columns("Trimestre").EditType = Janus.Windows.GridEX.EditType.NoEdit
        Me.GrdDeclaraciones.Columns("Trimestre").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
        Me.GrdDeclaraciones.Columns("Mes").EditType = Janus.Windows.GridEX.EditType.NoEdit
        Me.GrdDeclaraciones.Columns("Mes").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
    End Sub

#End Region

#Region "Widgets"

    ''' <summary>
    ''' Builds the form's action menu; the order of Add calls is the order shown, with separators
    ''' grouping generation, model setup and properties.
    ''' </summary>
    Private Sub LoadFormActions()
        Me.FormActions.Add("Generar Fichero", New ActionProcedure(AddressOf GenerarFichero), ExpertisApp.GetIcon("disks.ico"))
        AddSeparator()
        ' A new Parametro is read here; in SAAS mode the two model-definition actions are not
        ' added at all, while the parameters action stays available.
        With New Parametro
            If Not .ExpertisSAAS Then
                Me.FormActions.Add("Definición Modelo", New ActionProcedure(AddressOf DefinicionModelo), ExpertisApp.GetIcon("xSolicitudes.ico"))
                Me.FormActions.Add("Detalle Modelo", New ActionProcedure(AddressOf PlantillaModelo), ExpertisApp.GetIcon("diskdrive.ico"))
            End If
        End With
        Me.FormActions.Add("Parámetros Modelo", New ActionProcedure(AddressOf ParametrosFichero), ExpertisApp.GetIcon("branch_element.ico"))
        AddSeparator()
        ' Always added here; ConfigActions then shows it only for the 347 models on every
        ' navigation.
        Me.FormActions.Add("Administrar Inmuebles", New ActionProcedure(AddressOf AdministrarInmuebles), ExpertisApp.GetIcon("server_client_exchange.ico"))
    End Sub

    ''' <summary>
    ''' Hides the new-row, delete and print commands of the first command bar, so rows cannot be
    ''' added, deleted or printed through the standard toolbar.
    ''' </summary>
    Private Sub LoadToolbarButtons()
        Me.UiCommandManager1.CommandBars(0).Commands("Newrow").Visible = Janus.Windows.UI.InheritableBoolean.False
        Me.UiCommandManager1.CommandBars(0).Commands("Delete").Visible = Janus.Windows.UI.InheritableBoolean.False
        Me.UiCommandManager1.CommandBars(0).Commands("Print").Visible = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    ''' <summary>
    ''' Reads the detail lines of the current model (detail IDTipoFichero equal to the model's
    ''' IDModelo) and shows the previous-declaration columns only when some line's Expresion is
    ''' exactly '[NumDeclaAnt]'. When the model has no detail lines at all, neither branch runs and
    ''' the columns keep the state left by the previous model.
    ''' </summary>
    Private Sub ComprobarModelo()
        'Comprobar si permite añadir fichero de declaración normal y sustitutiva
        Dim oBHelper As New FicherosModeloDetalle
        Dim dtDetalleModelo As DataTable = oBHelper.Filter(New FilterItem("IDTipoFichero", FilterOperator.Equal, CurrentRow("IDModelo")))
        If Not dtDetalleModelo Is Nothing AndAlso dtDetalleModelo.Rows.Count > 0 Then
            Dim rowsExiste() As DataRow = dtDetalleModelo.Select("Expresion = '[NumDeclaAnt]'")
            If rowsExiste.Length > 0 Then
                Me.GrdDeclaraciones.Columns("NumDecla").Visible = True
                Me.GrdDeclaraciones.Columns("DeclaComp").Visible = True
                Me.GrdDeclaraciones.Columns("DeclaSust").Visible = True
                ' NumDecla becomes an editable text cell only for models that carry the
                ' previous-declaration expression; otherwise it is hidden and read-only.
                Me.GrdDeclaraciones.Columns("NumDecla").EditType = Janus.Windows.GridEX.EditType.TextBox
            Else
                Me.GrdDeclaraciones.Columns("NumDecla").Visible = False
                Me.GrdDeclaraciones.Columns("DeclaComp").Visible = False
                Me.GrdDeclaraciones.Columns("DeclaSust").Visible = False
                Me.GrdDeclaraciones.Columns("NumDecla").EditType = Janus.Windows.GridEX.EditType.NoEdit
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns False only when the user asks for a complementary or substitute declaration and then
    ''' cancels the dialog; every other path returns True so generation continues. On OK, StDatos
    ''' (ByRef) receives the two flags and the previous declaration number; answering No leaves
    ''' StDatos untouched, which means a normal declaration.
    ''' </summary>
    Private Function ComprobarDeclaCompSust(ByRef StDatos As FicherosModeloDetalle.EstFinalDataFile) As Boolean

        Dim oBHelper As New FicherosModeloDetalle
        Dim dtDetalleModelo As DataTable = oBHelper.Filter(New FilterItem("IDTipoFichero", FilterOperator.Equal, CurrentRow("IDModelo")))
        ' Any of the three expressions in the model's detail makes the question appear; models
        ' with none skip straight to Return True.
        Dim rowsExiste() As DataRow = dtDetalleModelo.Select("Expresion = '[DeclaComplemen]' OR Expresion = '[DeclaSustit]' OR Expresion = '[NumDeclaAnt]'")
        If rowsExiste.Length > 0 Then
            Dim resp As DialogResult = ExpertisApp.GenerateMessage("¿Desea generar una declaración complementaria o sustitutiva?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If resp = Windows.Forms.DialogResult.Yes Then
                Dim oFrmDeclaCompSust As New FrmDeclaCompSust
                ' The dialog is prefilled with the selected row's NumDecla, or an empty string
                ' when that cell is null.
                oFrmDeclaCompSust.NumDeclaracion = CStr(Nz(Me.GrdDeclaraciones.GetValue("NumDecla"), String.Empty))
                If oFrmDeclaCompSust.ShowDialog = Windows.Forms.DialogResult.OK Then
                    StDatos.DeclaComplemen = oFrmDeclaCompSust.Complementaria
                    StDatos.DeclaSustit = oFrmDeclaCompSust.Sustitutiva
                    StDatos.NumDeclaAnt = oFrmDeclaCompSust.NumDeclaracion
                    Return True
                Else
                    Return False
                End If
            Else
                Return True
            End If
        End If
        Return True

    End Function

    ''' <summary>
    ''' Opens the parameters dialog modally for the current model and waits for it to close.
    ''' </summary>
    Private Sub ParametrosFichero()
        Dim frm As New frmMtoFicheroParametros
        frm.IDModelo = CStr(CurrentRow("IDModelo"))
        frm.ShowDialog()
    End Sub

    Private Sub AdministrarInmuebles()
        ExpertisApp.OpenForm("INMCAB")
    End Sub

#End Region

#Region "Acciones de Empresa"

    ''' <summary>
    ''' Compared under Option Compare Text, so "347g" also shows the properties action; every other
    ''' model hides it.
    ''' </summary>
    Private Sub ConfigActions()
        If CurrentRow("IDModelo") = "347" Or CurrentRow("IDModelo") = "347G" Then
            Me.ExecuteActions.Commands("Administrar Inmuebles").Visible = Janus.Windows.UI.InheritableBoolean.True
        Else
            Me.ExecuteActions.Commands("Administrar Inmuebles").Visible = Janus.Windows.UI.InheritableBoolean.False
        End If
        Dim bLecturaFich As Boolean = CBool(CurrentRow("LecturaFichero"))
    End Sub

    ''' <summary>
    ''' Two paths: models recognised by DataFichDeclaDatos.CheckModelo open the saved-data form for
    ''' the selected declaration, and any other model opens the generated text file in Notepad.
    ''' </summary>
    Private Sub AccionVerFichero()
        Dim _CurrentRow As DataRow = CType(Me.GrdDeclaraciones.CurrentRow.DataRow(), DataRowView).Row
        ' Null NDeclaracionIVA becomes -1 and null dates become Date.MinValue, so the data object
        ' always gets a value for each period field.
        Dim DataGuardadoModelo As New DataFichDeclaDatos(CInt(_CurrentRow("IDDeclaracion")), CStr(CurrentRow("IDModelo")), CInt(_CurrentRow("AñoDeclaracionIVA")), CInt(Nz(_CurrentRow("NDeclaracionIVA"), -1)), CDate(Nz(_CurrentRow("FechaDesde"), Date.MinValue)), CDate(Nz(_CurrentRow("FechaHasta"), Date.MinValue)), CType(CInt(CurrentRow("PeriodoDeclaracion")), enumFichPeriodoDeclaracion))
        If DataGuardadoModelo.CheckModelo(CStr(CurrentRow("IDModelo"))) Then
            'Fichero informativo
            Dim Titulo As String = "Datos Fichero: " & CurrentRow("IDModelo") & " Declaración " & _CurrentRow("AñoDeclaracionIVA")
            ' The title gets "/number" only when the row has a declaration number; for year Y and
            ' number 2 it ends in "Declaración Y/2", without a number just "Declaración Y".
            If Length(_CurrentRow("NDeclaracionIVA")) > 0 Then Titulo &= "/" & _CurrentRow("NDeclaracionIVA")
            Dim oFrmDeclaDatos As New DataFrmDeclaDatos(Titulo, DataGuardadoModelo, True)
            ' CheckExistsData runs as a task before the form opens, and an already open
            ' MNTOFICHDECLADAT is closed first so the new instance gets this declaration's ID
            ' filter and title.
            ExpertisApp.ExecuteTask(Of DataFichDeclaDatos)(AddressOf FicherosModeloDeclaracionDatos.CheckExistsData, DataGuardadoModelo)
            If ExpertisApp.IsFormOpen("MNTOFICHDECLADAT") Then
                ExpertisApp.CloseForm("MNTOFICHDECLADAT")
            End If
            ExpertisApp.OpenForm("MNTOFICHDECLADAT", New FilterItem("ID", FilterOperator.Equal, DataGuardadoModelo.IDDeclaracion), oFrmDeclaDatos)
        Else
            ' Path is RutaFichero and NombreFichero joined with a backslash, exactly as stored on
            ' the row.
            Dim strNombreFichero As String = CStr(Me.GrdDeclaraciones.GetValue("RutaFichero") & "\" & Me.GrdDeclaraciones.GetValue("NombreFichero"))
            If File.Exists(strNombreFichero) Then
                ' Quotes around the path keep names with spaces intact on the Notepad command
                ' line.
                Shell("notepad """ & strNombreFichero & """", AppWinStyle.MaximizedFocus)
            Else
                ' The two '|' placeholders in the message are filled in order, file name first and
                ' folder second.
                ExpertisApp.GenerateMessage("No se ha encontrado el fichero: | en la ruta: |.", MessageBoxButtons.OK, MessageBoxIcon.Information, Me.GrdDeclaraciones.GetValue("NombreFichero"), Me.GrdDeclaraciones.GetValue("RutaFichero"))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation, rebuilds StDatos from the selected row and current model, lets
    ''' ComprobarDeclaCompSust set the complementary or substitute data, then runs
    ''' ProcessGenFichero, the existence check and CrearFicheroFich. After that it shows the saved
    ''' data and, for jar-based models, runs the external module.
    ''' </summary>
    Private Sub AccionVolverAGenerar()
        Dim resp As DialogResult = ExpertisApp.GenerateMessage("¿Desea volver a generar la declaración seleccionada?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        ' Only an explicit No aborts; any other answer carries on.
        If resp = Windows.Forms.DialogResult.No Then Exit Sub

        Dim StDatos As New FicherosModeloDetalle.EstFinalDataFile
        StDatos.IDTipoFichero = CStr(Me.GrdDeclaraciones.GetValue("IDTipoFichero"))

        ' Month is set only when the cell holds a value, so declarations without a month keep the
        ' field's default.
        If Length(Me.GrdDeclaraciones.GetValue("Mes")) > 0 Then StDatos.Mes = CInt(Me.GrdDeclaraciones.GetValue("Mes"))

        StDatos.Año = CInt(Me.GrdDeclaraciones.GetValue("Ejercicio"))
        StDatos.AñoDeclaracionIVA = CInt(Me.GrdDeclaraciones.GetValue("AñoDeclaracionIVA"))
        If Length(Me.GrdDeclaraciones.GetValue("NDeclaracionIVA")) > 0 Then StDatos.NDeclaracionIVA = CInt(Me.GrdDeclaraciones.GetValue("NDeclaracionIVA"))

        If Length(Me.GrdDeclaraciones.GetValue("Trimestre")) > 0 Then StDatos.Trimestre = CType(CInt(Me.GrdDeclaraciones.GetValue("Trimestre")), EnumTrimestreDeclaracion)
        StDatos.TextoTrimestre = CStr(Nz(Me.GrdDeclaraciones.GetValue("TextoTrimestre"), String.Empty))
        StDatos.CodAdmon = CStr(Nz(Me.GrdDeclaraciones.GetValue("CodAdmon"), String.Empty))
        StDatos.EscribirEnLinea = CBool(CurrentRow("EscribirEnLinea"))
        StDatos.PeriodoDeclaracion = CType(CurrentRow("PeriodoDeclaracion"), enumFichPeriodoDeclaracion)
        ' Recap rereads year and number with a null number becoming 0 (the report path uses 1
        ' instead); Tasas copies the date range straight from the row; other periods use only the
        ' fields set above.
        Select Case StDatos.PeriodoDeclaracion
            Case enumFichPeriodoDeclaracion.Recap
                StDatos.AñoDeclaracionIVA = CInt(Me.GrdDeclaraciones.GetValue("AñoDeclaracionIVA"))
                StDatos.NDeclaracionIVA = CInt(Nz(Me.GrdDeclaraciones.GetValue("NDeclaracionIVA"), 0))

            Case enumFichPeriodoDeclaracion.Tasas

                StDatos.FechaDesde = (Me.GrdDeclaraciones.GetValue("FechaDesde"))
                StDatos.FechaHasta = (Me.GrdDeclaraciones.GetValue("FechaHasta"))
        End Select
        If Length(StDatos.Mes) > 0 Then StDatos.DescMes = RecuperarDescripcionEnumerado("enumcamesaño", StDatos.Mes)
        StDatos.TipoSalida = CType(CurrentRow("TipoSalida"), enumTipoSalidaFicheroDeclaracion)

        If ComprobarDeclaCompSust(StDatos) Then
            Dim StrInfoFichero As FicherosModeloDetalle.EstDatosFichero
            StrInfoFichero = General.ProcessGenFichero(StDatos)
            ' ProcessGenFichero's path is overridden with the row's RutaFichero, so the
            ' regenerated file lands where the original was recorded.
            StrInfoFichero.StrRutaFichero = CStr(Me.GrdDeclaraciones.GetValue("RutaFichero"))

            Dim bFichTxtOK As Boolean = False
            If General.ComprobarExistenciaFichero(StrInfoFichero, StDatos) Then
                'Comprobar si existe fichero de datos guardados del modelo
                Dim bExisteFicheroDatos As Boolean = True
                Dim oFichGuardDatos As New DataFichDeclaDatos
                ' The flag passed to CrearFicheroFich is inverted for saved-data models: True for
                ' ordinary models, False when CheckModelo recognises the current one.
                If oFichGuardDatos.CheckModelo(CStr(CurrentRow("IDModelo"))) Then
                    bExisteFicheroDatos = False
                End If
                ' AndAlso makes the data display run only after a successful file creation, and
                ' the external module runs only when both calls return True.
                If General.CrearFicheroFich(StrInfoFichero, StDatos, bExisteFicheroDatos) AndAlso MostrarDatosFicherosModeloDeclaracionDatos(False) Then
                    Dim bEsModeloBILA As Boolean = EsModeloBILA()
                    If bEsModeloBILA Then
                        BILA_GenerarFicherosModelo()
                    End If
                End If
            End If
        End If


    End Sub


    ''' <summary>
    ''' Se lanza este tipo de acción
    ''' </summary>
    Private Sub VolverAGenerarFichero()

        ' Regenerates without asking, and is reached from Closing_FrmFichDecla when the data form
        ' closed with ResultOK. It differs from AccionVolverAGenerar in three ways: it marks
        ' saved-data models through EsFicheroModeloDeclaDatos, it always passes True to
        ' CrearFicheroFich and it shows no data form. After success it refreshes the grid through
        ' Requery.
        Dim StDatos As New FicherosModeloDetalle.EstFinalDataFile
        StDatos.IDTipoFichero = CStr(Me.GrdDeclaraciones.GetValue("IDTipoFichero"))

        If Length(Me.GrdDeclaraciones.GetValue("Mes")) > 0 Then StDatos.Mes = CInt(Me.GrdDeclaraciones.GetValue("Mes"))

        StDatos.Año = CInt(Me.GrdDeclaraciones.GetValue("Ejercicio"))
        StDatos.AñoDeclaracionIVA = CInt(Me.GrdDeclaraciones.GetValue("AñoDeclaracionIVA"))
        If Length(Me.GrdDeclaraciones.GetValue("NDeclaracionIVA")) > 0 Then StDatos.NDeclaracionIVA = CInt(Me.GrdDeclaraciones.GetValue("NDeclaracionIVA"))

        If Length(Me.GrdDeclaraciones.GetValue("Trimestre")) > 0 Then StDatos.Trimestre = CType(CInt(Me.GrdDeclaraciones.GetValue("Trimestre")), EnumTrimestreDeclaracion)
        StDatos.TextoTrimestre = CStr(Nz(Me.GrdDeclaraciones.GetValue("TextoTrimestre"), String.Empty))
        StDatos.CodAdmon = CStr(Nz(Me.GrdDeclaraciones.GetValue("CodAdmon"), String.Empty))
        StDatos.EscribirEnLinea = CBool(CurrentRow("EscribirEnLinea"))
        StDatos.PeriodoDeclaracion = CType(CurrentRow("PeriodoDeclaracion"), enumFichPeriodoDeclaracion)
        Select Case StDatos.PeriodoDeclaracion
            Case enumFichPeriodoDeclaracion.Recap
                StDatos.AñoDeclaracionIVA = CInt(Me.GrdDeclaraciones.GetValue("AñoDeclaracionIVA"))
                StDatos.NDeclaracionIVA = CInt(Nz(Me.GrdDeclaraciones.GetValue("NDeclaracionIVA"), 0))

            Case enumFichPeriodoDeclaracion.Tasas

                StDatos.FechaDesde = Me.GrdDeclaraciones.GetValue("FechaDesde")
                StDatos.FechaHasta = Me.GrdDeclaraciones.GetValue("FechaHasta")
        End Select
        If Length(StDatos.Mes) > 0 Then StDatos.DescMes = RecuperarDescripcionEnumerado("enumcamesaño", StDatos.Mes)
        StDatos.TipoSalida = CType(CurrentRow("TipoSalida"), enumTipoSalidaFicheroDeclaracion)

        'Comprobar si es el modelo de Datos Guardados
        Dim oGuardados As New DataFichDeclaDatos
        ' Saved-data models are flagged on StDatos here instead of through the CrearFicheroFich
        ' argument used by AccionVolverAGenerar.
        If oGuardados.CheckModelo(CStr(CurrentRow("IDModelo"))) Then
            StDatos.EsFicheroModeloDeclaDatos = True
        End If

        If ComprobarDeclaCompSust(StDatos) Then
            Dim StrInfoFichero As FicherosModeloDetalle.EstDatosFichero
            StrInfoFichero = General.ProcessGenFichero(StDatos)
            StrInfoFichero.StrRutaFichero = CStr(Me.GrdDeclaraciones.GetValue("RutaFichero"))

            Dim bFichTxtOK As Boolean = False
            If General.ComprobarExistenciaFichero(StrInfoFichero, StDatos) Then
                If General.CrearFicheroFich(StrInfoFichero, StDatos, True) Then
                    Dim bEsModeloBILA As Boolean = EsModeloBILA()
                    If bEsModeloBILA Then
                        BILA_GenerarFicherosModelo()
                    End If

                    'con esto buscamos que se recarguen las columnas de diseño y se muestre el contenido de las nuevas columnas
                    Me.Requery.InvokeOnClick()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' True only when the model's Impresion flag is set and its Informe path contains both "jar"
    ''' and "BILA", ignoring case; for example Informe "modulo_bila.JAR" qualifies, while a plain
    ''' report name does not.
    ''' </summary>
    Protected Overridable Function EsModeloBILA() As Boolean
        ' A null Impresion counts as False, so such models never take the external-module path.
        If Nz(Me.CurrentRow("Impresion"), False) Then
            If Length(Me.CurrentRow("Informe")) > 0 AndAlso _
               InStr(1, CStr(Me.CurrentRow("Informe")), "jar", CompareMethod.Text) > 0 AndAlso _
               InStr(1, CStr(Me.CurrentRow("Informe")), "BILA", CompareMethod.Text) > 0 Then
                Return True
            End If
        End If
        Return False
    End Function

    Private Sub DefinicionModelo()
        ExpertisApp.OpenForm("GRDFICHMOD")
    End Sub

    ''' <summary>
    ''' Opens the model detail form filtered to the current model's ID.
    ''' </summary>
    Private Sub PlantillaModelo()
        ExpertisApp.OpenForm("MNTOFICH", New FilterItem("IDModelo", FilterOperator.Equal, CurrentRow("IDModelo")))
    End Sub

    ''' <summary>
    ''' Captura la descripción del mes dado un ejercicio y secuencia
    ''' </summary>
    ''' <param name="StrEjercicio"></param>
    ''' <param name="IntSecuencia"></param>
    ''' <returns></returns>
    Private Function LoadDescMes(ByVal StrEjercicio As String, ByVal IntSecuencia As Integer) As String

        ' With the accounting flag on, the description comes from the first Cierre row for this
        ' exercise and sequence, and an empty string when no row matches. Without it, the
        ' description comes from the month enum by sequence number.
        With New Parametro
            If .Contabilidad Then
                Dim dtCierre As DataTable
                Dim oFiltro As New Filter
                oFiltro.Add("IDEjercicio", FilterOperator.Equal, StrEjercicio)
                oFiltro.Add("Secuencia", FilterOperator.Equal, IntSecuencia)

                Dim oBHelper As New Cierre
                dtCierre = oBHelper.Filter(oFiltro)

                If Not dtCierre Is Nothing AndAlso dtCierre.Rows.Count > 0 Then
                    Return CStr(dtCierre.Rows(0).Item("DescMesCierre"))
                End If
            Else
                Return RecuperarDescripcionEnumerado("enumcaMesAño", IntSecuencia)
            End If
        End With
        Return String.Empty

    End Function

#End Region

#Region "Informes"

    ''' <summary>
    ''' Four mutually exclusive branches: jar-based models just show the outputs of the last
    ''' external run; models with a configured Informe prepare data, confirm and print, or generate
    ''' letters for 347; 320G rows without Informe pick a report from the file parameters; every
    ''' other case opens the declaration's log file.
    ''' </summary>
    Protected Overridable Sub AccionVerInforme()

        Dim bEsModeloBILA As Boolean = EsModeloBILA()

        If bEsModeloBILA Then
            BILA_ImprimirModelo()
        ElseIf Length(Me.CurrentRow("Informe")) > 0 Then
            Dim StDatos As FicherosModeloDetalle.EstFinalDataFile = PrepararInformacionInforme()
            ' PrepararInformacionInforme returns Nothing after showing its own message when
            ' required period data is missing, and then nothing else happens.
            If Not StDatos Is Nothing Then

                Dim oRpt As New Report(CStr(Me.CurrentRow("Informe")))
                ' The report must resolve to a file name and the user must confirm before the data
                ' task runs.
                If Not oRpt Is Nothing AndAlso Length(oRpt.FileName) > 0 AndAlso ExpertisApp.GenerateMessage("¿Desea lanzar el Informe del registro seleccionado?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                    Dim bLanzarInforme As Boolean = True
                    Dim data As FicherosModeloDetalle.DataImprimirInformesFicherosResult = ExpertisApp.ExecuteTask(Of FicherosModeloDetalle.EstFinalDataFile, FicherosModeloDetalle.DataImprimirInformesFicherosResult)(AddressOf FicherosModeloDetalle.ImprimirInformesFicheros, StDatos)
                    If Not data Is Nothing Then

                        ' For 320G the report is replaced according to the Modelo of the first
                        ' FicheroParametros row: "320" gives report "320G" and "330" gives "330G".
                        ' Any other non-empty value leaves the name empty, and an empty Modelo
                        ' keeps the configured report.
                        If Me.GrdDeclaraciones.GetValue("IDTipoFichero") = "320G" Then
                            Dim InformeAImprimir As String = String.Empty
                            ' Filter with no criteria reads all parameter rows; only the first
                            ' row's Modelo is used, and a null value becomes an empty string.
                            Dim ModeloAnterior As String = CStr(Nz(New FicheroParametros().Filter(CType(Nothing, IFilter), Nothing, Nothing).Rows(0).Item("Modelo"), String.Empty))

                            If ModeloAnterior.Length > 0 Then
                                Select Case ModeloAnterior
                                    Case "320"
                                        InformeAImprimir = "320G"
                                    Case "330"
                                        InformeAImprimir = "330G"
                                End Select

                                oRpt = New Report(InformeAImprimir)
                            End If
                        End If

                        If Not data.Formulas Is Nothing AndAlso data.Formulas.Count > 0 Then
                            'Fórmula
                            For Each strFormula As String In data.Formulas.Keys
                                ' Every formula key returned by the task must exist by name in the
                                ' report's formula collection.
                                oRpt.Formulas(strFormula).Text = CStr(data.Formulas(strFormula))
                            Next
                        End If
                        If Not data.Parameters Is Nothing AndAlso data.Parameters.Count > 0 Then
                            'Parámetros
                            For Each StrParameter As String In data.Parameters.Keys
                                oRpt.Parameters(StrParameter).Values.Add(data.Parameters(StrParameter))
                            Next
                        End If

                        ' For file types containing "347" (so 347G too) with returned data,
                        ' answering Yes switches from printing to letter generation by clearing
                        ' bLanzarInforme.
                        If Not data.DataSource Is Nothing AndAlso Not data.DataSource.Tables Is Nothing AndAlso data.DataSource.Tables.Count > 0 AndAlso _
                           InStr(CStr(Me.GrdDeclaraciones.GetValue("IDTipoFichero")), "347") > 0 AndAlso _
                           ExpertisApp.GenerateMessage("¿Desea generar cartas informativas a clientes y proveedores?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                            bLanzarInforme = False
                        End If
                    End If

                    If bLanzarInforme AndAlso Not data Is Nothing Then
                        If Not data.DataSource Is Nothing AndAlso Not data.DataSource.Tables Is Nothing AndAlso data.DataSource.Tables.Count > 0 Then
                            'Carga las Tablas del ReportSource 
                            oRpt.DataSource = data.DataSource.Tables(0).Copy

                            If data.DataSource.Tables.Count > 1 Then
                                ' Each further table goes to the subreport whose name equals its
                                ' TableName; tables without a name are skipped.
                                For intIndice As Integer = 1 To data.DataSource.Tables.Count - 1
                                    If Length(data.DataSource.Tables(intIndice).TableName) > 0 Then
                                        Dim StrTableName As String = data.DataSource.Tables(intIndice).TableName
                                        oRpt.Subreports(StrTableName).DataSource = data.DataSource.Tables(StrTableName).Copy
                                    End If
                                Next
                            End If
                        End If
                        ExpertisApp.OpenReport(oRpt)
                    Else
                        ' Reached when bLanzarInforme is False or data is Nothing. The flag is
                        ' cleared only inside the data check above, so data is set whenever
                        ' letters are generated here.
                        If InStr(CStr(Me.GrdDeclaraciones.GetValue("IDTipoFichero")), "347") > 0 AndAlso Not bLanzarInforme Then
                            ' The "Declarado" table of the task result feeds the lookup of client
                            ' and supplier details.
                            Dim oInfos As Business.Ficheros.General.DataGenerarCartas = _
                                        ExpertisApp.ExecuteTask(Of DataTable, Business.Ficheros.General.DataGenerarCartas)(AddressOf Business.Ficheros.General.CompletarInformacionClientesProveedores, data.DataSource.Tables("Declarado"))

                            ' Arguments for the letters form; the client and supplier tables are
                            ' added only when the lookup returned a result.
                            Dim hstTask As New Hashtable
                            hstTask.Add("IDTipoFichero", StDatos.IDTipoFichero)
                            hstTask.Add("AñoDeclaracionIVA", StDatos.AñoDeclaracionIVA)
                            If Not oInfos Is Nothing Then
                                hstTask.Add("Clientes", oInfos.dtClientes)
                                hstTask.Add("Proveedores", oInfos.dtProveedores)
                            End If

                            Const strFormName As String = "MNTOGENCARTAS347"

                            ' Any open letters form is closed first so the new one starts with
                            ' these arguments.
                            If ExpertisApp.IsFormOpen(strFormName) Then
                                ExpertisApp.CloseForm(strFormName)
                            End If
                            ExpertisApp.OpenForm(strFormName, Nothing, hstTask)
                        End If
                        Me.Cursor = Cursors.Default
                    End If
                End If
            End If

        ElseIf Me.GrdDeclaraciones.GetValue("IDTipoFichero") = "320G" Then
            Dim StDatos As FicherosModeloDetalle.EstFinalDataFile = PrepararInformacionInforme()

            ' Same parameter-based choice of report as above, but without confirmation and without
            ' a data source: only formulas and parameters are applied before opening.
            Dim InformeAImprimir As String = String.Empty

            Dim ModeloAnterior As String = CStr(Nz(New FicheroParametros().Filter(CType(Nothing, IFilter), Nothing, Nothing).Rows(0).Item("Modelo"), String.Empty))

            If ModeloAnterior.Length > 0 Then
                Select Case ModeloAnterior
                    Case "320"
                        InformeAImprimir = "320G"
                    Case "330"
                        InformeAImprimir = "330G"
                End Select

                Dim oRpt As New Report(InformeAImprimir)

                Dim data As FicherosModeloDetalle.DataImprimirInformesFicherosResult = ExpertisApp.ExecuteTask(Of FicherosModeloDetalle.EstFinalDataFile, FicherosModeloDetalle.DataImprimirInformesFicherosResult)(AddressOf FicherosModeloDetalle.ImprimirInformesFicheros, StDatos)
                If Not data Is Nothing Then
                    If Not data.Formulas Is Nothing AndAlso data.Formulas.Count > 0 Then
                        'Fórmula
                        For Each strFormula As String In data.Formulas.Keys
                            oRpt.Formulas(strFormula).Text = CStr(data.Formulas(strFormula))
                        Next
                    End If
                    If Not data.Parameters Is Nothing AndAlso data.Parameters.Count > 0 Then
                        'Parámetros
                        For Each StrParameter As String In data.Parameters.Keys
                            oRpt.Parameters(StrParameter).Values.Add(data.Parameters(StrParameter))
                        Next
                    End If
                    ExpertisApp.OpenReport(oRpt)
                End If

            End If

        Else
            ' Fallback for models without a report: GetNameFicheroLog derives a log path from the
            ' declaration file. An empty result means no report is set up, and a missing file
            ' means the declaration has not been generated yet.
            Dim NombreFichero As String = CStr(Me.GrdDeclaraciones.GetValue("RutaFichero") & "\" & Me.GrdDeclaraciones.GetValue("NombreFichero"))
            Dim strFileFichero As String = General.GetNameFicheroLog(NombreFichero)
            If Length(strFileFichero) > 0 Then
                If File.Exists(strFileFichero) Then
                    Shell("notepad """ & strFileFichero & """", AppWinStyle.MaximizedFocus)
                Else
                    ExpertisApp.GenerateMessage("Debe generar el fichero desde la acción del formulario. Se cancelará el informe.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                ExpertisApp.GenerateMessage("No se ha configurado un informe para el modelo actual.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Builds the report input from the selected row and the current model. It returns Nothing
    ''' through Exit Function, after a message, when a Recap or Tasas declaration lacks the period
    ''' data it needs.
    ''' </summary>
    Protected Overridable Function PrepararInformacionInforme() As FicherosModeloDetalle.EstFinalDataFile

        Dim StDatos As New FicherosModeloDetalle.EstFinalDataFile
        StDatos.IDTipoFichero = CStr(Me.GrdDeclaraciones.GetValue("IDTipoFichero"))
        If Length(Me.GrdDeclaraciones.GetValue("Mes")) > 0 Then StDatos.Mes = CInt(Me.GrdDeclaraciones.GetValue("Mes"))
        ' The description is looked up only for a positive month, so rows without a month get no
        ' DescMes.
        If Nz(StDatos.Mes, 0) > 0 Then StDatos.DescMes = RecuperarDescripcionEnumerado("enumcamesaño", StDatos.Mes)
        StDatos.Año = CInt(Me.GrdDeclaraciones.GetValue("Ejercicio"))
        StDatos.AñoDeclaracionIVA = CInt(Me.GrdDeclaraciones.GetValue("AñoDeclaracionIVA"))
        If Length(Me.GrdDeclaraciones.GetValue("NDeclaracionIVA")) > 0 Then StDatos.NDeclaracionIVA = CInt(Me.GrdDeclaraciones.GetValue("NDeclaracionIVA"))
        If Length(Me.GrdDeclaraciones.GetValue("Trimestre")) > 0 Then StDatos.Trimestre = CType(CInt(Me.GrdDeclaraciones.GetValue("Trimestre")), EnumTrimestreDeclaracion)
        StDatos.TextoTrimestre = CStr(Nz(Me.GrdDeclaraciones.GetValue("TextoTrimestre"), String.Empty))
        StDatos.CodAdmon = CStr(Nz(Me.GrdDeclaraciones.GetValue("CodAdmon"), String.Empty))
        StDatos.EscribirEnLinea = CBool(CurrentRow("EscribirEnLinea"))
        StDatos.PeriodoDeclaracion = CType(CurrentRow("PeriodoDeclaracion"), enumFichPeriodoDeclaracion)
        StDatos.TipoSalida = CType(CurrentRow("TipoSalida"), enumTipoSalidaFicheroDeclaracion)

        Select Case StDatos.PeriodoDeclaracion
            Case enumFichPeriodoDeclaracion.Recap
                ' Recap requires a year always, and a number unless ChkAnual is checked. With
                ' ChkAnual checked, a year set and an empty number, NDeclaracionIVA becomes 1
                ' below.
                If Length(Me.GrdDeclaraciones.GetValue("AñoDeclaracionIVA")) = 0 OrElse _
                   (Not Me.ChkAnual.Checked AndAlso Length(Me.GrdDeclaraciones.GetValue("NDeclaracionIVA")) = 0) Then
                    ExpertisApp.GenerateMessage("No se ha indicado el Año o Nº Declaración. Se cancelará el informe.")
                    Exit Function
                End If
                StDatos.AñoDeclaracionIVA = CInt(Me.GrdDeclaraciones.GetValue("AñoDeclaracionIVA"))
                StDatos.NDeclaracionIVA = CInt(Nz(Me.GrdDeclaraciones.GetValue("NDeclaracionIVA"), 1))
            Case enumFichPeriodoDeclaracion.Tasas

                ' Tasas requires both ends of the date range; either one empty cancels the report.
                If Length(Me.GrdDeclaraciones.GetValue("FechaDesde")) = 0 OrElse Length(Me.GrdDeclaraciones.GetValue("FechaHasta")) = 0 Then
                    ExpertisApp.GenerateMessage("No se ha indicado el Período de Declaración. Se cancelará el informe.")
                    Exit Function
                End If

                StDatos.FechaDesde = Me.GrdDeclaraciones.GetValue("FechaDesde")
                StDatos.FechaHasta = Me.GrdDeclaraciones.GetValue("FechaHasta")
        End Select

        Return StDatos
    End Function

    ''' <summary>
    ''' After confirmation, deletes the previous PDF and error file, writes a config file and runs
    ''' the jar twice: first with the internet-file entry, then with the PDF entry. It ends by
    ''' calling BILA_ImprimirModelo to show whichever output now exists.
    ''' </summary>
    Protected Overridable Sub BILA_GenerarFicherosModelo()

        Dim mensaje As String = "Se he detectado un modelo de Bizkaia, se llevará a cabo la generación con el módulo de BILA que debe tener previamente instalado en su máquina.{0}¿Desea continuar?"
        Dim resultadoPrueba As DialogResult = ExpertisApp.GenerateMessage(mensaje, MessageBoxButtons.YesNo, MessageBoxIcon.Question, ControlChars.NewLine)
        If resultadoPrueba = Windows.Forms.DialogResult.Yes Then
            Me.Cursor = Cursors.WaitCursor

            ' This and strFicheroConfig both resolve to the declaration file path; the first is
            ' passed as the data file (ficherodatos=) and the second as the internet file name.
            Dim strRutaFicheroConfig As String = IO.Path.Combine(CStr(Me.GrdDeclaraciones.GetValue("RutaFichero")), CStr(Me.GrdDeclaraciones.GetValue("NombreFichero")))
            Dim strNombreFicheroErrores As String = IO.Path.Combine(CStr(Me.GrdDeclaraciones.GetValue("RutaFichero")), CStr(Me.GrdDeclaraciones.GetValue("NombreFichero") & cnID_FICHERO_ERRORES & cnEXTENSION_TXT))
            Dim strNombreFicheroPDF As String = IO.Path.Combine(CStr(Me.GrdDeclaraciones.GetValue("RutaFichero")), CStr(Me.GrdDeclaraciones.GetValue("NombreFichero") & cnEXTENSION_PDF))
            Dim strFicheroConfig As String = IO.Path.Combine(CStr(Me.GrdDeclaraciones.GetValue("RutaFichero")), CStr(Me.GrdDeclaraciones.GetValue("NombreFichero")))

            ' Removing old outputs first ensures BILA_ImprimirModelo reports only what this run
            ' produced.
            If File.Exists(strNombreFicheroPDF) Then
                File.Delete(strNombreFicheroPDF)
            End If
            If File.Exists(strNombreFicheroErrores) Then
                File.Delete(strNombreFicheroErrores)
            End If

            Dim strFileConfig As String
            ' Mes and Trimestre are concatenated with String.Empty so null cells become "", and
            ' the constructor then leaves those fields unset.
            Dim BilaConfigData As New DataCrearFicheroConfigBILA(CStr(CurrentRow("IDModelo")), CStr(Me.GrdDeclaraciones.GetValue("Ejercicio")), CStr(Me.GrdDeclaraciones.GetValue("RutaFichero")), strRutaFicheroConfig, strNombreFicheroErrores, _
                                                                 "", strFicheroConfig, CStr(Me.GrdDeclaraciones.GetValue("Mes") & String.Empty), CStr(Me.GrdDeclaraciones.GetValue("Trimestre") & String.Empty))
            ' First config: no ficheropdf line, and a ficherointernet line holding the declaration
            ' path, given the model-code extension when it has none.
            strFileConfig = BILA_CrearFicheroConfig(BilaConfigData)

            'Paso 1: Validación del listín (en vez de mandarle el PDF le mando el fichero de configuración)
            Dim paramModuloImpresion = New List(Of String)()
            paramModuloImpresion.Add(CStr(CurrentRow("Informe")))
            paramModuloImpresion.Add(strFileConfig)
            ' The arguments are the jar path from Informe and the config path;
            ' EjecutarModuloImpresion adds -jar and blocks until java exits, so the second pass
            ' starts only after the first has finished.
            EjecutarModuloImpresion(cnPROGRAMA_JAVA, paramModuloImpresion)

            'Paso 2: Obtenemos el pdf. Esto genera en el fichero de config que el listin es correcto
            BilaConfigData.NombreFicheroInternet = String.Empty
            BilaConfigData.NombreFicheroPDF = strNombreFicheroPDF
            strFileConfig = BILA_CrearFicheroConfig(BilaConfigData)
            EjecutarModuloImpresion(cnPROGRAMA_JAVA, paramModuloImpresion)

            Me.Cursor = Cursors.Default

            BILA_ImprimirModelo()

        End If
    End Sub

    ''' <summary>
    ''' Opens the PDF and, separately, the error text with their default programs when present; both
    ''' can open after one run, and a warning is shown only when neither file exists.
    ''' </summary>
    Protected Overridable Sub BILA_ImprimirModelo()
        Dim strFicheroErrores As String = IO.Path.Combine(CStr(Me.GrdDeclaraciones.GetValue("RutaFichero")), CStr(Me.GrdDeclaraciones.GetValue("NombreFichero") & cnID_FICHERO_ERRORES & cnEXTENSION_TXT))
        Dim strFicheroListin As String = IO.Path.Combine(CStr(Me.GrdDeclaraciones.GetValue("RutaFichero")), CStr(Me.GrdDeclaraciones.GetValue("NombreFichero") & cnEXTENSION_PDF))

        If File.Exists(strFicheroListin) Then
            System.Diagnostics.Process.Start(strFicheroListin)
        End If

        If File.Exists(strFicheroErrores) Then
            ExpertisApp.GenerateMessage("Han ocurrido errores en el intento de generación del impreso.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            System.Diagnostics.Process.Start(strFicheroErrores)
        End If

        If Not File.Exists(strFicheroListin) AndAlso Not File.Exists(strFicheroErrores) Then
            ExpertisApp.GenerateMessage("No se han detectado el Fichero de impresión, o bien, el Fichero de errores de la generación.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' Quotes each parameter and joins them with spaces, e.g. ["a.jar","b.config"] with java.exe
    ''' gives -jar "a.jar" "b.config". It starts the program hidden and waits for it to exit; an
    ''' empty or Nothing list starts nothing.
    ''' </summary>
    Protected Overridable Sub EjecutarModuloImpresion(ByVal NombrePrograma As String, ByVal parameters As List(Of String))
        If Not parameters Is Nothing AndAlso parameters.Count > 0 Then
            Dim strParameters As String = String.Empty
            For Each StrParam As String In parameters
                strParameters &= """" & StrParam & """" & Space(1)
            Next


            Dim strOpcionAEjecutar As String = String.Empty
            ' -jar is added only for java.exe whose first parameter has a .jar extension; the
            ' extension comparison follows Option Compare Text.
            If NombrePrograma = cnPROGRAMA_JAVA AndAlso System.IO.Path.HasExtension(parameters(0)) AndAlso IO.Path.GetExtension(parameters(0)) = cnEXTENSION_JAR Then
                strOpcionAEjecutar = cnOPCION_JAVA_JAR & Space(1)
            End If

            Dim proc As New System.Diagnostics.Process()
            proc.EnableRaisingEvents = False
            proc.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            proc.StartInfo.FileName = NombrePrograma
            proc.StartInfo.Arguments = strOpcionAEjecutar & strParameters
            proc.Start()
            proc.WaitForExit()
        End If
    End Sub

    ''' <summary>
    ''' Writes a key=value file under a [PARAMETROS] section, named IDModelo plus ".config" in
    ''' RutaFicheroConfig, overwriting any earlier one, and returns its full path.
    ''' </summary>
    Protected Overridable Function BILA_CrearFicheroConfig(ByVal data As DataCrearFicheroConfigBILA) As String
        Dim strNombreFicheroConfig As String
        Dim strExtension As String
        Dim Posicion As String = CStr(3)

        'esto hay que hacerlo así para evitar algunos errores derivados de que en el tipo de fichero se registra el color
        strNombreFicheroConfig = IO.Path.Combine(data.RutaFicheroConfig, data.IDModelo & cnEXTENSION_CONFIG)
        ' The modelo key is the first three characters of IDModelo: "347G" gives "347", and
        ' shorter IDs are taken whole.
        strExtension = Strings.Left(data.IDModelo, CInt(Posicion))

        Dim swFicheroConfig As StreamWriter = New StreamWriter(strNombreFicheroConfig, False)

        swFicheroConfig.WriteLine("[PARAMETROS]")
        swFicheroConfig.WriteLine("modelo=" & strExtension)
        swFicheroConfig.WriteLine("ejercicio=" & data.IDEjercicio)
        Dim strPeriodo As String
        ' Period is the month with "M" (3 gives "3M"); failing that, the quarter with "T" (2 gives
        ' "2T"); otherwise "0". The month wins when both are set.
        If Length(data.Mes) > 0 Then
            strPeriodo = data.Mes & "M"
        ElseIf Length(data.Trimestre) > 0 Then
            strPeriodo = data.Trimestre & "T"
        Else
            strPeriodo = "0"
        End If
        swFicheroConfig.WriteLine("periodo=" & strPeriodo)
        swFicheroConfig.WriteLine("ficherodatos=" & data.NombreFicheroDatos)
        swFicheroConfig.WriteLine("ficheroerrores=" & data.NombreFicheroErrores)
        swFicheroConfig.WriteLine("idioma=C")
        If Length(data.NombreFicheroPDF) > 0 Then swFicheroConfig.WriteLine("ficheropdf=" & data.NombreFicheroPDF)
        If Length(data.NombreFicheroInternet) > 0 Then
            ' An internet file name without an extension gets "." plus the three-character model
            ' code: "DECL" for model "347G" becomes "DECL.347".
            If Not System.IO.Path.HasExtension(data.NombreFicheroInternet) Then
                data.NombreFicheroInternet = data.NombreFicheroInternet & "." & strExtension
            End If
            swFicheroConfig.WriteLine("ficherointernet=" & data.NombreFicheroInternet)
        End If
        swFicheroConfig.WriteLine("formatodatos=")
        swFicheroConfig.WriteLine("mostrarpantallaprogreso=S")
        swFicheroConfig.WriteLine("ficherounidad=")
        ' Closing flushes the writer; the file must be complete before java reads it in
        ' EjecutarModuloImpresion.
        swFicheroConfig.Close()

        Return strNombreFicheroConfig

    End Function

#End Region

#Region "FormActions para la incorporación de formularios"

    'Form Datos Modelo Periodico
    Private Sub Closing_FrmFichDecla(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)
        ' The sender must be a MntoFicherosDeclaracionDatos, and a ResultOK close triggers
        ' VolverAGenerarFichero. The flag reset and ComprobarFormDatosCerrado then unlock this
        ' form, and the handler is removed so a later close cannot regenerate twice.
        Dim oMntoDatos As MntoFicherosDeclaracionDatos
        oMntoDatos = CType(sender, MntoFicherosDeclaracionDatos)
        If oMntoDatos.ResultOK Then
            VolverAGenerarFichero()
        End If

        MBlnFrmDatosClosed = True
        ComprobarFormDatosCerrado()
        RemoveHandler FrmFichDecla.FormClosed, AddressOf Closing_FrmFichDecla
    End Sub

    ''' <summary>
    ''' Locks or unlocks every command of the first command bar except OK and Cancel, together with
    ''' the declarations panel, according to MBlnFrmDatosClosed; the warning label is visible only
    ''' while locked.
    ''' </summary>
    Private Sub ComprobarFormDatosCerrado()
        If Not MBlnFrmDatosClosed Then
            Dim CmdBB As Janus.Windows.UI.CommandBars.UICommand
            For Each CmdBB In UiCommandManager1.CommandBars(0).Commands
                If CmdBB.Key <> "OK" AndAlso CmdBB.Key <> "Cancel" Then
                    CmdBB.IsEnabled = False
                End If
            Next

            FrmDeclaRealizadas.Enabled = False
            ' The label is restyled with a bold 12 point font on dark grey each time the form is
            ' locked.
            Dim Fuente As New Font("Verdana", 12, FontStyle.Bold)
            LblWarning.Font = Fuente
            LblWarning.BackColor = Color.DarkGray
            LblWarning.Visible = True

        Else

            Dim CmdBB As Janus.Windows.UI.CommandBars.UICommand
            For Each CmdBB In UiCommandManager1.CommandBars(0).Commands
                If CmdBB.Key <> "OK" AndAlso CmdBB.Key <> "Cancel" Then
                    CmdBB.IsEnabled = True
                End If
            Next
            FrmDeclaRealizadas.Enabled = True
            LblWarning.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Every activation resets FilterCriteria to Declaracion = True, so only models flagged as
    ''' declarations are browsed.
    ''' </summary>
    Private Sub MntoFicherosDeclaracion_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated

        Dim filter As New Filter

        filter.Add("Declaracion", FilterOperator.Equal, True)

        FilterCriteria = filter

    End Sub

    ''' <summary>
    ''' Enums go first so the Trimestre and Mes columns have their lookups before any row is shown.
    ''' </summary>
    Private Sub MntoFicherosDeclaracion_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        LoadEnums()
        LoadFormActions()
        LoadToolbarButtons()
    End Sub

    ''' <summary>
    ''' Fetches the programs linked to the current model as a task and adds one context-menu command
    ''' per program, keyed by a fresh GUID and tagged with its info object. The caption is the
    ''' translated Descripcion, or AliasPrograma when Descripcion is null.
    ''' </summary>
    Protected Overridable Sub LoadInfoDeclaracion()
        '¿Habrá más de un programa para un modelo ?
        Me.mProgramasModelo = ExpertisApp.ExecuteTask(Of String, List(Of DataFicherosModeloInfo))(AddressOf FicherosModeloInfo.GetProgramasModelo, CStr(CurrentRow("IDModelo")))

        If Not mProgramasModelo Is Nothing Then
            For Each row As DataFicherosModeloInfo In mProgramasModelo
                row.ID = Guid.NewGuid.ToString
                Dim oCmd As New Janus.Windows.UI.CommandBars.UICommand(row.ID, ExpertisApp.Traslate(CStr(Nz(row.Descripcion, row.AliasPrograma))))
                oCmd.Tag = row
                oCmd.Image = ExpertisApp.GetPicture("view_next.ico", ExpertisApp.DefaultImagePath)
                ' Action_Click finds the program to open through the Tag set above.
                AddHandler oCmd.Click, AddressOf Action_Click
                GrdDeclaraciones.UiCommandManager1.ContextMenus("LinesContextMenu").Commands.Add(oCmd)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Runs after the Navigating handler has removed the previous model's commands, so the context
    ''' menu holds only the new model's programs.
    ''' </summary>
    Private Sub MntoFicherosDeclaracion_Navigated(ByVal sender As Object, ByVal e As NavigatedEventArgs) Handles Me.Navigated
        ComprobarModelo()
        ConfigActions()
        LoadInfoDeclaracion()

    End Sub

    Private Sub GrdDeclaraciones_Click(ByVal sender As Object, ByVal e As EventArgs) Handles GrdDeclaraciones.Click
        'No puedo usar lo de 2 doble clicks porque esta activo el Select entero + doble click para edicion de celda

        Dim mouseGrid As Janus.Windows.GridEX.GridArea = Me.GrdDeclaraciones.HitTest()

        If Not mouseGrid = Janus.Windows.GridEX.GridArea.Cell Then Exit Sub

        ' Only clicks on a data cell reach this point; the column key then selects the action, and
        ' clicks in any other column are ignored.
        Dim col As Janus.Windows.GridEX.GridEXColumn = CType(Me.GrdDeclaraciones.ColumnFromPoint(), Janus.Windows.GridEX.GridEXColumn)
        If IsNothing(col) Then Exit Sub

        Select Case col.Key
            Case "VerInforme"
                AccionVerInforme()
            Case "VerFichero"
                AccionVerFichero()
            Case "VolverAGenerar"
                AccionVolverAGenerar()
        End Select
    End Sub

    ''' <summary>
    ''' Reads the program info from the clicked command's Tag through late binding, closes any open
    ''' instance of that program and reopens it with arguments. IDModelo is always sent; the
    ''' remaining filters are added only when the program's flags ask for them.
    ''' </summary>
    Protected Overridable Sub Action_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs)

        If Not sender.tag Is Nothing AndAlso TypeOf sender.tag Is DataFicherosModeloInfo Then
            Dim oUiCommandInfo As DataFicherosModeloInfo = CType(sender.tag, DataFicherosModeloInfo)

            If ExpertisApp.IsFormOpen(oUiCommandInfo.AliasPrograma) Then
                ExpertisApp.CloseForm(oUiCommandInfo.AliasPrograma)
            End If

            Dim Task As New Hashtable
            Task("IDModelo") = Me.TxtIDModelo.Text
            If oUiCommandInfo.FiltroFechaDesde Then Task("FechaDesde") = Me.GrdDeclaraciones.Value("FechaDesde")
            If oUiCommandInfo.FiltroFechaHasta Then Task("FechaHasta") = Me.GrdDeclaraciones.Value("FechaHasta")
            If oUiCommandInfo.FiltroNDeclaracionIVA Then Task("NDeclaracionIVA") = Me.GrdDeclaraciones.Value("NDeclaracionIVA")
            If oUiCommandInfo.FiltroAñoDeclaracionIVA Then Task("AñoDeclaracionIVA") = Me.GrdDeclaraciones.Value("AñoDeclaracionIVA")
            ' Declarado, CEE and Extranjero are passed as enumBoolean.True, never as False; an
            ' unset flag simply omits the key.
            If oUiCommandInfo.FiltroDeclarado Then Task("Declarado") = enumBoolean.True
            If oUiCommandInfo.FiltroCEE Then Task("CEE") = enumBoolean.True
            If oUiCommandInfo.FiltroExtranjero Then Task("Extranjero") = enumBoolean.True
            ExpertisApp.OpenForm(oUiCommandInfo.AliasPrograma, , Task)

        End If

    End Sub

    ''' <summary>
    ''' Removes the commands added by LoadInfoDeclaracion, looking each one up by its GUID key,
    ''' before the form moves to another model.
    ''' </summary>
    Protected Overridable Sub MntoFicherosDeclaracion_Navigating(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatingEventArgs) Handles Me.Navigating

        If Not Me.mProgramasModelo Is Nothing Then
            For Each row As DataFicherosModeloInfo In mProgramasModelo
                GrdDeclaraciones.UiCommandManager1.ContextMenus("LinesContextMenu").Commands.Remove(GrdDeclaraciones.UiCommandManager1.ContextMenus("LinesContextMenu").Commands(row.ID))
            Next
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Carries the values BILA_CrearFicheroConfig writes into the config file;
    ''' BILA_GenerarFicherosModelo changes NombreFicheroPDF and NombreFicheroInternet between its
    ''' two passes.
    ''' </summary>
    Public Class DataCrearFicheroConfigBILA
        Public IDModelo As String
        Public IDEjercicio As String
        Public RutaFicheroConfig As String
        Public NombreFicheroDatos As String
        Public NombreFicheroErrores As String
        Public NombreFicheroPDF As String
        Public NombreFicheroInternet As String
        Public Mes As String
        Public Trimestre As String

        ''' <summary>
        ''' The optional text values are stored only when non-empty, so an empty argument leaves the
        ''' field Nothing.
        ''' </summary>
        Public Sub New(ByVal IDModelo As String, ByVal IDEjercicio As String, ByVal RutaFicheroConfig As String, ByVal NombreFicheroDatos As String, ByVal NombreFicheroErrores As String, Optional ByVal NombreFicheroPDF As String = "", Optional ByVal NombreFicheroInternet As String = "", Optional ByVal Mes As String = "", Optional ByVal Trimestre As String = "")
            Me.IDModelo = IDModelo
            Me.IDEjercicio = IDEjercicio
            Me.RutaFicheroConfig = RutaFicheroConfig
            Me.NombreFicheroDatos = NombreFicheroDatos
            Me.NombreFicheroErrores = NombreFicheroErrores

            If Length(NombreFicheroPDF) > 0 Then
                Me.NombreFicheroPDF = NombreFicheroPDF
            End If

            If Length(NombreFicheroInternet) > 0 Then
                Me.NombreFicheroInternet = NombreFicheroInternet
            End If

            If Length(Mes) > 0 Then
                Me.Mes = Mes
            End If

            If Length(Trimestre) > 0 Then
                Me.Trimestre = Trimestre
            End If
        End Sub
    End Class


End Class
