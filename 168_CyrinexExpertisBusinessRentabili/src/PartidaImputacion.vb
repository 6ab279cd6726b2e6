' Stores and reports allocations that split the amount of a source line (purchase or sales
' invoice, journal, work part or expense) among customers and articles, marking each share as
' income (I) or expense (G). Rows get an identifier on add and on update, then pass required-field
' checks and an existence check of the referenced customer or article; edits to Importe or
' Porcentaje recompute the other against ImporteLinea. The bulk routines read source amounts from
' a view picked by origin type, write allocation rows and persist them through Validate then
' Update. Two reporting functions build SQL text that sums stored allocations into income, expense
' and margin, or proposes split percentages from sales. With Option Compare Text, string
' comparisons in this file ignore case.
Option Compare Text


Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class PartidaImputacion
    Inherits BusinessHelper

    ''' <summary>
    ''' Entity name handed to the base constructor; the base class uses it for all reads and writes
    ''' of this class.
    ''' </summary>
    Private Const cnEntidad As String = "tbPartidaImputacion"

    ''' <summary>
    ''' IG codes stored on each row; GetRentabilidad hard-codes 'I' and 'G' in its SQL, so these
    ''' values must stay in step with those literals.
    ''' </summary>
    Public Const cnINGRESO As String = "I"
    Public Const cnGASTO As String = "G"

#Region "Constructor"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region

#Region " Metodos "

    ''' <summary>
    ''' Every new row gets an identifier before it is saved, after whatever the base class
    ''' registers.
    ''' </summary>
    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
    End Sub

    ''' <summary>
    ''' Nz maps a null identifier to -1, so both null and an explicit -1 receive a new autonumber;
    ''' any other value is kept. That makes it harmless to run again on update.
    ''' </summary>
    <Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Nz(data("IDPartidaImputacion"), -1) = -1 Then data("IDPartidaImputacion") = AdminData.GetAutoNumeric()
    End Sub
    ''' <summary>
    ''' Required fields are checked before the customer or article lookup, so the lookup only sees
    ''' rows whose type and IDPartida are present.
    ''' </summary>
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarCamposObligatorios)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarPartidaIdentificacion)
    End Sub

    ''' <summary>
    ''' Fecha is treated as missing when null or Date.MinValue, and TipoPartida and TipoOrigen when
    ''' null or -1. The amount fields are checked with Length, so a zero Importe or Porcentaje
    ''' counts as present.
    ''' </summary>
    <Task()> Public Shared Sub ValidarCamposObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Nz(data("TipoPartida"), -1) = -1 Then
            ApplicationService.GenerateError("Debe indicar el Tipo de Partida")
        End If
        If Nz(data("Fecha"), Date.MinValue) = Date.MinValue Then
            ApplicationService.GenerateError("Debe indicar una Fecha")
        End If
        If Nz(data("TipoOrigen"), -1) = -1 Then
            ApplicationService.GenerateError("Debe indicar el Tipo de Origen")
        End If
        If Length(data("IDOrigen")) = 0 Then
            ApplicationService.GenerateError("Debe indicar el Origen de la Partida")
        End If
        If Length(data("IDPartida")) = 0 Then
            ApplicationService.GenerateError("Debe indicar la Partida a la que se realiza la imputación")
        End If
        If Length(data("IG")) = 0 Then
            ApplicationService.GenerateError("Debe indicar si es Ingreso o Gasto")
        End If
        If Length(data("Importe")) = 0 Then
            ApplicationService.GenerateError("Debe indicar el Importe de la Partida")
        End If
        If Length(data("Porcentaje")) = 0 Then
            ApplicationService.GenerateError("Debe indicar el Porcentaje de la Partida")
        End If
        If Length(data("ImporteLinea")) = 0 Then
            ApplicationService.GenerateError("Debe indicar el Importe del Origen")
        End If
    End Sub

    ''' <summary>
    ''' Runs the lookup only when TipoPartida and IDPartida are filled, leaving those messages to
    ''' ValidarCamposObligatorios. A TipoPartida other than customer or article skips the existence
    ''' check entirely.
    ''' </summary>
    <Task()> Public Shared Sub ValidarPartidaIdentificacion(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Nz(data("TipoPartida"), -1) <> -1 _
                AndAlso Length(data("IDPartida")) > 0 Then
            Select Case data("TipoPartida")
                Case TipoPartida.cnCliente
                    Dim oDt As DataTable
                    Dim oCli As New Cliente
                    ' An empty table from the primary-key lookup means the customer code is
                    ' unknown, which raises the error with the quoted code.
                    oDt = oCli.SelOnPrimaryKey(data("IDPartida"))
                    If oDt.Rows.Count = 0 Then
                        ApplicationService.GenerateError("El Cliente {0} no existe en el sistema.", Quoted(data("IDPartida")))
                    End If

                Case TipoPartida.cnArticulo
                    Dim oDt As DataTable
                    Dim oCli As New Articulo
                    ' Same existence rule as for customers, applied to the article master through
                    ' its primary key.
                    oDt = oCli.SelOnPrimaryKey(data("IDPartida"))
                    If oDt.Rows.Count = 0 Then
                        ApplicationService.GenerateError("El Artículo {0} no existe en el sistema.", Quoted(data("IDPartida")))
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Update also assigns an identifier, so a row reaching update with a null or -1
    ''' IDPartidaImputacion still gets one.
    ''' </summary>
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
    End Sub

    ''' <summary>
    ''' Editing Importe recomputes Porcentaje and editing Porcentaje recomputes Importe, both
    ''' against ImporteLinea; other columns have no rule here.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As Engine.BE.BusinessRules

        Dim oBRL As New BE.BusinessRules
        oBRL.Add("Importe", AddressOf CambioImporte)
        oBRL.Add("Porcentaje", AddressOf CambioPorcentaje)
        Return oBRL

    End Function

    ''' <summary>
    ''' Writes the edited value first, then Porcentaje = Importe / ImporteLinea * 100. Example:
    ''' Importe 25 with ImporteLinea 200 gives 12.5. When ImporteLinea is null or zero the division
    ''' is skipped and Porcentaje keeps its previous value.
    ''' </summary>
    <Task()> Public Shared Sub CambioImporte(ByVal data As Engine.BE.BusinessRuleData, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)
        data.Current(data.ColumnName) = data.Value

        If Nz(data.Current("ImporteLinea"), 0) <> 0 Then
            data.Current("Porcentaje") = Nz(data.Current("Importe"), 0) / data.Current("ImporteLinea") * 100
        End If

    End Sub

    ''' <summary>
    ''' Importe = Porcentaje / 100 * ImporteLinea, with null read as zero and no rounding. Example:
    ''' 12.5 with ImporteLinea 200 gives 25; a null ImporteLinea gives 0.
    ''' </summary>
    <Task()> Public Shared Sub CambioPorcentaje(ByVal data As Engine.BE.BusinessRuleData, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)
        data.Current(data.ColumnName) = data.Value

        data.Current("Importe") = Nz(data.Current("Porcentaje"), 0) / 100 * Nz(data.Current("ImporteLinea"), 0)

    End Sub

    ''' <summary>
    ''' Parameters for the bulk add and delete: the source identifiers, the distribution table whose
    ''' rows supply Porcentaje, TipoPartida and IDPartida, and the origin type that selects which
    ''' view is read.
    ''' </summary>
    <Serializable()> _
    Public Class DataAddPartidaImputacion
        Public IDOrigenes As List(Of Object)
        Public Reparto As DataTable
        Public TipoOrigen As PartidaOrigen
        Public Sub New(ByVal IDOrigenes As List(Of Object), ByVal Reparto As DataTable, ByVal TipoOrigen As PartidaOrigen)
            Me.IDOrigenes = IDOrigenes
            Me.Reparto = Reparto
            Me.TipoOrigen = TipoOrigen
        End Sub
    End Class

    ''' <summary>
    ''' Reads the source view only to learn which IDOrigen values exist, then for each one loads the
    ''' stored allocations matching that IDOrigen and deletes them row by row. The match uses
    ''' IDOrigen alone, not TipoOrigen. When several view rows share an IDOrigen, later passes find
    ''' nothing left to delete.
    ''' </summary>
    <Task()> Public Shared Sub DeletePartidaImputacion(ByVal data As DataAddPartidaImputacion, ByVal services As ServiceProvider)
        Dim dtPartidas As DataTable
        Select Case data.TipoOrigen
            Case PartidaOrigen.cnFacturaCompra
                Dim tbFCFilter As New Filter
                ' The identifiers are compared as numbers, so IDOrigenes must hold numeric values.
                tbFCFilter.Add(New InListFilterItem("IDOrigen", data.IDOrigenes.ToArray, FilterType.Numeric))
                dtPartidas = AdminData.GetData("vPartidaFacturaCompra", tbFCFilter)

            Case PartidaOrigen.cnFacturaVenta
                Dim tbFVFilter As New Filter
                tbFVFilter.Add(New InListFilterItem("IDOrigen", data.IDOrigenes.ToArray, FilterType.Numeric))
                dtPartidas = AdminData.GetData("vPartidaFacturaVenta", tbFVFilter)

            Case PartidaOrigen.cnDiarios
                Dim tbFVFilter As New Filter
                tbFVFilter.Add(New InListFilterItem("IDOrigen", data.IDOrigenes.ToArray, FilterType.Numeric))
                dtPartidas = AdminData.GetData("vPartidaDiario", tbFVFilter)

            Case PartidaOrigen.cnPartesTrabajo
                Dim tbFVFilter As New Filter
                tbFVFilter.Add(New InListFilterItem("IDOrigen", data.IDOrigenes.ToArray, FilterType.Numeric))
                dtPartidas = AdminData.GetData("vPartidaPartesTrabajo", tbFVFilter)

            Case PartidaOrigen.cnGastos
                Dim tbFVFilter As New Filter
                tbFVFilter.Add(New InListFilterItem("IDOrigen", data.IDOrigenes.ToArray, FilterType.Numeric))
                dtPartidas = AdminData.GetData("vPartidaGastos", tbFVFilter)

        End Select

        For Each drP As DataRow In dtPartidas.Rows
            Dim oLPI As New PartidaImputacion
            Dim oFCFil As New Filter
            ' Filter for the allocations of one source line, rebuilt on every pass of the loop.
            oFCFil.Add(New NumberFilterItem("IDOrigen", drP("IDOrigen")))
            Dim dtPartidaImput As DataTable = oLPI.Filter(oFCFil, , )
            For Each drI As DataRow In dtPartidaImput.Rows
                oLPI.Delete(drI)
            Next

        Next

    End Sub
    ''' <summary>
    ''' Produces the cross product of source lines and distribution rows: two source lines and three
    ''' distribution rows yield six allocation rows. All rows go into one table, which is validated
    ''' and saved in a single call at the end.
    ''' </summary>
    <Task()> Public Shared Sub AddPartidaImputacion(ByVal data As DataAddPartidaImputacion, ByVal services As ServiceProvider)
        Dim dtPartidas As DataTable
        Select Case data.TipoOrigen
            Case PartidaOrigen.cnFacturaCompra
                Dim tbFCFilter As New Filter
                tbFCFilter.Add(New InListFilterItem("IDOrigen", data.IDOrigenes.ToArray, FilterType.Numeric))
                dtPartidas = AdminData.GetData("vPartidaFacturaCompra", tbFCFilter)

            Case PartidaOrigen.cnFacturaVenta
                Dim tbFVFilter As New Filter
                tbFVFilter.Add(New InListFilterItem("IDOrigen", data.IDOrigenes.ToArray, FilterType.Numeric))
                dtPartidas = AdminData.GetData("vPartidaFacturaVenta", tbFVFilter)

            Case PartidaOrigen.cnDiarios
                Dim tbFVFilter As New Filter
                tbFVFilter.Add(New InListFilterItem("IDOrigen", data.IDOrigenes.ToArray, FilterType.Numeric))
                dtPartidas = AdminData.GetData("vPartidaDiario", tbFVFilter)

            Case PartidaOrigen.cnPartesTrabajo
                Dim tbFVFilter As New Filter
                tbFVFilter.Add(New InListFilterItem("IDOrigen", data.IDOrigenes.ToArray, FilterType.Numeric))
                dtPartidas = AdminData.GetData("vPartidaPartesTrabajo", tbFVFilter)

            Case PartidaOrigen.cnGastos
                Dim tbFVFilter As New Filter
                tbFVFilter.Add(New InListFilterItem("IDOrigen", data.IDOrigenes.ToArray, FilterType.Numeric))
                dtPartidas = AdminData.GetData("vPartidaGastos", tbFVFilter)

        End Select

        Dim oLPI As New PartidaImputacion

        ' AddNew supplies the table with this entity's columns; new rows are created from it with
        ' NewRow and attached only after every column is filled.
        Dim dtPartida As DataTable = oLPI.AddNew
        Dim drNewPartida As DataRow

        For Each dr As DataRow In dtPartidas.Rows
            For Each drR As DataRow In data.Reparto.Rows
                drNewPartida = dtPartida.NewRow
                drNewPartida("Fecha") = dr("Fecha")
                drNewPartida("TipoOrigen") = data.TipoOrigen
                drNewPartida("IDOrigen") = dr("IDOrigen")
                drNewPartida("Porcentaje") = drR("Porcentaje")
                drNewPartida("TipoPartida") = drR("TipoPartida")
                drNewPartida("IDPartida") = drR("IDPartida")

                ' Sign convention: sales are stored positive as income, while purchases, work
                ' parts and expenses are negated and marked as expense. Both Importe and
                ' ImporteLinea carry the same sign, so their ratio still equals Porcentaje / 100,
                ' which CambioImporte relies on.
                Select Case data.TipoOrigen

                    Case PartidaOrigen.cnFacturaCompra
                        ' Example: ImporteA 200 at 30 percent gives Importe -60 and ImporteLinea
                        ' -200. Each share is rounded to two decimals on its own, so the shares of
                        ' one line can differ from ImporteLinea by a few cents.
                        drNewPartida("Importe") = -xRound(dr("ImporteA") * drR("Porcentaje") / 100, 2)
                        drNewPartida("ImporteLinea") = -dr("ImporteA")
                        drNewPartida("IG") = cnGASTO

                    Case PartidaOrigen.cnFacturaVenta
                        drNewPartida("Importe") = xRound(dr("ImporteA") * drR("Porcentaje") / 100, 2)
                        drNewPartida("ImporteLinea") = dr("ImporteA")
                        drNewPartida("IG") = cnINGRESO

                    ' For journal lines, the sign of ImporteA picks the type, then both amounts
                    ' are negated. Example: ImporteA -150 at 40 percent gives a rounded -60, IG
                    ' income, Importe 60 and ImporteLinea 150. ImporteA 0 counts as expense with
                    ' zero amounts.
                    Case PartidaOrigen.cnDiarios
                        drNewPartida("Importe") = xRound(dr("ImporteA") * drR("Porcentaje") / 100, 2)
                        If dr("ImporteA") < 0 Then
                            drNewPartida("IG") = cnINGRESO
                        Else
                            drNewPartida("IG") = cnGASTO
                        End If
                        drNewPartida("Importe") = -drNewPartida("Importe")
                        drNewPartida("ImporteLinea") = -dr("ImporteA")

                    Case PartidaOrigen.cnPartesTrabajo
                        drNewPartida("Importe") = -xRound(dr("ImporteA") * drR("Porcentaje") / 100, 2)
                        drNewPartida("ImporteLinea") = -dr("ImporteA")
                        drNewPartida("IG") = cnGASTO

                    Case PartidaOrigen.cnGastos
                        drNewPartida("Importe") = -xRound(dr("ImporteA") * drR("Porcentaje") / 100, 2)
                        drNewPartida("ImporteLinea") = -dr("ImporteA")
                        drNewPartida("IG") = cnGASTO
                End Select

                dtPartida.Rows.Add(drNewPartida)
            Next
        Next

        ' Validate runs the registered checks on every new row before Update writes the table.
        oLPI.Validate(dtPartida)
        oLPI.Update(dtPartida)

    End Sub
    ''' <summary>
    ''' Writes four rows at 100 percent for each sales invoice line: customer income from ImporteA,
    ''' customer cost from ImporteCoste, then the same pair for the article. Example: ImporteA 500
    ''' and ImporteCoste 300 give +500 as income and -300 as expense for both the customer and the
    ''' article.
    ''' </summary>
    <Task()> Public Shared Sub AddPartidaImputacionFVAutomatica(ByVal IDOrigen As List(Of Object), ByVal services As ServiceProvider)
        Dim dtPartidas As DataTable
        Dim oLPI As New PartidaImputacion
        Dim dtPartida As DataTable = oLPI.AddNew
        Dim drNewPartida As DataRow
        ' The filter item is passed straight to GetData, without a Filter wrapper, and the
        ' identifiers are compared as numbers.
        dtPartidas = AdminData.GetData("vPartidaFacturaVenta", New InListFilterItem("IDOrigen", IDOrigen.ToArray, FilterType.Numeric))

        For Each dr As DataRow In dtPartidas.Rows

            drNewPartida = dtPartida.NewRow
            drNewPartida("Fecha") = dr("Fecha")
            drNewPartida("TipoOrigen") = PartidaOrigen.cnFacturaVenta
            drNewPartida("IDOrigen") = dr("IDOrigen")
            drNewPartida("Porcentaje") = 100
            drNewPartida("TipoPartida") = TipoPartida.cnCliente
            drNewPartida("IDPartida") = dr("IDCliente")
            drNewPartida("Importe") = dr("ImporteA")
            drNewPartida("ImporteLinea") = dr("ImporteA")
            drNewPartida("IG") = cnINGRESO

            dtPartida.Rows.Add(drNewPartida)


            drNewPartida = dtPartida.NewRow
            drNewPartida("Fecha") = dr("Fecha")
            drNewPartida("TipoOrigen") = PartidaOrigen.cnFacturaVenta
            drNewPartida("IDOrigen") = dr("IDOrigen")
            drNewPartida("Porcentaje") = 100
            drNewPartida("TipoPartida") = TipoPartida.cnCliente
            drNewPartida("IDPartida") = dr("IDCliente")
            ' Cost is stored negated, matching the expense sign used by AddPartidaImputacion, so
            ' GetRentabilidad's negation of G sums turns it back into a positive Gasto.
            drNewPartida("Importe") = -dr("ImporteCoste")
            drNewPartida("ImporteLinea") = -dr("ImporteCoste")
            drNewPartida("IG") = cnGASTO


            dtPartida.Rows.Add(drNewPartida)
            drNewPartida = dtPartida.NewRow
            drNewPartida("Fecha") = dr("Fecha")
            drNewPartida("TipoOrigen") = PartidaOrigen.cnFacturaVenta
            drNewPartida("IDOrigen") = dr("IDOrigen")
            drNewPartida("Porcentaje") = 100
            drNewPartida("TipoPartida") = TipoPartida.cnArticulo
            drNewPartida("IDPartida") = dr("IDArticulo")
            drNewPartida("Importe") = dr("ImporteA")
            drNewPartida("ImporteLinea") = dr("ImporteA")
            drNewPartida("IG") = cnINGRESO


            dtPartida.Rows.Add(drNewPartida)


            drNewPartida = dtPartida.NewRow
            drNewPartida("Fecha") = dr("Fecha")
            drNewPartida("TipoOrigen") = PartidaOrigen.cnFacturaVenta
            drNewPartida("IDOrigen") = dr("IDOrigen")
            drNewPartida("Porcentaje") = 100
            drNewPartida("TipoPartida") = TipoPartida.cnArticulo
            drNewPartida("IDPartida") = dr("IDArticulo")
            drNewPartida("Importe") = -dr("ImporteCoste")
            drNewPartida("ImporteLinea") = -dr("ImporteCoste")
            drNewPartida("IG") = cnGASTO

            dtPartida.Rows.Add(drNewPartida)
        Next

        oLPI.Validate(dtPartida)
        oLPI.Update(dtPartida)

    End Sub

    ''' <summary>
    ''' Report parameters. The constructor derives ClasificacionRentabilidad only for the customer
    ''' and article criteria; the field is public, so a caller can then regroup by zone, market,
    ''' country or another key while still reading the same view.
    ''' </summary>
    <Serializable()> _
    Public Class DataGetRentabilidad
        Public CriterioRentabilidad As RentabilidadPor
        Public ClasificacionRentabilidad As RentabilidadClasif
        Public Filtro As Filter
        Public Sub New(ByVal CriterioRentabilidad As RentabilidadPor, ByVal Filtro As Filter)
            Me.CriterioRentabilidad = CriterioRentabilidad
            Select Case Me.CriterioRentabilidad
                Case RentabilidadPor.Cliente
                    Me.ClasificacionRentabilidad = RentabilidadClasif.Cliente
                Case RentabilidadPor.Articulo
                    Me.ClasificacionRentabilidad = RentabilidadClasif.Articulo
            End Select
            Me.Filtro = Filtro
        End Sub
    End Class

    ''' <summary>
    ''' Builds SELECT, FROM, WHERE and GROUP BY as text over the view for the criterion and runs it.
    ''' Ingreso sums income rows; Gasto is the negated sum of expense rows, so the negative stored
    ''' expenses come out positive. Example: income 500 and expense rows totalling -300 give Ingreso
    ''' 500, Gasto 300 and IngresoMinGasto 200.
    ''' </summary>
    <Task()> Public Shared Function GetRentabilidad(ByVal data As DataGetRentabilidad, ByVal services As ServiceProvider) As DataTable
        Dim dt As DataTable
        Dim strFrom, strSelect, strGroup, strFields As String
        Dim strFilter As String
        Dim strView As String

        Select Case data.CriterioRentabilidad
            Case RentabilidadPor.Cliente
                strView = "vRentabilidadPorCliente"
            Case RentabilidadPor.Articulo
                strView = "vRentabilidadPorArticulo"
        End Select

        strFrom = "FROM " & strView & Space(1)
        ' With no filter or an empty one, strFilter stays Nothing; VB concatenates Nothing as an
        ' empty string, so the query simply has no WHERE clause.
        If Not data.Filtro Is Nothing AndAlso data.Filtro.Count > 0 Then strFilter = "WHERE " & AdminData.ComposeFilter(data.Filtro) & Space(1)

        Select Case data.ClasificacionRentabilidad
            Case RentabilidadClasif.Cliente
                strSelect = "SELECT IDCliente AS ID , DescCliente AS Descripcion, SUM(CASE WHEN IG = 'I' THEN Importe ELSE 0 END) AS Ingreso, -1 * SUM(CASE WHEN IG = 'G' THEN Importe ELSE 0 END) AS Gasto "
                strGroup = "GROUP BY IDCliente, DescCliente"

            Case RentabilidadClasif.Zona
                strSelect = "SELECT IDZona AS ID , DescZona AS Descripcion, SUM(CASE WHEN IG = 'I' THEN Importe ELSE 0 END) AS Ingreso, -1 * SUM(CASE WHEN IG = 'G' THEN Importe ELSE 0 END) AS Gasto "
                strGroup = "GROUP BY IDZona, DescZona"

            Case RentabilidadClasif.Mercado
                strSelect = "SELECT IDMercado AS ID , DescMercado AS Descripcion, SUM(CASE WHEN IG = 'I' THEN Importe ELSE 0 END) AS Ingreso, -1 * SUM(CASE WHEN IG = 'G' THEN Importe ELSE 0 END) AS Gasto "
                strGroup = "GROUP BY IDMercado, DescMercado"

            Case RentabilidadClasif.Pais
                strSelect = "SELECT IDPais AS ID , DescPais AS Descripcion, SUM(CASE WHEN IG = 'I' THEN Importe ELSE 0 END) AS Ingreso, -1 * SUM(CASE WHEN IG = 'G' THEN Importe ELSE 0 END) AS Gasto "
                strGroup = "GROUP BY IDPais, DescPais"

            Case RentabilidadClasif.GestorComercial
                strSelect = "SELECT IDGestorComercial AS ID , DescGestorComercial AS Descripcion, SUM(CASE WHEN IG = 'I' THEN Importe ELSE 0 END) AS Ingreso, -1 * SUM(CASE WHEN IG = 'G' THEN Importe ELSE 0 END) AS Gasto "
                strGroup = "GROUP BY IDGestorComercial, DescGestorComercial"

            Case RentabilidadClasif.RepresentanteLegal
                ' The legal representative is grouped by NIF alone, which serves as both ID and
                ' Descripcion.
                strSelect = "SELECT NIFRepresentanteLegal AS ID , NIFRepresentanteLegal AS Descripcion, SUM(CASE WHEN IG = 'I' THEN Importe ELSE 0 END) AS Ingreso, -1 * SUM(CASE WHEN IG = 'G' THEN Importe ELSE 0 END) AS Gasto "
                strGroup = "GROUP BY NIFRepresentanteLegal"

            Case RentabilidadClasif.RepresentanteEcr
                strSelect = "SELECT IDRepresentanteEcr AS ID , DescRepresentanteEcr AS Descripcion, SUM(CASE WHEN IG = 'I' THEN Importe ELSE 0 END) AS Ingreso, -1 * SUM(CASE WHEN IG = 'G' THEN Importe ELSE 0 END) AS Gasto "
                strGroup = "GROUP BY IDRepresentanteEcr, DescRepresentanteEcr"

            Case RentabilidadClasif.Articulo
                strSelect = "SELECT IDArticulo AS ID , DescArticulo AS Descripcion, SUM(CASE WHEN IG = 'I' THEN Importe ELSE 0 END) AS Ingreso, -1 * SUM(CASE WHEN IG = 'G' THEN Importe ELSE 0 END) AS Gasto "
                strGroup = "GROUP BY IDArticulo, DescArticulo"

            Case RentabilidadClasif.Tipo
                strSelect = "SELECT IDTipo AS ID , DescTipo AS Descripcion, SUM(CASE WHEN IG = 'I' THEN Importe ELSE 0 END) AS Ingreso, -1 * SUM(CASE WHEN IG = 'G' THEN Importe ELSE 0 END) AS Gasto "
                strGroup = "GROUP BY IDTipo, DescTipo"

            Case RentabilidadClasif.Familia
                strSelect = "SELECT IDFamilia AS ID , DescFamilia AS Descripcion, SUM(CASE WHEN IG = 'I' THEN Importe ELSE 0 END) AS Ingreso, -1 * SUM(CASE WHEN IG = 'G' THEN Importe ELSE 0 END) AS Gasto "
                strGroup = "GROUP BY IDFamilia, DescFamilia"

        End Select
        ' Appended after whichever grouping was chosen: Ingreso minus Gasto, written in full
        ' because SQL cannot refer to the column aliases.
        strSelect = strSelect & ", SUM(CASE WHEN IG = 'I' THEN Importe ELSE 0 END) - (-1 * SUM(CASE WHEN IG = 'G' THEN Importe ELSE 0 END)) AS IngresoMinGasto "

        strFields = strSelect & strFrom & strFilter & strGroup
        dt = AdminData.GetData(strFields)
        ' Rentabilidad is not in the query; it is added to the result and filled in memory.
        dt.Columns.Add("Rentabilidad", GetType(Double))
        dt.Columns("Rentabilidad").ReadOnly = False

        ' Rentabilidad = (Ingreso - Gasto) / Ingreso * 100, rounded to two decimals: 500 and 300
        ' give 40, while 200 and 250 give -25. A null or zero Ingreso leaves 0, and a zero Gasto
        ' sets 100 regardless of Ingreso, so 0 and 0 gives 100.
        If dt.Rows.Count > 0 Then
            For Each dr As DataRow In dt.Rows
                dr("Rentabilidad") = 0
                If Nz(dr("Ingreso"), Nothing) <> 0 Then
                    dr("Rentabilidad") = xRound(((Nz(dr("Ingreso"), 0) - Nz(dr("Gasto"), 0)) / Nz(dr("Ingreso"), 0)) * 100, 2)
                End If
                If Nz(dr("Gasto"), Nothing) = 0 Then
                    dr("Rentabilidad") = 100
                End If
            Next
        End If

        Return dt

    End Function

    ''' <summary>
    ''' Proposes distribution percentages from sales in the period. Each customer's share is its
    ''' BaseImponibleA total over the period total, so 2500 of 10000 gives 25. Article shares divide
    ''' line ImporteA sums by the same header total. The column names IDPartida, Porcentaje and
    ''' TipoPartida match what AddPartidaImputacion reads from Reparto, with the type written as the
    ''' literal 0 or 1.
    ''' </summary>
    <Task()> Public Shared Function GetPropuestaImputacion(ByVal data As DataGetPropuestaImputacion, ByVal services As ServiceProvider) As DataPropuestaReparto
        Dim strFilter As String = AdminData.ComposeFilter(data.FiltroPeriodo)
        Dim dt As DataTable
        Dim oDataReparto As New DataPropuestaReparto

        Dim strSelect, strFields, strFrom, strWhere, strGroup As String
        ' The period total is one value per query; MAX lets it appear next to the grouped SUM
        ' without adding it to GROUP BY.
        strSelect = "SELECT tbFacturaVentaCabecera.IDCliente AS IDPartida, SUM(tbFacturaVentaCabecera.BaseImponibleA) * 100 / MAX(Totales.VentasTotalPeriodo) AS Porcentaje, 0 AS TipoPartida "
        strFrom = "FROM tbFacturaVentaCabecera CROSS JOIN "
        strFrom &= " (SELECT     SUM(BaseImponibleA) AS VentasTotalPeriodo"
        strFrom &= "  FROM       tbFacturaVentaCabecera AS FVC"
        ' The same composed filter text is placed in this subquery over FVC and in the outer
        ' WHERE, so it must use only column names that resolve in both places.
        strFrom &= "  WHERE      " & strFilter & ") AS Totales "
        strWhere = "WHERE " & strFilter & Space(1)
        strGroup = "GROUP BY tbFacturaVentaCabecera.IDCliente"

        strFields = strSelect & strFrom & strWhere & strGroup
        dt = AdminData.GetData(strFields)
        ' The copy is kept because dt is reassigned to the article query below.
        oDataReparto.PropCliente = dt.Copy

        strSelect = "SELECT     tbFacturaVentaLinea.IDArticulo AS IDPartida,  SUM(tbFacturaVentaLinea.ImporteA) * 100 / MAX(Totales.VentasTotalPeriodo) AS Porcentaje, 1 AS TipoPartida "
        strFrom = "FROM tbFacturaVentaCabecera INNER JOIN "
        strFrom &= "    tbFacturaVentaLinea ON tbFacturaVentaCabecera.IDFactura = tbFacturaVentaLinea.IDFactura CROSS JOIN "
        strFrom &= " (SELECT     SUM(BaseImponibleA) AS VentasTotalPeriodo"
        strFrom &= "  FROM      tbFacturaVentaCabecera AS FVC"
        strFrom &= "  WHERE     " & strFilter & ") AS Totales "
        strWhere = "WHERE " & strFilter & Space(1)
        strGroup = "GROUP BY tbFacturaVentaLinea.IDArticulo"

        strFields = strSelect & strFrom & strWhere & strGroup
        dt = AdminData.GetData(strFields)
        oDataReparto.PropArticulo = dt.Copy

        Return oDataReparto

    End Function
    ''' <summary>
    ''' FiltroPeriodo is always composed into two WHERE clauses, so it must contain at least one
    ''' condition or the SQL text is left with an empty WHERE.
    ''' </summary>
    <Serializable()> _
    Public Class DataGetPropuestaImputacion
        Public TipoOrigen As PartidaOrigen
        Public FiltroPeriodo As Filter

        Public Sub New(ByVal TipoOrigen As PartidaOrigen, ByVal FiltroPeriodo As Filter)
            Me.TipoOrigen = TipoOrigen
            Me.FiltroPeriodo = FiltroPeriodo
        End Sub

    End Class
    ''' <summary>
    ''' Result of GetPropuestaImputacion, which uses the empty constructor and assigns both tables
    ''' afterwards.
    ''' </summary>
    <Serializable()> _
    Public Class DataPropuestaReparto
        Public PropCliente, PropArticulo As DataTable

        Public Sub New()
        End Sub

        Public Sub New(ByVal PropCliente As DataTable, ByVal PropArticulo As DataTable)
            Me.PropCliente = PropCliente
            Me.PropArticulo = PropArticulo
        End Sub

    End Class


#End Region

End Class
