' Runs the 347 and 349 outputs. Each output is either a customer or supplier report opened through
' ExpertisApp, or a text file built by GenerarFicheros and written by GuardarFichero.
' SettingsCombos runs on Load and fills the year and quarter combos. In the 349 tab,
' ActualizarListasCambiosControles calls LlenarListas whenever the year or a checkbox changes, so
' the declaration-range combos only offer numbers from the sources the ticked outputs use. Both
' accept handlers share intNumeroDecimales, which is loaded lazily once, and SaveFileDialog1,
' whose FileName is the output path.
Option Compare Text
Option Explicit On
#Region "Imports necessaires"
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Negocio
Imports System.IO
#End Region

Public Class InformeTesoreria

    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region "Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#End Region

#Region "Campos"
    ''Constantes para identificar informes
    Private cnDATABASEALIAS_INFORME347_CLIENTE As String = "347CLI"
    ''' <summary>
    ''' Report aliases passed to the Report constructor. The 347 pair is used by cmbAceptar_Click
    ''' and the 349 pair by cmbAceptar2_Click.
    ''' </summary>
    Private cnDATABASEALIAS_INFORME347_PROVEEDOR As String = "347PRV"
    Private cnDATABASEALIAS_INFORME349_CLIENTE As String = "349CLI"
    Private cnDATABASEALIAS_INFORME349_PROVEEDOR As String = "349PRO"
    ''' <summary>
    ''' A value of -1 means the currency decimals have not been read yet. The first report run from
    ''' either tab fills it through DecimalesMonedaA, and later runs reuse it for the life of the
    ''' form.
    ''' </summary>
    Private intNumeroDecimales As Integer = -1

#End Region
#Region " Controles"

    Private Sub InformeTesoreria_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The combos must be bound before the user can pick anything, because both accept handlers
        ' read their Value directly.
        SettingsCombos()

    End Sub

    ''' <summary>
    ''' Builds three independent data sources. The first is a fixed year window for the 347 tab. The
    ''' second is the distinct declaration years found in frmDeclaracion347349 for the 349 tab. The
    ''' third is a quarter list.
    ''' </summary>
    Private Sub SettingsCombos()
        'En el combo de año metemos todos desde tres años hacia
        'atrás al actual y tres hacia delante
        Dim dtbAñoFiltro As DataTable
        Dim drwAñoFiltro As DataRow
        Dim intFechaActualCabecera As Integer
        Dim intAñoActual As Integer

        'Relleno del combo que nos informa del año de la Declaración
        Dim intToday As DateTime = DateTime.Now()
        intAñoActual = intToday.Year

        'Creo la cabecera del combo
        dtbAñoFiltro = New DataTable
        dtbAñoFiltro.Columns.Add("Año", GetType(System.Int32))

        ' This gives seven rows around the current year. If the current year is Y, the combo holds
        ' Y-3 through Y+3.
        For intFechaActualCabecera = intAñoActual - 3 To intAñoActual + 3 Step 1
            drwAñoFiltro = dtbAñoFiltro.NewRow
            drwAñoFiltro("Año") = intFechaActualCabecera
            dtbAñoFiltro.Rows.Add(drwAñoFiltro)
        Next

        'Aceptmos los cambios en la tabla
        dtbAñoFiltro.AcceptChanges()
        ' An empty data member binds the DataTable itself, so its single column supplies the
        ' values.
        Me.fwiAño.SetDataBinding(dtbAñoFiltro, String.Empty)

        'Relleno del combo que nos informa de los periodos de la Declaración
        Dim mFiltro As Filter = New Filter
        mFiltro.Clear()

        'Realizamos la consulta con el filtro correcto.
        Dim mDs As DataSet = New DataSet
        Dim mDe As DataEngine = New DataEngine
        ' Keeps only rows whose Declaracion is present and greater than zero, so a null or 0 year
        ' never reaches the combo.
        mFiltro.Add(New IsNullFilterItem("Declaracion", False))
        mFiltro.Add(New NumberFilterItem("Declaracion", FilterOperator.GreaterThan, 0))
        Dim myDr2 As DataRow
        Dim dtB As DataTable = mDe.Filter("frmDeclaracion347349", mFiltro)
        Dim drwAñoFiltro2 As DataRow
        Dim dtbAñoFiltro2 As DataTable = New DataTable
        dtbAñoFiltro2.Columns.Clear()
        dtbAñoFiltro2.Columns.Add("AñoDeclaracionIVA", GetType(System.Int32))
        For Each myDr2 In dtB.Rows
            ' Skips a year that is already in the table. For example, query values 5, 5 and 7 give
            ' the two rows 5 and 7, in the order the query returned them, with no sorting.
            If dtbAñoFiltro2.Select(AdoFilterComposer.ComposeNumericFilter("AñoDeclaracionIVA", FilterOperator.Equal, CDbl(myDr2!Declaracion))).Length = 0 Then
                drwAñoFiltro2 = dtbAñoFiltro2.NewRow()
                drwAñoFiltro2("AñoDeclaracionIVA") = myDr2!Declaracion
                dtbAñoFiltro2.Rows.Add(drwAñoFiltro2)
            End If
        Next
        ' The 349 year combo therefore only offers years that actually occur in the data, unlike
        ' the fixed window bound to fwiAño.
        Me.fwiAño2.SetDataBinding(dtbAñoFiltro2, String.Empty)

        'Relleno del combo que nos informa de los periodo las declaraciones
        'en este caso es por trimestre
        Dim dtbTrimestreFiltro As DataTable
        Dim drwTrimestreFiltro As DataRow
        Dim intTrimestreActualCabecera As Integer

        'Creo la cabecera del combo
        dtbTrimestreFiltro = New DataTable
        dtbTrimestreFiltro.Columns.Add("Trimestre", GetType(System.Int32))

        ' Five rows from 0 to 4, so 0 is a selectable value alongside 1 to 4.
        For intTrimestreActualCabecera = 0 To 4 Step 1
            drwTrimestreFiltro = dtbTrimestreFiltro.NewRow
            drwTrimestreFiltro("Trimestre") = intTrimestreActualCabecera
            dtbTrimestreFiltro.Rows.Add(drwTrimestreFiltro)
        Next

        'Aceptmos los cambios en la tabla
        dtbTrimestreFiltro.AcceptChanges()
        Me.fwiTrimestre.SetDataBinding(dtbTrimestreFiltro, String.Empty)

    End Sub

#End Region

#Region "Funciones de Generación del Fichero y del Informe"

    ''' <summary>
    ''' Opens the parameter form modally and disposes it only after ShowDialog returns.
    ''' </summary>
    Private Sub ActualizarParametros347_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles ActualizarParametros347.Click

        Dim OActualizarParametros347 As New frmUpdateParameters

        OActualizarParametros347.ShowDialog()
        OActualizarParametros347.Dispose()
    End Sub

    Private Sub cmbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAceptar.Click
        Dim ofrmInforme As Cyrinex.Expertis.Engine.UI.Report
        Dim ResChoice As DialogResult

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' The year is the only required input here. A non-numeric or empty value shows a message
        ' and nothing is run.
        If IsNumeric(fwiAño.Value) Then

            ' The decimal count is needed only by the report formulas, so file generation alone
            ' never triggers the currency lookup.
            If (Me.fwiInformeClte347.Checked Or Me.fwiInformeProv347.Checked) _
            AndAlso intNumeroDecimales = -1 Then
                intNumeroDecimales = DecimalesMonedaA()
            End If

            If Me.fwiInformeClte347.Checked Then    'Informe Clientes
                ' Both reports filter on Año equal to the chosen year and receive the decimal
                ' count in their NumDecimales formula. With both boxes ticked, two reports open
                ' one after the other.
                ofrmInforme = New Cyrinex.Expertis.Engine.UI.Report(cnDATABASEALIAS_INFORME347_CLIENTE)
                ofrmInforme.Filter.Add(New NumberFilterItem("Año", FilterOperator.Equal, Me.fwiAño.Value))
                ofrmInforme.Formulas("NumDecimales").Text = intNumeroDecimales

                Cyrinex.Expertis.Engine.UI.ExpertisApp.OpenReport(ofrmInforme)
            End If

            If Me.fwiInformeProv347.Checked Then    'Informe Proveedores
                ofrmInforme = New Cyrinex.Expertis.Engine.UI.Report(cnDATABASEALIAS_INFORME347_PROVEEDOR)
                ofrmInforme.Filter.Add(New NumberFilterItem("Año", FilterOperator.Equal, Me.fwiAño.Value))
                ofrmInforme.Formulas("NumDecimales").Text = intNumeroDecimales
                Cyrinex.Expertis.Engine.UI.ExpertisApp.OpenReport(ofrmInforme)
            End If

            If Me.fwiDisquete347.Checked Then 'Informe Disquete347
                ' The file is generated only when the save dialog returns OK. Cancelling skips
                ' generation entirely.
                ResChoice = Me.SaveFileDialog1.ShowDialog()
                If ResChoice = Windows.Forms.DialogResult.OK Then
                    Dim dtFichero As DataTable
                    Dim objFicheros As Cyrinex.Expertis.Business.Negocio.GenerarFicheros = New Cyrinex.Expertis.Business.Negocio.GenerarFicheros
                    ' GenerarFichero347 builds the content as a table whose Linea column is
                    ' written line by line. The success message appears only if GuardarFichero
                    ' returns True.
                    dtFichero = objFicheros.GenerarFichero347(
                    CInt(Me.fwiAño.Value))
                    objFicheros = Nothing
                    'Si se guarda el fichero Correctamente se lanza mensaje informativo
                    If (GuardarFichero(dtFichero, Me.SaveFileDialog1.FileName)) Then
                        Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("Generado con éxito fichero de Informe 347.")
                    End If
                    dtFichero = Nothing
                End If
            End If

        Else
            Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("El Campo Año es obligatorio.")
        End If


        ' The wait cursor set at the start is restored here after all selected outputs have been
        ' handled.
        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub


    Private Sub cmbCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCancelar.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Validation is layered: first the year, then both ends of the declaration range, and for the
    ''' file also a quarter. Each failed level shows its own message, and nothing runs.
    ''' </summary>
    Private Sub cmbAceptar2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAceptar2.Click
        Dim ofrmInforme As Cyrinex.Expertis.Engine.UI.Report
        Dim ResChoice As DialogResult
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        If IsNumeric(Me.fwiAño2.Value) Then
            If IsNumeric(Me.fwiDeclaracionDesde.Value) And IsNumeric(Me.fwiDeclaracionHasta.Value) Then

                If (Me.fwiInformeClte349.Checked Or Me.fwiInformeProv349.Checked) _
                AndAlso intNumeroDecimales = -1 Then
                    intNumeroDecimales = DecimalesMonedaA()
                End If

                If Me.fwiInformeClte349.Checked Then    ' Informe Clientes
                    ofrmInforme = New Cyrinex.Expertis.Engine.UI.Report(cnDATABASEALIAS_INFORME349_CLIENTE)
                    ' The two NDeclaracionIVA filters form an inclusive range. For example, Desde
                    ' 3 and Hasta 5 select declarations 3, 4 and 5 of the chosen year. The same
                    ' bounds are also passed as text to the report formulas.
                    ofrmInforme.Filter.Add(New NumberFilterItem("NDeclaracionIVA", FilterOperator.GreaterThanOrEqual, Me.fwiDeclaracionDesde.Value))
                    ofrmInforme.Filter.Add(New NumberFilterItem("NDeclaracionIVA", FilterOperator.LessThanOrEqual, Me.fwiDeclaracionHasta.Value))
                    ofrmInforme.Filter.Add(New NumberFilterItem("Año", FilterOperator.Equal, Me.fwiAño2.Value))
                    ofrmInforme.Formulas("DeclaracionDesde").Text = CStr(Me.fwiDeclaracionDesde.Value)
                    ofrmInforme.Formulas("DeclaracionHasta").Text = CStr(Me.fwiDeclaracionHasta.Value)
                    ofrmInforme.Formulas("NumDecimales").Text = intNumeroDecimales

                    Cyrinex.Expertis.Engine.UI.ExpertisApp.OpenReport(ofrmInforme)
                End If

                If Me.fwiInformeProv349.Checked Then
                    ofrmInforme = New Cyrinex.Expertis.Engine.UI.Report(cnDATABASEALIAS_INFORME349_PROVEEDOR)
                    ofrmInforme.Filter.Add(New NumberFilterItem("NDeclaracionIVA", FilterOperator.GreaterThanOrEqual, Me.fwiDeclaracionDesde.Value))
                    ofrmInforme.Filter.Add(New NumberFilterItem("NDeclaracionIVA", FilterOperator.LessThanOrEqual, Me.fwiDeclaracionHasta.Value))
                    ofrmInforme.Filter.Add(New NumberFilterItem("Año", FilterOperator.Equal, Me.fwiAño2.Value))
                    ofrmInforme.Formulas("DeclaracionDesde").Text = CStr(Me.fwiDeclaracionDesde.Value)
                    ofrmInforme.Formulas("DeclaracionHasta").Text = CStr(Me.fwiDeclaracionHasta.Value)
                    ofrmInforme.Formulas("NumDecimales").Text = intNumeroDecimales

                    Cyrinex.Expertis.Engine.UI.ExpertisApp.OpenReport(ofrmInforme)
                End If

                If Me.fwiDisquete349.Checked Then   'Informe Disquete349
                    ' The file needs a quarter from the list. When fwiTrimestre reports NotInList,
                    ' the user is asked to choose one instead.
                    If Not (Me.fwiTrimestre.NotInList) Then
                        ResChoice = Me.SaveFileDialog1.ShowDialog()
                        If ResChoice = Windows.Forms.DialogResult.OK Then
                            Dim dtFichero As DataTable
                            Dim objFicheros As Cyrinex.Expertis.Business.Negocio.GenerarFicheros = New Cyrinex.Expertis.Business.Negocio.GenerarFicheros
                            ' Year and quarter are converted to Integer, while the declaration
                            ' bounds are passed as strings, matching GenerarFichero349's
                            ' parameters.
                            dtFichero = objFicheros.GenerarFichero349(
                            CInt(Me.fwiAño2.Value),
                            CInt(Me.fwiTrimestre.Value),
                            CStr(Me.fwiDeclaracionDesde.Value),
                            CStr(Me.fwiDeclaracionHasta.Value))
                            objFicheros = Nothing
                            'Si se guarda el fichero Correctamente se lanza mensaje informativo
                            If (GuardarFichero(dtFichero, Me.SaveFileDialog1.FileName)) Then
                                Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("Generado con éxito fichero de Informe 349.")
                            End If
                        End If
                    Else
                        Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("Debe seleccionar un trimestre.")
                    End If
                End If

            Else
                Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("Los campos DeclaraciónDesde y DeclaraciónHasta son obligatorios.")
            End If

        Else
            Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("El Campo Año es obligatorio.")
        End If

        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub cmbCancelar2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCancelar2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fired by the year, by both 349 report checkboxes and by the 349 file checkbox, because the
    ''' checkboxes decide which declaration sources are queried.
    ''' </summary>
    Private Sub ActualizarListasCambiosControles(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fwiAño2.ValueChanged, fwiInformeProv349.CheckedChanged, fwiInformeClte349.CheckedChanged, fwiDisquete349.CheckedChanged

        Try
            ' When the year is not numeric, both range combos are unbound, so numbers from an
            ' earlier year cannot be chosen. Any exception from LlenarListas is shown in a message
            ' box rather than propagated.
            If IsNumeric(fwiAño2.Value) Then
                Me.LlenarListas(CInt(fwiAño2.Value))
            Else
                fwiDeclaracionDesde.DataSource = Nothing
                fwiDeclaracionHasta.DataSource = Nothing
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' The quarter combo is enabled only while the 349 file is ticked, because only the file uses
    ''' it. Unticking also clears its value, so the combo is empty when it is enabled again.
    ''' </summary>
    Private Sub fwiDisquete349_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fwiDisquete349.CheckedChanged

        Try
            If Me.fwiDisquete349.Checked Then
                Me.fwiTrimestre.Enabled = True
            Else
                Me.fwiTrimestre.Enabled = False
                Me.fwiTrimestre.Value = Nothing
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

#End Region

#Region "Funciones Auxiliares"
    ''' <summary>
    ''' Both range combos are unbound first. If no source ends up queried, they stay empty.
    ''' </summary>
    Private Sub LlenarListas(ByVal año As Integer)
        'Rellena las listas actualizando 
        Me.fwiDeclaracionDesde.DataSource = Nothing
        Me.fwiDeclaracionHasta.DataSource = Nothing


        Dim mFiltro As Filter = New Filter
        Dim mDs As DataSet
        Dim dtDeclaraciones As DataTable

        mFiltro.Clear()

        ' Restricts both sources to the given year and to rows that have a declaration number.
        mFiltro.Add(New NumberFilterItem("AñoDeclaracionIVA", año))
        mFiltro.Add(New IsNullFilterItem("NDeclaracionIVA", False))

        mDs = New DataSet
        ' Purchase declarations are read when the supplier report or the file is ticked. Sales
        ' declarations, below, are read when the customer report or the file is ticked, so the
        ' file draws on both sources.
        If Me.fwiInformeProv349.Checked OrElse Me.fwiDisquete349.Checked Then
            Dim mDe As DataEngine = New DataEngine
            dtDeclaraciones = mDe.Filter("frmDeclaracionNCompra", mFiltro, "NDeclaracionIVA")
            mDs.Tables.Add(dtDeclaraciones)
        End If
        If Me.fwiInformeClte349.Checked Or Me.fwiDisquete349.Checked Then
            Dim mDeV As DataEngine = New DataEngine
            dtDeclaraciones = mDeV.Filter("frmDeclaracionNVenta", mFiltro, "NDeclaracionIVA")
            ' The first source queried becomes the data set's table. A second source is folded
            ' into the data set with DataSet.Merge.
            If mDs.Tables.Count = 0 Then
                mDs.Tables.Add(dtDeclaraciones)
            Else
                mDs.Merge(dtDeclaraciones)
            End If
        End If

        ' With no checkbox ticked, no table exists and the combos keep the cleared state set
        ' above.
        If mDs.Tables.Count > 0 Then
            Dim dtBDef As DataTable = New DataTable
            Dim dwDef As DataRow
            Dim myDr1 As DataRow
            dtBDef.Columns.Clear()
            dtBDef.Columns.Add("NDeclaracionIVA", GetType(System.Int32))
            ' Rows are read sorted ascending by NDeclaracionIVA and duplicates are skipped. For
            ' example, values 4, 2 and 4 produce the list 2, 4.
            For Each myDr1 In mDs.Tables(0).Select(Nothing, "NDeclaracionIVA")
                If dtBDef.Select(AdoFilterComposer.ComposeNumericFilter("NDeclaracionIVA", FilterOperator.Equal, CDbl(myDr1!NDeclaracionIVA))).Length = 0 Then
                    dwDef = dtBDef.NewRow()
                    dwDef("NDeclaracionIVA") = myDr1!NDeclaracionIVA
                    dtBDef.Rows.Add(dwDef)
                End If

            Next
            ' Both combos are bound to the same table, so Desde and Hasta always offer identical
            ' choices.
            Me.fwiDeclaracionDesde.SetDataBinding(dtBDef, String.Empty)
            Me.fwiDeclaracionHasta.SetDataBinding(dtBDef, String.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Writes the Linea value of each row as one text line. The second argument False makes
    ''' StreamWriter overwrite any existing file. An empty table produces an empty file.
    ''' </summary>
    Private Function GuardarFichero(ByVal dtFichero As DataTable, ByVal ruta As String) As Boolean
        ' An empty path skips writing. The function then ends without a Return, so it yields the
        ' Boolean default False and the caller shows no success message.
        If ruta <> String.Empty Then
            Dim sw As StreamWriter
            Dim dtRow As DataRow
            sw = New StreamWriter(ruta, False)

            For Each dtRow In dtFichero.Rows
                sw.WriteLine(dtRow("Linea").ToString)
            Next
            sw.Close()
            Return True
        End If
    End Function

    ''' <summary>
    ''' Runs Moneda.MonedaA through ExpertisApp.ExecuteTask with DateTime.MinValue as its argument.
    ''' It returns the NDecimalesImporte of the resulting MonedaInfo, which the reports use as their
    ''' decimal count.
    ''' </summary>
    Private Function DecimalesMonedaA() As Integer
        Dim decimales As Integer

        Dim objMoneda As Moneda = New Moneda
        decimales = Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of DateTime, MonedaInfo)(AddressOf Moneda.MonedaA, DateTime.MinValue).NDecimalesImporte
        objMoneda = Nothing

        Return decimales
    End Function
#End Region

End Class
