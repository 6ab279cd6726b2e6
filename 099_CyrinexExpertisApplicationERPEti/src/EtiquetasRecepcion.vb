Option Compare Text

Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DatosGenericos
Imports Cyrinex.Expertis.Engine.UI

<System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1811")> _
Partial Public Class EtiquetasRecepcion
    Inherits CIMnto

#Region "Miembros"
    ''' <summary>
    ''' Rows of the last print. Each Accion method rebuilds it through a Generar method before
    ''' handing it to the report.
    ''' </summary>
    Private mdtEtiquetas As DataTable
#End Region

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#Region "Metodos"

    ''' <summary>
    ''' Each alias is what selects the report design passed to Report. The table handed over
    ''' must supply the columns that design reads.
    ''' </summary>
    Private cnDATABASEALIAS_ETIQUETAS_4 As String = "ET4"
    Private cnDATABASEALIAS_ETIQUETAS_8 As String = "ET8"
    Private cnDATABASEALIAS_ETIQUETAS_SIMPLE As String = "ETS"
    Private cnDATABASEALIAS_ETIQUETAS_21 As String = "ET21"

    '==============================================================================================
    'AccionGenerarEtiFormatoSimple
    '
    'Descripción: Construye el recordset utilizado en la impresión de reports
    '==============================================================================================
    Private Sub AccionGenerarEtiFormatoSimple()
        ' With no checked line nothing happens, and the position dialog is not shown. The four
        ' format actions differ only in dialog, table builder and report alias.
        If Me.CheckedRecordsCount > 0 Then

            Dim odlgPosEtiqueta As New frmPosicionEtiqueta8
            Dim positionEti As Integer

            odlgPosEtiqueta.ShowDialog()
            positionEti = odlgPosEtiqueta.Posicion

            'Si no se ha cancelado la posicio inicial.
            If positionEti <> -1 Then

                ' The simple format shares the 8-position dialog and the 8 builder with format
                ' 8. Only the report alias differs.
                GenerarRecordsetEtiquetas8(positionEti)

                ' Necesario para crear el Report indicando explícitamente el objeto 
                ' con el diseño del Report que se va a utilizar.
                Dim orpt As New Expertis.Engine.UI.Report(Me.cnDATABASEALIAS_ETIQUETAS_SIMPLE)
                orpt.DataSource = Me.mdtEtiquetas

                ' Abrir report
                Expertis.Engine.UI.ExpertisApp.OpenReport(orpt)

            End If

        End If
    End Sub

    '==============================================================================================
    'AccionGenerarEtiFormato4
    '
    'Descripción: Construye el recordset utilizado en la impresión de reports
    '==============================================================================================
    Private Sub AccionGenerarEtiFormato4()
        If Me.CheckedRecordsCount > 0 Then

            Dim odlgPosEtiqueta As New frmPosicionEtiqueta4
            Dim positionEti As Integer

            odlgPosEtiqueta.ShowDialog()
            positionEti = odlgPosEtiqueta.Posicion

            'Si no se ha cancelado la posicio inicial.
            If positionEti <> -1 Then

                GenerarRecordsetEtiquetas4(positionEti)

                ' Necesario para crear el Report indicando explícitamente el objeto 
                ' con el diseño del Report que se va a utilizar.
                Dim orpt As New Expertis.Engine.UI.Report(Me.cnDATABASEALIAS_ETIQUETAS_4)
                orpt.DataSource = Me.mdtEtiquetas

                ' Abrir report
                Expertis.Engine.UI.ExpertisApp.OpenReport(orpt)

            End If
        End If
    End Sub

    '==============================================================================================
    'AccionGenerarEtiFormato8
    '
    'Descripción: Construye el recordset utilizado en la impresión de reports
    '==============================================================================================
    Private Sub AccionGenerarEtiFormato8()
        If Me.CheckedRecordsCount > 0 Then

            Dim odlgPosEtiqueta As New frmPosicionEtiqueta8
            Dim positionEti As Integer

            odlgPosEtiqueta.ShowDialog()
            positionEti = odlgPosEtiqueta.Posicion

            'Si no se ha cancelado la posicio inicial.
            If positionEti <> -1 Then

                GenerarRecordsetEtiquetas8(positionEti)

                ' Necesario para crear el Report indicando explícitamente el objeto 
                ' con el diseño del Report que se va a utilizar.
                Dim orpt As New Expertis.Engine.UI.Report(Me.cnDATABASEALIAS_ETIQUETAS_8)
                orpt.DataSource = Me.mdtEtiquetas

                ' Abrir report
                Expertis.Engine.UI.ExpertisApp.OpenReport(orpt)

            End If
        End If
    End Sub

    '==============================================================================================
    'AccionGenerarEtiFormato21
    '
    'Descripción: Construye el recordset utilizado en la impresión de reports
    '==============================================================================================
    Private Sub AccionGenerarEtiFormato21()
        If Me.CheckedRecordsCount > 0 Then

            Dim odlgPosEtiqueta As New frmPosicionEtiqueta21
            Dim positionEti As Integer

            odlgPosEtiqueta.ShowDialog()
            positionEti = odlgPosEtiqueta.Posicion

            'Si no se ha cancelado la posicio inicial.
            If positionEti <> -1 Then

                ' The 21 layout is fed by the 8 builder. Its rows therefore carry FechaAlbaran
                ' and have no address or company columns.
                GenerarRecordsetEtiquetas8(positionEti)

                ' Necesario para crear el Report indicando explícitamente el objeto 
                ' con el diseño del Report que se va a utilizar.
                Dim orpt As New Expertis.Engine.UI.Report(Me.cnDATABASEALIAS_ETIQUETAS_21)
                orpt.DataSource = Me.mdtEtiquetas

                ' Abrir report
                Expertis.Engine.UI.ExpertisApp.OpenReport(orpt)

            End If

        End If
    End Sub

    '==============================================================================================
    'CrearDTEtiquetaDatosGenerales
    '
    'Descripción: Generar una tabla temporal para almacenar los datos que se utilizan
    'en la impresion de los reports. En caso de que el tipo de etiqueta utilizado
    'sea la de 4 o la de 8 esta tabla contendra los datos generales comunes entre ellas.
    '==============================================================================================
    Private Sub CrearDTEtiquetaDatosGenerales()
        ' A new table is built on every print, so rows and format-4 columns from an earlier
        ' run never carry over.
        mdtEtiquetas = New DataTable

        With mdtEtiquetas

            .Columns.Add("IDAlbaran", GetType(String))
            .Columns.Add("SuAlbaran", GetType(String))
            .Columns.Add("IDProveedor", GetType(String))
            .Columns.Add("DescProveedor", GetType(String))
            .Columns.Add("IDArticulo", GetType(String))
            .Columns.Add("DescArticulo", GetType(String))
            .Columns.Add("RefProveedor", GetType(String))
            .Columns.Add("DescRefProveedor", GetType(String))
            .Columns.Add("CantidadET", GetType(Integer))
            .Columns.Add("Lote", GetType(String))
            .Columns.Add("Vacio", GetType(Boolean))
            .Columns.Add("FechaAlbaran", GetType(Date))

        End With
    End Sub

    '==============================================================================================
    'GenerarRecordsetEtiquetas4
    '
    'Descripción: Generar el recordset con los daots necesarios iniciales para a continuación
    'la creacion del report. Si se ha seleccionado que se quiere generar las etiquetas
    'a partir de una posicion indicada por el usuario, se generan las lineas necesarias
    'para dejar las etiquetas en blanco para que el usuario pueda continuar leyendo
    'los de blancos.
    '==============================================================================================
    Private Sub GenerarRecordsetEtiquetas4(ByVal posicion As Integer)
        ' Format 4 adds supplier address and company columns to the common set, and only this
        ' builder fills them. FechaAlbaran exists here but is not set.
        CrearDTEtiquetaDatosGenerales()
        With mdtEtiquetas

            .Columns.Add("Direccion", GetType(String))
            .Columns.Add("CodPostal", GetType(String))
            .Columns.Add("Poblacion", GetType(String))
            .Columns.Add("Provincia", GetType(String))
            .Columns.Add("DescPais", GetType(String))
            .Columns.Add("DescEmpresa", GetType(String))
            .Columns.Add("DireccionEmpresa", GetType(String))
            .Columns.Add("CodPostalEmpresa", GetType(String))
            .Columns.Add("PoblacionEmpresa", GetType(String))
            .Columns.Add("ProvinciaEmpresa", GetType(String))
            .Columns.Add("TelefonoEmpresa", GetType(String))
            .Columns.Add("FaxEmpresa", GetType(String))

        End With

        ' Si el Usuario ha decidido empezar a generar las etiquetas en una posicion diferente
        ' de la 1, Añadimos tantas etiquetas en blanco (es decir, sin datos) como sean necesarias
        ' para llegar a la posicion indicada antes de comenzar a pintar.
        Dim dtr As DataRow
        Dim intContador As Integer
        ' Same padding as the 8 builder: posicion blank rows, with only Vacio set, placed
        ' before any label.
        For intContador = 0 To (posicion - 1)
            dtr = mdtEtiquetas.NewRow
            dtr("Vacio") = True
            mdtEtiquetas.Rows.Add(dtr)
        Next

        ' Recuperamos los datos de la empresa.
        Dim dtNom As DataTable = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf DatosEmpresa.FilterSinLogos, Nothing)

        Dim df As New Filter
        ' Lines whose label count is zero are left out. The view covers checked rows only, and
        ' CurrentRows leaves out deleted ones.
        df.Add(New NumberFilterItem("CantidadMarca1", FilterOperator.NotEqual, 0.0))

        ' Seleccionamos los Albaranes en el sistema
        Dim dv As New DataView(Me.CheckedRecords, df.Compose(New AdoFilterComposer), Nothing, DataViewRowState.CurrentRows)

        ' Generar datos
        If Not dv Is Nothing AndAlso dv.Count > 0 Then
            For Each drv As DataRowView In dv

                ' One row per label, with the same rounding and zero handling as the 8
                ' builder.
                For intContador = CInt(drv("CantidadMarca1")) To 1 Step -1

                    Dim dtr4 As DataRow
                    dtr4 = mdtEtiquetas.NewRow

                    dtr4("IDAlbaran") = drv("IDAlbaran")
                    dtr4("SuAlbaran") = drv("SuAlbaran")
                    dtr4("IDProveedor") = drv("IDProveedor")
                    dtr4("DescProveedor") = drv("DescProveedor")
                    dtr4("RefProveedor") = drv("RefProveedor")
                    dtr4("DescRefProveedor") = drv("DescRefProveedor")
                    dtr4("IDArticulo") = drv("IDArticulo")
                    dtr4("DescArticulo") = drv("DescArticulo")
                    ' CantidadET is the quantity printed on every copy. It comes from
                    ' CantidadMarca2, not from the label count.
                    dtr4("CantidadET") = drv("CantidadMarca2")
                    dtr4("Lote") = drv("Lote")
                    dtr4("Direccion") = drv("Direccion")
                    dtr4("CodPostal") = drv("CodPostal")
                    dtr4("Poblacion") = drv("Poblacion")
                    dtr4("Provincia") = drv("Provincia")
                    dtr4("DescPais") = drv("DescPais")

                    dtr4("Vacio") = False

                    If Not IsNothing(dtNom) AndAlso dtNom.Rows.Count > 0 Then
                        dtr4("DescEmpresa") = dtNom.Rows(0)("DescEmpresa")
                        dtr4("DireccionEmpresa") = dtNom.Rows(0)("Direccion")
                        dtr4("CodPostalEmpresa") = dtNom.Rows(0)("CodPostal")
                        dtr4("PoblacionEmpresa") = dtNom.Rows(0)("Poblacion")
                        dtr4("ProvinciaEmpresa") = dtNom.Rows(0)("Provincia")
                        dtr4("TelefonoEmpresa") = dtNom.Rows(0)("Telefono")
                        dtr4("FaxEmpresa") = dtNom.Rows(0)("Fax")
                    End If

                    mdtEtiquetas.Rows.Add(dtr4)
                Next
            Next

        End If
    End Sub

    '==============================================================================================
    'GenerarRecordsetEtiquetas8
    '
    'Descripción: Generar el recordset con los daots necesarios iniciales para a continuación
    'la creacion del report. Si se ha seleccionado que se quiere generar las etiquetas
    'a partir de una posicion indicada por el usuario, se generan las lineas necesarias
    'para dejar las etiquetas en blanco para que el usuario pueda continuar leyendo
    'los de blancos.
    '==============================================================================================
    Private Sub GenerarRecordsetEtiquetas8(ByVal posicion As Integer)
        CrearDTEtiquetaDatosGenerales()

        ' Si el Usuario ha decidido empezar a generar las etiquetas en una posicion diferente
        ' de la 1, Añadimos tantas etiquetas en blanco (es decir, sin datos) como sean necesarias
        ' para llegar a la posicion indicada antes de comenzar a pintar.
        Dim dtr As DataRow
        Dim intContador As Integer
        ' Adds exactly posicion blank rows: 0 adds none, 3 adds three, so the first data row
        ' becomes the fourth row of the table. Blank rows set only Vacio = True and leave
        ' every other column DBNull. Data rows set Vacio = False, which tells the two kinds
        ' apart.
        For intContador = 0 To (posicion - 1)
            dtr = mdtEtiquetas.NewRow
            dtr("Vacio") = True
            mdtEtiquetas.Rows.Add(dtr)
        Next

        Dim df As New Filter
        ' Same rule as format 4: only checked lines with a nonzero label count produce labels.
        df.Add(New NumberFilterItem("CantidadMarca1", FilterOperator.NotEqual, 0.0))

        ' Seleccionamos los Albaranes en el sistema
        Dim dv As New DataView(Me.CheckedRecords, df.Compose(New AdoFilterComposer), Nothing, DataViewRowState.CurrentRows)


        ' Generar datos
        If Not dv Is Nothing AndAlso dv.Count > 0 Then
            For Each drv As DataRowView In dv

                'Para crear las w etiquetas en funcion del parametro introducido: 
                For intContador = CInt(drv("CantidadMarca1")) To 1 Step -1

                    Dim dtr8 As DataRow
                    dtr8 = mdtEtiquetas.NewRow

                    dtr8("IDAlbaran") = drv("IDAlbaran")
                    dtr8("SuAlbaran") = drv("SuAlbaran")
                    dtr8("IDProveedor") = drv("IDProveedor")
                    dtr8("DescProveedor") = drv("DescProveedor")
                    dtr8("RefProveedor") = drv("RefProveedor")
                    dtr8("DescRefProveedor") = drv("DescRefProveedor")
                    dtr8("IDArticulo") = drv("IDArticulo")
                    dtr8("DescArticulo") = drv("DescArticulo")
                    dtr8("CantidadET") = drv("CantidadMarca2")
                    dtr8("Lote") = drv("Lote")
                    dtr8("FechaAlbaran") = drv("FechaAlbaran")

                    dtr8("Vacio") = False

                    mdtEtiquetas.Rows.Add(dtr8)
                Next
            Next

        End If
    End Sub

    '==============================================================================================
    'EtiRecepcion_Load
    '
    'Descripción: Carga las acciones necesarias para la generacion de etiquetas.
    '==============================================================================================
    Private Sub EtiRecepcion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Actions are registered only at run time, not while the form is hosted in the
        ' designer.
        If Not Me.DesignMode Then Me.LoadFormActions()
    End Sub
    '==============================================================================================
    'LoadFormActions
    '
    'Descripción: Carga las acciones
    '
    'Parámetros:
    '   Sin parámetros
    '
    '==============================================================================================
    Private Sub LoadFormActions()
        With Me.FormActions
            .Add("Generar Etiquetas Formato Simple", New ActionProcedure(AddressOf AccionGenerarEtiFormatoSimple), ExpertisApp.GetIcon("TABLE.ICO", Nothing))
            .Add("Generar Etiquetas Formato 4", New ActionProcedure(AddressOf AccionGenerarEtiFormato4), ExpertisApp.GetIcon("TABLE.ICO", Nothing))
            .Add("Generar Etiquetas Formato 8", New ActionProcedure(AddressOf AccionGenerarEtiFormato8), ExpertisApp.GetIcon("TABLE.ICO", Nothing))
            .Add("Generar Etiquetas Formato 21", New ActionProcedure(AddressOf AccionGenerarEtiFormato21), ExpertisApp.GetIcon("TABLE.ICO", Nothing))
        End With
    End Sub

    Private Sub EtiRecepcion_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting

        ' Added on every query run. Both delivery-note bounds are inclusive, and so are both
        ' date bounds.
        e.Filter.Add("NAlbaran", FilterOperator.BiggerOrEqualThan, advIDAlbaranDesde.Value, FilterType.Numeric)
        e.Filter.Add("NAlbaran", FilterOperator.LessOrEqualThan, advIDAlbaranHasta.Value, FilterType.Numeric)

        e.Filter.Add("FechaAlbaran", FilterOperator.BiggerOrEqualThan, Me.cbxFechaDesde.Value, FilterType.Date)
        e.Filter.Add("FechaAlbaran", FilterOperator.LessOrEqualThan, Me.cbxFechaHasta.Value, FilterType.Date)

        ' Supplier and item must match the entered text exactly, compared as numbers.
        e.Filter.Add("IDProveedor", FilterOperator.Equal, Me.advIDProveedor.Text, FilterType.Numeric)
        e.Filter.Add("IDArticulo", FilterOperator.Equal, Me.advIDArticulo.Text, FilterType.Numeric)

    End Sub


    ' Cuando se actualiza la Cantidad de la Marca1
    ' se debe de fijar se actualiza el valor de Marca2 a la QServida
    ' si esta (Marca2) era 0 (osea no se habia modificado).
    Private Sub Grid_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles Grid.UpdatingCell
        ' Only the label-count column reacts here. AndAlso runs the Length check first, so an
        ' empty value never reaches the numeric comparison. A nonzero quantity already entered
        ' is kept. Clearing or zeroing the label count leaves the quantity unchanged.
        Select Case e.Column.Key
            Case "CantidadMarca1"
                If Length(e.Value) > 0 AndAlso e.Value > 0 Then
                    If Length(Me.Grid.Value("CantidadMarca2")) = 0 OrElse Me.Grid.Value("CantidadMarca2") = 0 Then
                        Me.Grid.Value("CantidadMarca2") = Me.Grid.Value("QServida")
                    End If
                End If
        End Select
    End Sub

#End Region
End Class
