' Loads purchase-request data as a document of related tables: one header, its request lines and
' the specifications of those lines. There are three entry points: a new document built from a
' SolCabCompra, one rebuilt from an update package, and one read by primary key. Each runs
' LoadEntityHeader first, because the child and grandchild loads read the header row and the line
' table it leaves behind. Loading order is header, then lines through LoadEntityChild, then
' specifications through LoadEntitiesGrandChilds. In new mode every table starts empty from AddNew
' instead of being read. Option Compare Text makes string comparisons in this file
' case-insensitive.
Option Compare Text

Public Class DocumentoSolicitud
    Inherits Business.General.Document
    Public Cabecera As Compra.SolCabCompra

    Public Function EntidadCabecera() As String
        Return GetType(SolicitudCompraCabecera).Name
    End Function

    Public Function EntidadLinea() As String
        Return GetType(SolicitudCompraLinea).Name
    End Function

    Public Function EntidadEspecificacion() As String
        Return GetType(SolicitudEspecificacion).Name
    End Function

    Public ReadOnly Property dtLinea() As DataTable
        Get
            Return Item(EntidadLinea)
        End Get
    End Property

    Public ReadOnly Property dtEspecificacion() As DataTable
        Get
            Return Item(EntidadEspecificacion)
        End Get
    End Property

    ''' <summary>
    ''' A single key column; the child load uses only its first element to filter lines by the
    ''' header's value.
    ''' </summary>
    Public Function PrimaryKeyCab() As String()
        Return _
            New String() _
                { _
                    "IdSolicitud" _
                }
    End Function

    ''' <summary>
    ''' The line key is also used as the column linking specifications to their lines.
    ''' </summary>
    Public Function PrimaryKeyLin() As String()
        Return _
            New String() _
                { _
                    "IdLineaSolicitud" _
                }
    End Function

    ''' <summary>
    ''' New mode needs Cab because LoadEntityHeader copies its FechaTopeResp into the header row.
    ''' </summary>
    Public Sub New(ByVal Cab As Compra.SolCabCompra, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)
        Me.LoadEntityHeader(True, Cab)
        Me.LoadEntitiesChilds(True)
    End Sub

    Public Sub New(ByVal UpdtCtx As Engine.BE.UpdatePackage)
        Me.LoadEntityHeader(False, , UpdtCtx)
        Me.LoadEntitiesChilds(False, UpdtCtx)
    End Sub

    Public Sub New(ByVal ParamArray PrimaryKey() As Object)
        Me.LoadEntityHeader(False, , , PrimaryKey)
        Me.LoadEntitiesChilds(False)
    End Sub

    Protected Overridable Sub LoadEntityHeader(ByVal AddNew As Boolean, Optional ByVal Cab As Compra.SolCabCompra = Nothing, Optional ByVal UpdtCtx As Engine.BE.UpdatePackage = Nothing, Optional ByVal PrimaryKey() As Object = Nothing)
        If AddNew Then
            ' A blank table from the header business object gets one new row, which becomes the
            ' header row for the fields set below.
            Dim bo As Engine.BE.BusinessHelper = Engine.BE.BusinessHelper.CreateBusinessObject(EntidadCabecera)
            Dim dt As DataTable = bo.AddNew
            Me.Cabecera = Cab
            dt.Rows.Add(dt.NewRow)
            AddHeader(EntidadCabecera, dt)

            ' Set after AddHeader, since HeaderRow refers to the row just added; the request date
            ' is always the current day.
            Me.HeaderRow("FechaSolicitud") = Today()
            Me.HeaderRow("FechaTopeResp") = Me.Cabecera.FechaTopeResp
        Else
            ' Without an update package the header is read by primary key; otherwise it is taken
            ' from the package and merged by IdSolicitud.
            If UpdtCtx Is Nothing Then
                Dim bo As Engine.BE.BusinessHelper = Engine.BE.BusinessHelper.CreateBusinessObject(EntidadCabecera)
                Dim dt As DataTable = bo.SelOnPrimaryKey(PrimaryKey)
                AddHeader(Me.GetType().Name, dt)
            Else
                AddHeader(Me.GetType().Name, UpdtCtx.Item(EntidadCabecera).First)
                Dim PK() As String = Me.PrimaryKeyCab
                Me.MergeData(UpdtCtx, EntidadCabecera, PK, PK, False)
            End If
        End If
    End Sub

    Protected Overridable Sub LoadEntitiesChilds(ByVal AddNew As Boolean, Optional ByVal UpdtCtx As Engine.BE.UpdatePackage = Nothing)
        ' Only the line entity is a direct child; specifications are loaded from inside
        ' LoadEntityChild once the lines exist.
        Me.LoadEntityChild(AddNew, EntidadLinea, UpdtCtx)
    End Sub

    Protected Overridable Sub LoadEntityChild(ByVal AddNew As Boolean, ByVal Entidad As String, Optional ByVal UpdtCtx As Engine.BE.UpdatePackage = Nothing)
        Dim bo As Engine.BE.BusinessHelper = Engine.BE.BusinessHelper.CreateBusinessObject(Entidad)
        Dim dt As DataTable

        If AddNew Then
            dt = bo.AddNew
        Else
            If UpdtCtx Is Nothing Then
                Dim PK() As String = Me.PrimaryKeyCab
                ' Reads the lines whose IdSolicitud equals the value in the loaded header row.
                dt = bo.Filter(New Engine.FilterItem(PK(0), HeaderRow(PK(0))), Nothing, Nothing)
            Else
                Dim PK() As String = Me.PrimaryKeyCab
                dt = Me.MergeData(UpdtCtx, Entidad, PK, PK, True)
            End If
        End If

        ' Stored under the business object's type name, which the dtLinea property then looks up
        ' through EntidadLinea.
        Me.Add(bo.GetType().Name, dt)

        ' Runs after the lines are added, because the grandchild filter is built from the line ids
        ' in dtLinea.
        Me.LoadEntitiesGrandChilds(AddNew)
    End Sub

    Protected Overridable Sub LoadEntitiesGrandChilds(ByVal AddNew As Boolean)
        Dim PK() As String = Me.PrimaryKeyLin
        ' With no lines this declares a bound of -1, giving an empty array.
        Dim InLista(dtLinea.Rows.Count - 1) As Object
        For i As Integer = 0 To dtLinea.Rows.Count - 1
            InLista(i) = dtLinea.Rows(i).Item(PK(0))
        Next
        ' An empty list becomes {0}, so the filter always has a value; with no lines it asks for
        ' IdLineaSolicitud = 0.
        If InLista.Length = 0 Then InLista = New Object() {0}
        Dim f As New Engine.Filter
        f.Add(New Engine.InListFilterItem(PK(0), InLista, Engine.FilterType.String))
        Me.LoadEntityGrandChild(EntidadEspecificacion, f, AddNew)
    End Sub

    Protected Overridable Sub LoadEntityGrandChild(ByVal EntityName As String, ByVal f As Engine.Filter, ByVal AddNew As Boolean)
        Dim bo As Engine.BE.BusinessHelper = Engine.BE.BusinessHelper.CreateBusinessObject(EntityName)
        Dim dt As DataTable
        ' In new mode the filter is ignored and an empty specification table is used.
        If AddNew Then
            dt = bo.AddNew
        Else
            dt = bo.Filter(f, Nothing, Nothing)
        End If

        Me.Add(bo.GetType().Name, dt)
    End Sub
End Class
