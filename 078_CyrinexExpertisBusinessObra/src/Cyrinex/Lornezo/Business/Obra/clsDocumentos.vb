' Holds the carriers that turn data rows into objects for rental delivery-note billing and for the
' rental due-date report, plus the rental work document that loads a work-site header with its
' child tables. dataAlbaran copies columns one by one, skipping any the row lacks, and then looks
' up the asset description for its lot. dataPrefactura and dataVencimiento fill themselves by
' reflection, matching column names to public member names. DocumentoAlquiler maps each child
' entity to its business class name and uses that name both to load the child and to fetch its
' table through the document indexer. Option Compare Text makes string comparisons in this file
' case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DA
Imports Cyrinex.Expertis.Engine.DN
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.CRM
Imports System.Reflection
Imports Cyrinex.Expertis.Engine.DA.ErrorHandler
Namespace Global.Cyrinex.Expertis.Business.Obra

    ''' <summary>
    ''' Flat, serializable record for one delivery-note line to be billed. It carries the work site,
    ''' the job, the item, its prices and discounts, and the payment and currency settings. Every
    ''' member is a public field, so callers can build one by hand through the empty constructor or
    ''' from a row.
    ''' </summary>
    <Serializable()> _
    Public Class dataAlbaran
        'UTILIZADO PARA VISTA DE DATOS AuxAlbaranObra
        Public TipoFactAlquiler As Integer
        ''' <summary>
        ''' Starts at 1 so an object built from a row without a DiaFacturacion column, or through
        ''' the empty constructor, still has a usable billing day.
        ''' </summary>
        Public DiaFacturacion As Integer = 1
        Public IDObra As Integer
        Public NObra As String
        Public IDTrabajo As Integer
        Public CodTrabajo As String
        Public PedidoCliente As String
        Public FacturarPlusPorContadores As Boolean
        Public NoFacturarPlusContadores As Boolean
        Public IDLineaAlbaran As Integer
        Public Lote As String
        Public DescActivo As String
        Public FechaUltimaFactura As Date
        Public FechaAlquiler As Date
        Public HoraAlquiler As Date
        Public QServida As Double
        Public Dto1 As Double
        Public Dto2 As Double
        Public Dto3 As Double
        Public IDArticulo As String
        Public DescArticulo As String
        Public Precio As Double
        Public IDCliente As String
        Public IDLineaMaterial As Integer
        Public ConsumoAlquiler As Boolean
        Public IDAlbaran As Integer
        Public NAlbaran As String
        Public Regalo As Boolean
        Public IDLineaMaterialEstruAlq As Integer
        Public IDMaterialEstruAlq As Integer
        Public ClienteGenerico As Boolean
        Public IDCentroGestion As String
        Public IDFormaPago As String
        Public IDCondicionPago As String
        Public IDDiaPago As String
        Public IDTipoIVA As String
        Public IDMoneda As String
        Public CambioA As Double
        Public CambioB As Double
        Public FacturarDiasMinimos As Boolean
        Public NoFacturarDiasMinimos As Boolean
        Public QPendienteDevolverAInicio As Double

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Each assignment runs only when the source table has that column, so any column subset
        ''' works. Fields whose column is absent keep their declared defaults: 0, Nothing, False,
        ''' Date.MinValue, or 1 for DiaFacturacion.
        ''' </summary>
        Public Sub New(ByVal data As DataRow)
            ' TipoFactAlquiler, IDLineaAlbaran and IDAlbaran are converted with CInt and no Nz
            ' fallback. A DBNull in any of these columns makes CInt throw InvalidCastException, so
            ' the columns must hold values whenever they are present.
            If data.Table.Columns.Contains("TipoFactAlquiler") Then
                Me.TipoFactAlquiler = CInt(data("TipoFactAlquiler"))
            End If

            If data.Table.Columns.Contains("DiaFacturacion") Then
                ' Passes 1 to Nz as the default, the same value as the field initializer, so a row
                ' with the column present but empty matches a row without the column.
                Me.DiaFacturacion = CInt(Nz(data("DiaFacturacion"), 1))
            End If

            If data.Table.Columns.Contains("IDObra") Then
                Me.IDObra = CInt(Nz(data("IDObra"), 0))
            End If
            If data.Table.Columns.Contains("NObra") Then
                ' Concatenating with String.Empty turns a DBNull cell into an empty string instead
                ' of failing, which is why text columns use this form rather than a direct
                ' conversion.
                Me.NObra = data("NObra") & String.Empty
            End If
            If data.Table.Columns.Contains("IDTrabajo") Then
                Me.IDTrabajo = CInt(Nz(data("IDTrabajo"), 0))
            End If
            If data.Table.Columns.Contains("CodTrabajo") Then
                Me.CodTrabajo = data("CodTrabajo") & String.Empty
            End If
            If data.Table.Columns.Contains("PedidoCliente") Then
                Me.PedidoCliente = data("PedidoCliente") & String.Empty
            End If
            If data.Table.Columns.Contains("FacturarPlusPorContadores") Then
                Me.FacturarPlusPorContadores = CBool(Nz(data("FacturarPlusPorContadores"), False))
            End If
            If data.Table.Columns.Contains("NoFacturarPlusContadores") Then
                Me.NoFacturarPlusContadores = CBool(Nz(data("NoFacturarPlusContadores"), False))
            End If
            If data.Table.Columns.Contains("IDLineaAlbaran") Then
                Me.IDLineaAlbaran = CInt(data("IDLineaAlbaran"))
            End If
            If data.Table.Columns.Contains("Lote") Then
                Me.Lote = data("Lote") & String.Empty
            End If
            If data.Table.Columns.Contains("FechaUltimaFactura") Then
                ' The three date columns pass Date.MinValue to Nz, so callers must check for that
                ' value rather than for Nothing to detect a missing date.
                Me.FechaUltimaFactura = CDate(Nz(data("FechaUltimaFactura"), Date.MinValue))
            End If
            If data.Table.Columns.Contains("FechaAlquiler") Then
                Me.FechaAlquiler = CDate(Nz(data("FechaAlquiler"), Date.MinValue))
            End If
            If data.Table.Columns.Contains("HoraAlquiler") Then
                Me.HoraAlquiler = CDate(Nz(data("HoraAlquiler"), Date.MinValue))
            End If
            If data.Table.Columns.Contains("QServida") Then
                Me.QServida = CDbl(Nz(data("QServida"), 0))
            End If
            If data.Table.Columns.Contains("Dto1") Then
                Me.Dto1 = CDbl(Nz(data("Dto1"), 0))
            End If
            If data.Table.Columns.Contains("Dto2") Then
                Me.Dto2 = CDbl(Nz(data("Dto2"), 0))
            End If
            If data.Table.Columns.Contains("Dto3") Then
                Me.Dto3 = CDbl(Nz(data("Dto3"), 0))
            End If
            If data.Table.Columns.Contains("IDArticulo") Then
                Me.IDArticulo = data("IDArticulo") & String.Empty
            End If
            If data.Table.Columns.Contains("DescArticulo") Then
                Me.DescArticulo = data("DescArticulo") & String.Empty
            End If
            If data.Table.Columns.Contains("Precio") Then
                Me.Precio = CDbl(Nz(data("Precio"), 0))
            End If
            If data.Table.Columns.Contains("IDCliente") Then
                Me.IDCliente = Nz(data("IDCliente"), 0)
            End If
            If data.Table.Columns.Contains("IDLineaMaterial") Then
                Me.IDLineaMaterial = CInt(Nz(data("IDLineaMaterial"), 0))
            End If
            If data.Table.Columns.Contains("ConsumoAlquiler") Then
                ' The flag passes 0 to Nz rather than False. CBool turns 0 into False, so the
                ' outcome matches the other Boolean columns.
                Me.ConsumoAlquiler = CBool(Nz(data("ConsumoAlquiler"), 0))
            End If
            If data.Table.Columns.Contains("IDAlbaran") Then
                Me.IDAlbaran = CInt(data("IDAlbaran"))
            End If
            If data.Table.Columns.Contains("NAlbaran") Then
                Me.NAlbaran = data("NAlbaran")
            End If
            If data.Table.Columns.Contains("Regalo") Then
                Me.Regalo = CBool(Nz(data("Regalo"), False))
            End If
            If data.Table.Columns.Contains("IDLineaMaterialEstruAlq") Then
                Me.IDLineaMaterialEstruAlq = CInt(Nz(data("IDLineaMaterialEstruAlq"), 0))
            End If
            If data.Table.Columns.Contains("IDMaterialEstruAlq") Then
                Me.IDMaterialEstruAlq = CInt(Nz(data("IDMaterialEstruAlq"), 0))
            End If
            If data.Table.Columns.Contains("ClienteGenerico") Then
                ' ClienteGenerico and NAlbaran are assigned through implicit late-bound
                ' conversion, with neither Nz nor concatenation, so these columns must not hold
                ' DBNull when present.
                Me.ClienteGenerico = data("ClienteGenerico")
            End If
            If data.Table.Columns.Contains("IDCentroGestion") Then
                Me.IDCentroGestion = data("IDCentroGestion") & String.Empty
            End If
            If data.Table.Columns.Contains("IDFormaPago") Then
                Me.IDFormaPago = data("IDFormaPago") & String.Empty
            End If
            If data.Table.Columns.Contains("IDCondicionPago") Then
                Me.IDCondicionPago = data("IDCondicionPago") & String.Empty
            End If
            If data.Table.Columns.Contains("IDDiaPago") Then
                Me.IDDiaPago = data("IDDiaPago") & String.Empty
            End If
            If data.Table.Columns.Contains("IDTipoIVA") Then
                Me.IDTipoIVA = data("IDTipoIVA") & String.Empty
            End If
            If data.Table.Columns.Contains("IDMoneda") Then
                Me.IDMoneda = data("IDMoneda") & String.Empty
            End If
            If data.Table.Columns.Contains("CambioA") Then
                Me.CambioA = CDbl(Nz(data("CambioA"), 0))
            End If
            If data.Table.Columns.Contains("CambioB") Then
                Me.CambioB = CDbl(Nz(data("CambioB"), 0))
            End If
            If data.Table.Columns.Contains("FacturarDiasMinimos") Then
                Me.FacturarDiasMinimos = Nz(data("FacturarDiasMinimos"), False)
            End If
            If data.Table.Columns.Contains("NoFacturarDiasMinimos") Then
                Me.NoFacturarDiasMinimos = Nz(data("NoFacturarDiasMinimos"), False)
            End If
            If data.Table.Columns.Contains("QPendienteDevolverAInicio") Then
                Me.QPendienteDevolverAInicio = Nz(data("QPendienteDevolverAInicio"), 0)
            End If

            ' This step must stay after all the column copies because it reads the Lote value set
            ' above. When Lote is empty or Nothing, no lookup runs and DescActivo keeps whatever
            ' the row gave it, or Nothing.
            If Length(Me.Lote) > 0 Then
                ' Runs one query per constructed object, filtering assets whose IDActivo equals
                ' the lot and asking only for DescActivo. Building many objects in a loop
                ' therefore costs one database round trip each.
                Dim dt As DataTable = New Activo().Filter(New StringFilterItem("IDActivo", Me.Lote), , "DescActivo")
                If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                    Me.DescActivo = dt.Rows(0)("DescActivo") & String.Empty
                End If
            End If
        End Sub
    End Class
    '07/02/13 Clase para la impresion del Informe Vencimientos por Alquiler
    <Serializable()> _
    Public Class dataInformeVtosAlquiler
        ''' <summary>
        ''' The due-date table and its filter are set by the first constructor. dtInforme is set by
        ''' the second. Each constructor leaves the other's fields as Nothing.
        ''' </summary>
        Public dtVencimientos As DataTable
        Public f As Filter
        Friend infoPrefactura As dataPrefactura
        Friend infoVencimiento As dataVencimiento
        Friend dtInforme As DataTable
        ''' <summary>
        ''' Defaults to 2. The name and the Double type suggest a rounding precision for amounts,
        ''' and it is visible only inside the assembly.
        ''' </summary>
        Friend RedondeoImp As Double = 2
        ''' <summary>
        ''' Takes the raw due-date rows and the filter that produced them. The report table and the
        ''' two Friend carriers start empty for code in the assembly to fill.
        ''' </summary>
        Public Sub New(ByVal dtVencimientos As DataTable, ByVal filtro As Filter)
            Me.dtVencimientos = dtVencimientos
            Me.f = filtro
        End Sub
        ''' <summary>
        ''' Takes an already built report table and leaves dtVencimientos and the filter unset.
        ''' </summary>
        Public Sub New(ByVal dtInforme As DataTable)
            Me.dtInforme = dtInforme
        End Sub
    End Class
    '07/02/13 Clase para la impresion del Informe Vencimientos por Alquiler (cde obras)
    <Serializable()> _
    Public Class dataPrefactura
        Public DescObra As String
        Public DescTrabajo As String
        Public AgrupFacturaObra As Integer
        Public RazonSocialCli As String
        Public DireccionSocial As String
        Public CodPostalSocial As String
        Public PoblacionSocial As String
        Public ProvinciaSocial As String
        Public IDCliente As String
        Public CifCliente As String
        Public RazonSocialFacturacionAux As String
        Public DireccionAux As String
        Public CodPOstalAux As String
        Public PoblacionAux As String
        Public ProvinciaAux As String
        Public DescEmpresa As String
        Public DescCondicionPago As String
        Public IDBanco As String
        Public Sucursal As String
        Public DigitoControl As String
        Public NCuenta As String
        Public DescFormaPago As String
        Public AgrupacionDelCliente As String

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Delegates to Fill, so a row-built object and one filled later after the empty
        ''' constructor end up in the same state.
        ''' </summary>
        Public Sub New(ByVal data As DataRow)
            Fill(data)
        End Sub

        ''' <summary>
        ''' Copies matching columns into public properties and then into public fields. The class
        ''' declares only fields, so the second loop does the work. Values are assigned only when
        ''' the column exists and its content has a length above zero. Calling Fill again with
        ''' another row therefore overlays values: members whose column is missing or empty keep the
        ''' earlier ones.
        ''' </summary>
        Public Sub Fill(ByVal data As DataRow)
            Dim bnd As New Binder
            ' GetProperties with no flags returns public instance and static properties. Members
            ' are matched to columns by exact name.
            For Each p As PropertyInfo In Me.GetType.GetProperties
                ' Length of the cell being above zero skips empty and null cells. For example, a
                ' row whose CifCliente is empty leaves CifCliente as Nothing, or as its previous
                ' value.
                If data.Table.Columns.Contains(p.Name) AndAlso Length(data(p.Name)) > 0 Then
                    p.SetValue(Me, data(p.Name), BindingFlags.Default, bnd, Nothing, Nothing)
                End If
            Next
            ' The cell value is handed to SetValue through the Binder, so each column's type must
            ' be assignable to its field, such as a date column into FechaVencimiento.
            For Each p As FieldInfo In Me.GetType.GetFields
                If data.Table.Columns.Contains(p.Name) AndAlso Length(data(p.Name)) > 0 Then
                    p.SetValue(Me, data(p.Name), BindingFlags.Default, bnd, Nothing)
                End If
            Next
        End Sub

    End Class
    '07/02/13 Clase para la impresion del Informe Vencimientos por Alquiler (de obras)
    <Serializable()> _
    Public Class dataVencimiento

        Public IDObra As Integer
        Public NObra As String
        Public DescObra As String
        Public CodTrabajo As String
        Public IDAlbaran As Integer
        Public IDCliente As String
        Public IDArticulo As String
        Public DescArticulo As String
        Public FechaVencimiento As Date
        Public IDLineaAlbaran As Integer
        Public IDLineaMaterial As Integer
        Public IDLineaAlbaranRetorno As Integer
        Public Precio As Double
        Public Importe As Double
        Public ImpIva As Double
        Public Qinterna As Double
        Public QTiempo As Double
        Public Dto1 As Double
        Public CambioA As Double
        Public IDTipoIva As String
        Public Regalo As Boolean
        Public FactDiasMinimosObra As Boolean
        Public FechaDesdeAlquiler As Date
        Public FechaDesdeFacturar As Date
        Public FechaHastaFacturar As Date
        Public FechaHastaAlquiler As Date
        Public Lote As String
        Public TipoFactAlquiler As Integer
        Public AgrupacionDelCliente As String
        Public ExcesoContador As Boolean


        Public Sub New()
        End Sub

        ''' <summary>
        ''' Same pattern as dataPrefactura: the row constructor just calls Fill.
        ''' </summary>
        Public Sub New(ByVal data As DataRow)
            Fill(data)
        End Sub

        ''' <summary>
        ''' Identical reflection copy to dataPrefactura.Fill, applied to the due-date fields. A
        ''' column whose name matches no public member is ignored, and a member with no column keeps
        ''' its current value.
        ''' </summary>
        Public Sub Fill(ByVal data As DataRow)
            Dim bnd As New Binder
            For Each p As PropertyInfo In Me.GetType.GetProperties
                If data.Table.Columns.Contains(p.Name) AndAlso Length(data(p.Name)) > 0 Then
                    p.SetValue(Me, data(p.Name), BindingFlags.Default, bnd, Nothing, Nothing)
                End If
            Next
            For Each p As FieldInfo In Me.GetType.GetFields
                If data.Table.Columns.Contains(p.Name) AndAlso Length(data(p.Name)) > 0 Then
                    p.SetValue(Me, data(p.Name), BindingFlags.Default, bnd, Nothing)
                End If
            Next
        End Sub
    End Class

    '2013-07-18 TODAS las clases de documentos deben heredar de DocumentoObraAlquiler
    '           Antes:                                      Ahora:
    ' OfertaMant                    -->                 OfertaMntoObraAlquiler
    ' PartePrevisionMant            -->                 DocumentoObraAlquiler
    ' PedidoReparacion              -->                 DocumentoObraAlquiler
    ' PresupuestoObra               -->                 DocumentoObraAlquiler
    ' RevisionPresupuestoObra       -->                 DocumentoObraAlquiler
    ' PartePrevisionVisita   (!!!)  -->                 DocumentoPartePrevisionVisitaObraMant
    ' ParteTrabajoAlquiler          -->                 OperacionDocObraAlquiler (ya hereda)
    ' ParteTrabajoMant              -->                 OperacionDocObraAlquiler (ya hereda)
    ' ParteTrabajoManual            -->                 ParteTrabajoManual (es DocumentoGenericoMantenimiento)
    Public Class DocumentoAlquiler
        Inherits DocumentoObraAlquiler


        ''' <summary>
        ''' Public flags initialised to False and set by callers. This class never reads them
        ''' itself.
        ''' </summary>
        Public CambioDocumImprimir As Boolean = False
        Public RecalcularOrdenTarifasAlquiler As Boolean = False
        Public IDOperarioUsuario As String


        ''' <summary>
        ''' The entity functions return plain type names. LoadEntitiesChilds passes those names as
        ''' the keys that load each child, and the dt properties use the same keys to read it back.
        ''' Renaming a class changes the key on both sides together.
        ''' </summary>
        Public Overrides Function EntidadTrabajos() As String
            Return GetType(ObraTrabajo).Name
        End Function

        Public Overrides Function EntidadMateriales() As String
            Return GetType(ObraMaterial).Name
        End Function

        Public Function EntidadObraMaterialIncidenciasAlq() As String
            Return GetType(ObraMaterialIncidenciasAlq).Name
        End Function

        Public Function EntidadObraDocumImprimir() As String
            Return GetType(ObraDocumImprimir).Name
        End Function

        Public Function EntidadObraRepresentante() As String
            Return GetType(ObraRepresentante).Name
        End Function

        Public Function EntidadObraTarifaAlquiler() As String
            Return GetType(ObraTarifaAlquiler).Name
        End Function

        Public Overrides Function EntidadTrabajoFacturacion() As String
            Return GetType(ObraTrabajoFacturacion).Name

        End Function

        Public Overrides Function EntidadTrabajoOperario() As String
            Return GetType(ObraTrabajoOperario).Name
        End Function

        Public Overrides Function EntidadOperario() As String
            Return GetType(ObraOperario).Name
        End Function

        ''' <summary>
        ''' Reads the child table through the document's default indexer, keyed by the entity name.
        ''' The table is only populated once LoadEntitiesChilds has loaded that entity.
        ''' </summary>
        Public ReadOnly Property dtObraMaterialIncidenciasAlq() As DataTable
            Get
                Return Me(EntidadObraMaterialIncidenciasAlq)
            End Get
        End Property

        Public ReadOnly Property dtObraDocumImprimir() As DataTable
            Get
                Return Me(EntidadObraDocumImprimir)
            End Get
        End Property

        Public ReadOnly Property dtObraRepresentante() As DataTable
            Get
                Return Me(EntidadObraRepresentante)
            End Get
        End Property

        Public ReadOnly Property dtObraTarifaAlquiler() As DataTable
            Get
                Return Me(EntidadObraTarifaAlquiler)
            End Get
        End Property

        ''' <summary>
        ''' The header is keyed by a single column, IDObra, so a document built from a ParamArray
        ''' key expects one value, the work-site id.
        ''' </summary>
        Public Overrides Function PrimaryKeyCab() As String()
            Dim vPK(0) As String
            vPK(0) = "IDObra"
            Return vPK
        End Function

        Public Overrides Function PrimaryKeyTrabajos() As String()
            Return New String() {"IDTrabajo"}
        End Function


        ''' <summary>
        ''' Builds the document from an update package. Header and child loading happen through the
        ''' base constructor and the overrides below.
        ''' </summary>
        Public Sub New(ByVal UpdtPkg As UpdatePackage)
            MyBase.New(UpdtPkg)
        End Sub

        ''' <summary>
        ''' Builds the document from primary-key values in the order given by PrimaryKeyCab, here
        ''' just IDObra.
        ''' </summary>
        Public Sub New(ByVal ParamArray PrimaryKey() As Object)
            MyBase.New(PrimaryKey)
        End Sub

        ''' <summary>
        ''' Runs the base header load first so HeaderRow exists before TipoMnto is read.
        ''' </summary>
        Protected Overrides Sub LoadEntityHeader(ByVal AddNew As Boolean, Optional ByVal Cab As Cabecera = Nothing, Optional ByVal UpdtPkg As UpdatePackage = Nothing, Optional ByVal PrimaryKey() As Object = Nothing)
            MyBase.LoadEntityHeader(AddNew, Cab, UpdtPkg, PrimaryKey)

            ' Stores the header argument passed in, which is Nothing when the caller gave none.
            Me.cabecera = Cab

            ' Alquiler is recomputed only when TipoMnto has content. It becomes True exactly when
            ' the value equals enumTipoObra.toAlquiler. With an empty TipoMnto the base-loaded
            ' value of Alquiler is kept.
            If Length(Me.HeaderRow("TipoMnto")) > 0 Then
                Me.Alquiler = Me.HeaderRow("TipoMnto") = enumTipoObra.toAlquiler
            End If

        End Sub

        ''' <summary>
        ''' Loads the base children first, then this document's own child tables. Each call gets the
        ''' same AddNew flag and update package, so all children follow the header's new-or-existing
        ''' mode.
        ''' </summary>
        Protected Overrides Sub LoadEntitiesChilds(ByVal AddNew As Boolean, Optional ByVal UpdtPkg As UpdatePackage = Nothing)
            MyBase.LoadEntitiesChilds(AddNew, UpdtPkg)

            ' The four rental-specific children have entity names defined only in this class, so
            ' they must be loaded here to be available through the dt properties.
            LoadEntityChild(AddNew, EntidadObraMaterialIncidenciasAlq, UpdtPkg)
            LoadEntityChild(AddNew, EntidadObraDocumImprimir, UpdtPkg)
            LoadEntityChild(AddNew, EntidadObraRepresentante, UpdtPkg)
            LoadEntityChild(AddNew, EntidadObraTarifaAlquiler, UpdtPkg)

            ' These three go through the overridden names, so they load ObraTrabajoFacturacion,
            ' ObraTrabajoOperario and ObraOperario under those keys.
            LoadEntityChild(AddNew, EntidadTrabajoFacturacion, UpdtPkg)
            LoadEntityChild(AddNew, EntidadTrabajoOperario, UpdtPkg)
            LoadEntityChild(AddNew, EntidadOperario, UpdtPkg)
        End Sub
    End Class

End Namespace
