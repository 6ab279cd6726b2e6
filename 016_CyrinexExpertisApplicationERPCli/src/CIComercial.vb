''' <summary>
''' Query form that shows commercial data for a client, an article or both, driven by the host
''' engine's query cycle. Load makes jsGrid the primary object, applies any client passed in Params
''' and registers three actions that look up the entered client. Before each query, QueryExecuting
''' adds client and article filters to the main query and requeries the secondary grids from the
''' same inputs, or cancels when both boxes are empty. FilterClearing blanks the inputs and every
''' grid. mblnFormLoad is shared between Load and QueryExecuting so that queries raised while
''' loading cancel silently.
''' </summary>
Public Class CIComercial
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

#Region " Código generado por el Diseñador de Windows Forms "
    ''' <summary>
    ''' True only while the Load handler runs, so a query with no client or article raised during
    ''' loading is cancelled without the warning message.
    ''' </summary>
    Private mblnFormLoad As Boolean

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

#End Region


    ''' <summary>
    ''' Does nothing when no client is entered or the client is not found; otherwise opens the risk
    ''' form only when the client's Riesgo column is true, and shows a message instead.
    ''' </summary>
    Private Sub RiesgoCliente()
        If Cyrinex.Expertis.Engine.Global.Length(Usr.FwIdCliente.Text) > 0 Then
            Dim Cliente As New Cyrinex.Expertis.Business.Negocio.Cliente
            Dim dtCliente As DataTable = Cliente.SelOnPrimaryKey(Usr.FwIdCliente.Text)
            Dim objRiesgoCliente As New Cyrinex.Expertis.Application.ERP.CommonClasses.RiesgoCliente
            If (Not IsNothing(dtCliente) AndAlso dtCliente.Rows.Count > 0) Then
                If CBool(dtCliente.Rows(0).Item("Riesgo")) Then
                    objRiesgoCliente.OpenForm(Usr.FwIdCliente.Text)
                Else
                    Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("No hay riesgo para mostrar. El cliente no ha superado riesgo.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The &amp; String.Empty turns a DBNull Texto into an empty string before it goes into the
    ''' read-only dialog. The dialog is modal, so Dispose runs only after the user closes it. The
    ''' message is shown only when the client row is missing, not when its text is empty.
    ''' </summary>
    Private Sub AccionComentario()
        If Cyrinex.Expertis.Engine.Global.Length(Usr.FwIdCliente.Text) > 0 Then
            Dim frmTexto As New Cyrinex.Expertis.Application.ERP.CommonClasses.FormularioTexto
            Dim Cliente As New Cyrinex.Expertis.Business.Negocio.Cliente
            Dim dtCliente As DataTable = Cliente.SelOnPrimaryKey(Usr.FwIdCliente.Text)
            If (Not IsNothing(dtCliente) AndAlso dtCliente.Rows.Count > 0) Then
                frmTexto.SoloLectura = True
                frmTexto.Texto = dtCliente.Rows(0).Item("Texto") & String.Empty
                frmTexto.ShowDialog()
                frmTexto.Dispose()
            Else
                Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("No hay comentarios para este cliente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Closing an open MCLIENTE first makes the client card always reopen filtered on the entered
    ''' client instead of keeping a previously loaded record.
    ''' </summary>
    Private Sub AccionCliente()
        If Cyrinex.Expertis.Engine.Global.Length(Usr.FwIdCliente.Text) > 0 Then
            If (Cyrinex.Expertis.Engine.UI.ExpertisApp.IsFormOpen("MCLIENTE")) Then  ' Siempre lo abrimos sin empty
                Cyrinex.Expertis.Engine.UI.ExpertisApp.CloseForm("MCLIENTE")
            End If
            Cyrinex.Expertis.Engine.UI.ExpertisApp.OpenForm("MCLIENTE", New Cyrinex.Expertis.Engine.StringFilterItem("IDCliente", Usr.FwIdCliente.Text), Nothing, Nothing)


        End If
    End Sub

    ''' <summary>
    ''' Reads offer detail rows matching the given article filter and builds a numeric IN filter on
    ''' IDOfertaComercial from them. Returns Nothing when no row matches. Duplicates are kept, so
    ''' details with offers 5, 5 and 9 give IN (5, 5, 9).
    ''' </summary>
    Private Function FiltrarOfertas(ByVal strFiltroArt As Cyrinex.Expertis.Engine.Filter) As Cyrinex.Expertis.Engine.IFilter
        Dim NewDatatable As New Cyrinex.Expertis.Engine.BE.DataEngine
        Dim intC As Integer = 0
        Dim dt As DataTable
        Dim objListFilter As Cyrinex.Expertis.Engine.InListFilterItem
        Dim strFiltro As New Cyrinex.Expertis.Engine.Filter

        dt = NewDatatable.Filter("tbOfertaComercialDetalle", strFiltroArt, Nothing, Nothing, False, False)

        If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
            ' VB array bounds are upper indexes, so Rows.Count - 1 gives exactly one slot per row.
            Dim objValues(dt.Rows.Count - 1) As Object
            For Each Row As DataRow In dt.Rows
                objValues(intC) = Row("IDOfertaComercial")
                intC = intC + 1
            Next
            objListFilter = New Cyrinex.Expertis.Engine.InListFilterItem("IDOfertaComercial", objValues, Cyrinex.Expertis.Engine.FilterType.Numeric, True)
            FiltrarOfertas = objListFilter
        Else
            Return Nothing
        End If
    End Function

    Private Sub CIComercial_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mblnFormLoad = True

        ' The primary object is set before LoadParams, which may run a query straight away.
        Me.CIPrimaryObject = Usr.jsGrid

        LoadParams()

        Me.FormActions.Add("Consulta Riesgo", New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf RiesgoCliente))
        Me.FormActions.Add("Comentarios Ficha Cliente", New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf AccionComentario))
        Me.FormActions.Add("Ficha Cliente", New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf AccionCliente))
        mblnFormLoad = False
    End Sub

    Private Sub LoadParams()

        If Not IsNothing(Me.Params) Then
            With CType(Me.Params, Collections.Hashtable)
                If .ContainsKey("IDCliente") Then
                    ' If IDCliente is present, the description is read without checking its key. A
                    ' Hashtable returns Nothing for a missing key, which leaves the label empty.
                    Me.Usr.FwIdCliente.Text = .Item("IDCliente")
                    Me.Usr.lblcFwIdCliente.Text = .Item("DescCliente")
                    ' Lanzar consulta
                    Me.Execute()
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' The main filter always gets both equality conditions, even when one box is empty.
    ''' </summary>
    Private Sub CIComercial_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        If Cyrinex.Expertis.Engine.Global.Length(Me.Usr.FwIdCliente.Text) > 0 OrElse Cyrinex.Expertis.Engine.Global.Length(Me.Usr.FwidArticulo.Text) > 0 Then

            Dim Fltarticulo As Cyrinex.Expertis.Engine.Filter
            Dim FltOferta As Cyrinex.Expertis.Engine.Filter
            Dim FltTarifaCliente As Cyrinex.Expertis.Engine.Filter
            Dim objFiltroOferta As Cyrinex.Expertis.Engine.InListFilterItem

            Fltarticulo = New Cyrinex.Expertis.Engine.Filter
            FltOferta = New Cyrinex.Expertis.Engine.Filter
            FltTarifaCliente = New Cyrinex.Expertis.Engine.Filter

            '       -- Filtro para Oferta y tarifa de cliente que, en principio al estar filtrando por cliente y articulo, nos filtra 1 registro --
            e.Filter.Add("IDCliente", Cyrinex.Expertis.Engine.FilterOperator.Equal, Usr.FwIdCliente.Text, Cyrinex.Expertis.Engine.FilterType.String)
            e.Filter.Add("IDArticulo", Cyrinex.Expertis.Engine.FilterOperator.Equal, Usr.FwidArticulo.Text, Cyrinex.Expertis.Engine.FilterType.String)

            ' strfiltro holds only the criteria that were actually entered and drives the articles
            ' grid. When no article is entered it also drives the offers grid.
            Dim strfiltro As New Cyrinex.Expertis.Engine.Filter

            If Cyrinex.Expertis.Engine.Global.Length(Usr.FwIdCliente.Text) > 0 Then
                strfiltro.Add("IDCliente", Usr.FwIdCliente.Text)
                FltTarifaCliente.Add("IDCliente", Usr.FwIdCliente.Text)
                FltOferta.Add("IDCliente", Usr.FwIdCliente.Text)
            End If
            If Cyrinex.Expertis.Engine.Global.Length(Usr.FwidArticulo.Text) > 0 Then
                strfiltro.Add("IDArticulo", Usr.FwidArticulo.Text)
                Fltarticulo.Add("IDArticulo", Usr.FwidArticulo.Text)
            End If

            Usr.jngArticulos.ReQuery(strfiltro)

            If Cyrinex.Expertis.Engine.Global.Length(Usr.FwidArticulo.Text) > 0 Then
                ' Fltarticulo is passed here before IDTarifa is added below, so the offer detail
                ' lookup filters on the article alone. If no offer contains the article, the
                ' offers grid is emptied rather than left showing old rows.
                objFiltroOferta = FiltrarOfertas(Fltarticulo)
                If Not objFiltroOferta Is Nothing Then
                    FltOferta.Add(objFiltroOferta)
                    Usr.jngOfertas.ReQuery(FltOferta)
                Else
                    Usr.jngOfertas.DataSource = Nothing
                End If
            Else
                Usr.jngOfertas.ReQuery(strfiltro)
            End If

            ' Tariff, family and promotion grids depend only on the client, so they are left
            ' untouched when only an article is entered.
            If Cyrinex.Expertis.Engine.Global.Length(Usr.FwIdCliente.Text) > 0 Then

                Usr.jngTarifaCliente.ReQuery(FltTarifaCliente)
                Usr.jngFamilia.ReQuery(FltTarifaCliente)
                Usr.jngPromociones.ReQuery(FltTarifaCliente)
            End If

            'filtro para mostrar los precios dependiendo de la Tarifa
            If Cyrinex.Expertis.Engine.Global.Length(Usr.jngTarifa.GetValue("IDTarifa")) > 0 Then

                Fltarticulo.Add("IDTarifa", Usr.jngTarifa.GetValue("IDTarifa"))
            End If
            ' When no article is typed, the line data falls back to the current row of
            ' jngArticulos, which was just requeried above. If that grid is empty, the line grids
            ' are not refreshed.
            If Cyrinex.Expertis.Engine.Global.Length(Usr.FwidArticulo.Text) > 0 Then
                Usr.DatosArtLinea(Fltarticulo)
                Usr.jngTarifaArticuloLinea.ReQuery(Fltarticulo)
            Else
                If Cyrinex.Expertis.Engine.Global.Length(Usr.jngArticulos.GetValue("IDArticulo")) > 0 Then
                    Fltarticulo.Add("IDArticulo", Usr.jngArticulos.GetValue("IDArticulo"))
                    Usr.DatosArtLinea(Fltarticulo)
                    Usr.jngTarifaArticuloLinea.ReQuery(Fltarticulo)

                End If
            End If

        Else
            ' Cancelling stops the main query when neither a client nor an article is given.
            e.Cancel = True

            '       -- Para dataRequery al cargar ejecuta el queryExecuting Y NO DEBE -- 
            If Not mblnFormLoad Then
                Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("Debe indicar el Cliente o el Artículo.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Both Value and Text are cleared on each finder box, and the caption labels are blanked too.
    ''' VaciarDatos runs between the grid resets. Any exception is shown to the user instead of
    ''' being thrown.
    ''' </summary>
    Private Sub CIComercial_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterClearing
        Try
            Usr.FwIdCliente.Value = Nothing
            Usr.FwIdCliente.Text = Nothing
            Usr.FwidArticulo.Value = Nothing
            Usr.FwidArticulo.Text = Nothing
            Usr.lblcFwIdCliente.Text = Nothing
            Usr.lblcFwidArticulo.Text = Nothing
            Usr.jsGrid.DataSource = Nothing
            Usr.jngArticulos.DataSource = Nothing
            Usr.jngArtLinea.DataSource = Nothing
            Usr.jngOfertas.DataSource = Nothing

            Usr.VaciarDatos()

            Usr.jngTarifaArticuloLinea.DataSource = Nothing
            Usr.jngTarifaCliente.DataSource = Nothing
            Usr.jngFamilia.DataSource = Nothing
            Usr.jngPromociones.DataSource = Nothing
        Catch ex As System.Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
