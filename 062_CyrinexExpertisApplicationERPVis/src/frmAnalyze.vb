' Analyzes arrays of O_F and Pedido and shows the results in two grids in a modal dialog.
' OpenAnalyze loads each article's StockFisico into htArticulos, builds the two DataTables, and
' fills the O_F table and its two labels. It then sorts both arrays in place with MyOFComparer and
' matches each Pedido against stock plus that article's O_F quantities. The matching depends on
' that sort, because the per-article filters keep array order. Option Compare Text makes the
' string = comparisons in GetPedidos and GetOFs case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Business.Visor
Imports Cyrinex.Expertis.Engine.UI

Public Class frmAnalyze

    ''' <summary>
    ''' Holds one row per O_F whose FechaFin precedes FechaFinProg and is bound to grdOFs; dtPedidos
    ''' below is bound to grdPeriodos.
    ''' </summary>
    Dim dtOfs As DataTable
    Dim dtPedidos As DataTable
    Dim htArticulos As Hashtable 'Usada para calcular artículos por analizar
    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    ''' <summary>
    ''' The caller's arrays are reordered by the sorts, and this call blocks until the dialog
    ''' closes.
    ''' </summary>
    Public Sub OpenAnalyze(ByVal arrOfs() As O_F, ByVal arrPedidos() As Pedido)

        Dim dtArt As DataTable
        dtArt = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Cyrinex.Expertis.Business.Visor.Visor.GetAllArticulos, Nothing)
        htArticulos = New Hashtable
        Dim drArt As DataRow
        For Each drArt In dtArt.Rows
            ' Hashtable.Add throws on a repeated key, so each IdArticulo must appear once in the
            ' returned table.
            htArticulos.Add(drArt("IdArticulo"), drArt("StockFisico"))
        Next

        Me.InitializatedtOfs()
        Me.InitializatedtPedidos()
        Me.CalculateRetrasoOfs(arrOfs)
        ' Sorting must precede CalculateRetrasoPedidos, since O_F quantities are consumed in array
        ' order.
        Array.Sort(arrOfs, New MyOFComparer)
        Array.Sort(arrPedidos, New MyOFComparer)
        Me.CalculateRetrasoPedidos(arrOfs, arrPedidos)
        Me.ShowDialog()

    End Sub

    Private Sub CalculateRetrasoOfs(ByVal arrOfs() As O_F)

        Dim ToDays, SumDays As Double
        Dim nOF As Integer = 0

        For Each oOF As O_F In arrOfs
            ' The gap is kept in fractional days, for example 1.5 for thirty-six hours.
            If oOF.FechaFin < oOF.FechaFinProg Then
                nOF = nOF + 1
                Dim Span As TimeSpan = oOF.FechaFinProg.Subtract(oOF.FechaFin)
                ToDays = Span.TotalDays
                Me.AddNewRowdtOfs(CStr(oOF.FirstOP.MyItems(0).mRw(OPItem.colNOrden)), ToDays)
                SumDays = SumDays + ToDays
            End If
        Next

        ' Both labels are appended to their existing text. With 4 O_F, one of them 3 days apart,
        ' this shows "25.00 %" and the next line shows "3 días"; empty input shows 0.
        lblPorcentage.Text &= " " & Format(If(arrOfs.Length > 0, 100 * (nOF / arrOfs.Length), 0.0), "f") & " %"
        lblDias.Text &= " " & If(nOF > 0, SumDays / nOF, 0).ToString("#0") & " días"

        grdOFs.DataSource = dtOfs

    End Sub

    Private Sub AddNewRowdtOfs(ByVal NOrden As String, ByVal Days As Double)
        Dim row As DataRow = dtOfs.NewRow
        row("NOrden") = NOrden
        row("Retraso") = Days
        dtOfs.Rows.Add(row)
    End Sub

    Private Sub InitializatedtOfs()
        dtOfs = New DataTable
        dtOfs.Columns.Add("NOrden", GetType(String))
        dtOfs.Columns.Add("Retraso", GetType(Double))
    End Sub

    Private Sub AddNewRowdtPedidos(ByVal oPedido As Pedido, ByVal oOF As O_F, ByVal qCantidad As Integer)
        Dim row As DataRow = dtPedidos.NewRow
        row("IdPedido") = oPedido.FirstOP.MyItems(0).mRw(PedidoOpItem.colIdPedido)
        row("NPedido") = oPedido.FirstOP.MyItems(0).mRw(PedidoOpItem.colNPedido)
        row("IdLineaPedido") = oPedido.IDLineaPedido
        row("FechaEntrega") = oPedido.FechaFinProg
        row("IdArticulo") = oPedido.IdArticulo
        If oOF Is Nothing Then
            row("NOrden") = DBNull.Value
            row("FechaFinOf") = DBNull.Value
            row("Retraso") = DBNull.Value
        Else
            row("NOrden") = oOF.FirstOP.MyItems(0).mRw(OPItem.colNOrden)
            row("FechaFinOf") = oOF.FechaFinProg
            ' CInt rounds to the nearest whole day, so 2.6 becomes 3, and any O_F ending before
            ' the delivery date gives 0.
            Dim nVal As Integer = CInt(oOF.FechaFinProg.Subtract(oPedido.FechaFinProg).TotalDays)
            If nVal > 0 Then
                row("Retraso") = nVal
            Else
                row("Retraso") = 0
            End If
        End If
        row("Cantidad") = qCantidad
        row("QPedido") = oPedido.FirstOP.MyItems(0).mRw(MyItem.colQFabricar)
        dtPedidos.Rows.Add(row)
    End Sub

    ''' <summary>
    ''' Per article, a running quantity starts at stock and each Pedido in turn draws O_F quantities
    ''' until covered; the row records the O_F that covered it and what is left.
    ''' </summary>
    Private Sub CalculateRetrasoPedidos(ByVal arrOfs() As O_F, ByVal arrPedidos() As Pedido)

        Dim arrArt() As String = GetArticulos(arrPedidos)
        For Each article As String In arrArt
            Dim arrPed() As Pedido = GetPedidos(article, arrPedidos)
            Dim arrOF() As O_F = GetOFs(article, arrOfs)
            ' Shared by all Pedido of one article, so each O_F is drawn at most once; -1 means
            ' none drawn yet.
            Dim nOF As Integer = -1
            Dim QCantidad As Double = 0
            If htArticulos.Contains(article) Then
                QCantidad = CDbl(htArticulos(article))
            End If
            For Each oPedido As Pedido In arrPed
                ' Coverage needs strictly more than the demand: stock 5 against demand 10 draws
                ' O_F 0 of 8, giving 13, leaving 3.
                If Not (QCantidad > oPedido.QFabricar) Then
                    ' VB assigns nOF even if the body never runs; when all O_F are used up nOF
                    ' ends past the last index, so no O_F is shown.
                    For nOF = nOF + 1 To arrOF.Length - 1
                        QCantidad = QCantidad + arrOF(nOF).QFabricar
                        If QCantidad > oPedido.QFabricar Then Exit For
                    Next
                End If
                ' The leftover carries to the next Pedido and can go negative when O_F run out.
                QCantidad = QCantidad - oPedido.QFabricar
                Dim oOF As O_F
                oOF = Nothing
                ' If the carried quantity alone covered the Pedido, nOF still points at the
                ' previously drawn O_F, or at none when it is -1.
                If nOF >= 0 AndAlso nOF < arrOF.Length Then
                    oOF = arrOF(nOF)
                End If
                Me.AddNewRowdtPedidos(oPedido, oOF, CInt(QCantidad))
            Next
        Next

        grdPeriodos.DataSource = dtPedidos

    End Sub

    ''' <summary>
    ''' Returns distinct ids in Hashtable key order, which is unspecified; output rows are grouped
    ''' by article in that order.
    ''' </summary>
    Private Function GetArticulos(ByVal arrPedidos() As Pedido) As String()
        Dim ht As New Hashtable
        For nPed As Integer = 0 To arrPedidos.Length - 1
            If Not ht.Contains(arrPedidos(nPed).IdArticulo) Then
                ht.Add(arrPedidos(nPed).IdArticulo, Nothing)
            End If
        Next
        Dim arr(ht.Keys.Count - 1) As String
        ht.Keys.CopyTo(arr, 0)
        Return arr
    End Function

    ''' <summary>
    ''' Keeps the input order of matches and returns an empty array when none match.
    ''' </summary>
    Private Function GetPedidos(ByVal IDArticulo As String, ByVal arrPedidos() As Pedido) As Pedido()
        Dim arrP(-1) As Pedido
        For nPed As Integer = 0 To arrPedidos.Length - 1
            If arrPedidos(nPed).IdArticulo = IDArticulo Then
                ReDim Preserve arrP(arrP.Length)
                arrP(arrP.Length - 1) = arrPedidos(nPed)
            End If
        Next
        Return arrP
    End Function

    Private Function GetOFs(ByVal IDArticulo As String, ByVal arrOFs() As O_F) As O_F()
        Dim arrOF(-1) As O_F
        For nOF As Integer = 0 To arrOFs.Length - 1
            If arrOFs(nOF).IdArticulo = IDArticulo Then
                ReDim Preserve arrOF(arrOF.Length)
                arrOF(arrOF.Length - 1) = arrOFs(nOF)
            End If
        Next
        Return arrOF
    End Function

    Private Sub InitializatedtPedidos()
        dtPedidos = New DataTable
        dtPedidos.Columns.Add("IdPedido", GetType(Int32))
        dtPedidos.Columns.Add("NPedido", GetType(String))
        dtPedidos.Columns.Add("IdLineaPedido", GetType(Int32))
        dtPedidos.Columns.Add("FechaEntrega", GetType(DateTime))
        dtPedidos.Columns.Add("IdArticulo", GetType(String))
        dtPedidos.Columns.Add("NOrden", GetType(String))
        dtPedidos.Columns.Add("FechaFinOf", GetType(DateTime))
        dtPedidos.Columns.Add("Retraso", GetType(Double))
        dtPedidos.Columns.Add("Cantidad", GetType(Int32))
        dtPedidos.Columns.Add("QPedido", GetType(Int32))
    End Sub

End Class
