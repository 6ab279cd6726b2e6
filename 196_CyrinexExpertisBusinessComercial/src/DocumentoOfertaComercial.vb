Option Compare Text
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE

''' <summary>
''' Offer document made of the header plus three child tables (lines, details and attachments),
''' all linked by IDOfertaComercial.
''' </summary>
Public Class DocumentoOfertaComercial
    Inherits Document

    '' Objeto que contendrá las lineas de la oferta
    Public Concepto As DataTable
    Public Detalle As DataTable
    Public Documento As DataTable

    Public Function EntidadCabecera() As String
        Return GetType(OfertaComercialCabecera).Name
    End Function
    Public Function EntidadConcepto() As String
        Return GetType(OfertaComercialLinea).Name
    End Function
    Public Function EntidadDetalle() As String
        Return GetType(OfertaComercialDetalle).Name
    End Function
    Public Function EntidadDocumento() As String
        Return GetType(OfertaComercialDocumento).Name
    End Function

    Public ReadOnly Property dtConcepto() As DataTable
        Get
            Return Me(EntidadConcepto)
        End Get
    End Property

    Public ReadOnly Property dtDetalle() As DataTable
        Get
            Return Me(EntidadDetalle)
        End Get
    End Property

    Public ReadOnly Property dtDocumento() As DataTable
        Get
            Return Me(EntidadDocumento)
        End Get
    End Property

    Public Function PrimaryKeyCab() As String()
        Return New String() {"IDOfertaComercial"}
    End Function

    Public Function PrimaryKeyConcepto() As String()
        Return New String() {"IDLineaOfertaComercial"}
    End Function

    Public Function PrimaryKeyDetalle() As String()
        Return New String() {"IDLineaOfertaDetalle"}
    End Function

    Public Function PrimaryKeyDocumento() As String()
        Return New String() {"IDOfertaComercialDoc"}
    End Function

    ''' <summary>
    ''' Builds the document from the pending changes in the package instead of a plain database
    ''' read.
    ''' </summary>
    Public Sub New(ByVal UpdtCtx As Cyrinex.Expertis.Engine.BE.UpdatePackage)
        '' Cargamos las entidades del documento a partir del paquete de actualización
        LoadEntityHeader(False, , UpdtCtx)
        ' Children must load after the header: without an UpdatePackage they are filtered by
        ' the header row's IDOfertaComercial, so that value has to exist first.
        LoadEntitiesChilds(False, UpdtCtx)
    End Sub

    Public Sub New(ByVal ParamArray PrimaryKey() As Object)
        '' Cargamos el documento a partir de su PrimaryKey de la cabecera
        LoadEntityHeader(False, , , PrimaryKey)
        ' Same order as above: the header is read by its key, then the lines, details and
        ' attachments are filtered by that header's IDOfertaComercial.
        LoadEntitiesChilds(False)
    End Sub

    Protected Overridable Sub LoadEntityHeader(ByVal AddNew As Boolean, Optional ByVal Cab As Cabecera = Nothing, Optional ByVal UpdtCtx As Cyrinex.Expertis.Engine.BE.UpdatePackage = Nothing, Optional ByVal PrimaryKey() As Object = Nothing)
        '' Cargamos la entidad
        Dim dt As DataTable

        '' Cargamos un registro nuevo, vacío de la Entidad
        If AddNew Then
            '' Creación del nuevo registro
            Dim b As BusinessHelper = BusinessHelper.CreateBusinessObject(EntidadCabecera)
            dt = b.AddNew
            ' One blank row is added so a new header starts with a row to edit.
            dt.Rows.Add(dt.NewRow)

            AddHeader(EntidadCabecera, dt)

        Else
            If UpdtCtx Is Nothing Then
                '' Lectura desde la base de datos
                Dim b As BusinessHelper = BusinessHelper.CreateBusinessObject(EntidadCabecera)
                ' PrimaryKey holds the constructor's ParamArray values, in the order given by
                ' PrimaryKeyCab.
                dt = b.SelOnPrimaryKey(PrimaryKey)

                AddHeader(Me.GetType.Name, dt)

            Else
                '' Obtenemos el objeto en el que fue instanciado este mismo objeto.
                AddHeader(Me.GetType.Name, UpdtCtx(EntidadCabecera()).First) '' El First es justamente eso, el que nos proporciona el objeto desde el que creamos este mismo objeto.

                '' Mezclamos este objeto con sus modificaciones que están en el UpdatePackage.
                Dim pPK() As String = PrimaryKeyCab()
                MergeData(UpdtCtx, EntidadCabecera(), pPK, pPK, True)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Each child is stored under its entity name, which is the key dtConcepto, dtDetalle and
    ''' dtDocumento read back.
    ''' </summary>
    Protected Overridable Sub LoadEntitiesChilds(ByVal AddNew As Boolean, Optional ByVal UpdtCtx As Cyrinex.Expertis.Engine.BE.UpdatePackage = Nothing)
        LoadEntityChild(AddNew, EntidadConcepto, UpdtCtx)
        LoadEntityChild(AddNew, EntidadDetalle, UpdtCtx)
        LoadEntityChild(AddNew, EntidadDocumento, UpdtCtx)

    End Sub

    Protected Overridable Sub LoadEntityChild(ByVal AddNew As Boolean, ByVal Entidad As String, Optional ByVal UpdtCtx As Cyrinex.Expertis.Engine.BE.UpdatePackage = Nothing)
        '' Carga las líneas de una Entidad
        '' Parámetros: Entidad -> Nombre de la entidad a cargar
        ''              AddNew -> Si se trata de un registro nuevo o no
        ''              UpdtCtx -> Si se pasa un UpdatePackage, las líneas se cargarán filtrando por esas líneas
        ''                         En otro caso, se cargarán de la base de datos
        Dim dt As DataTable, b As BusinessHelper = BusinessHelper.CreateBusinessObject(Entidad)

        If AddNew Then
            dt = b.AddNew

        ElseIf UpdtCtx Is Nothing Then
            Dim pk() As String = PrimaryKeyCab()
            'En el caso de las líneas lineas recuperamos por el PrimaryKey de la cabecera
            dt = b.Filter(New FilterItem(pk(0), HeaderRow(pk(0))), Nothing, Nothing)

        Else
            '' En este caso cargamos los registros modificados del UpdatePackage
            Dim pk() As String = PrimaryKeyCab()
            ' The header key names are passed for both key arguments of MergeData, as for the
            ' header merge.
            dt = MergeData(UpdtCtx, Entidad, pk, pk, True)

        End If

        Me.Add(Entidad, dt)

    End Sub
End Class
