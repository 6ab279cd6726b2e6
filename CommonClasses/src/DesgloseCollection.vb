''' <summary>
''' The breakdowns a stock dialog keeps, one per document line. A line is named by one or more ids
''' (the ids ShowDialog was given: the line, and for some screens the article and warehouse); ids
''' that read the same as text name the same line, so an Integer line id and its text are one key.
''' Removals can be staged (BeginDelete) while a grid asks whether its rows may go, and then applied
''' (CommitDelete) or dropped (AbortDelete).
''' </summary>
Public Class DesgloseCollection(Of T As DesgloseBase)

    Private ReadOnly mItems As New Dictionary(Of String, T)(StringComparer.OrdinalIgnoreCase)
    Private mBorrando As Boolean
    Private ReadOnly mPendientes As New List(Of String)

    ''' <summary>The key of a line: its ids as text, joined by "|" (an array among the ids counts as its elements).</summary>
    Friend Shared Function Clave(ByVal ids() As Object) As String
        Dim partes As New List(Of String)
        If ids IsNot Nothing Then
            For Each id As Object In ids
                If TypeOf id Is Array AndAlso Not TypeOf id Is String Then
                    For Each parte As Object In DirectCast(id, Array)
                        partes.Add(Texto(parte))
                    Next
                Else
                    partes.Add(Texto(id))
                End If
            Next
        End If
        Return String.Join("|", partes.ToArray())
    End Function

    Private Shared Function Texto(ByVal valor As Object) As String
        If valor Is Nothing OrElse IsDBNull(valor) Then Return String.Empty
        Return CStr(valor)
    End Function

    ''' <summary>The breakdown of the line, Nothing when the line has none.</summary>
    Default Public ReadOnly Property Item(ByVal id As Object, ByVal ParamArray masIds() As Object) As T
        Get
            Return Buscar(Unir(id, masIds))
        End Get
    End Property

    Private Function Buscar(ByVal ids() As Object) As T
        Dim desglose As T = Nothing
        If mItems.TryGetValue(Clave(ids), desglose) Then Return desglose
        Return Nothing
    End Function

    Private Shared Function Unir(ByVal id As Object, ByVal masIds() As Object) As Object()
        Dim ids As New List(Of Object)
        ids.Add(id)
        If masIds IsNot Nothing Then ids.AddRange(masIds)
        Return ids.ToArray()
    End Function

    ''' <summary>Keeps the breakdown for the line, replacing the one it had.</summary>
    Public Sub Add(ByVal desglose As T, ByVal ParamArray ids() As Object)
        mItems(Clave(ids)) = desglose
    End Sub

    ''' <summary>Drops the breakdown of the line (staged while a BeginDelete is open). A line without one is ignored.</summary>
    Public Sub RemoveAt(ByVal ParamArray ids() As Object)
        Dim key As String = Clave(ids)
        If mBorrando Then
            If Not mPendientes.Contains(key) Then mPendientes.Add(key)
        Else
            mItems.Remove(key)
        End If
    End Sub

    Public Sub Clear()
        mItems.Clear()
        mPendientes.Clear()
        mBorrando = False
    End Sub

    Public ReadOnly Property Count() As Integer
        Get
            Return mItems.Count
        End Get
    End Property

    ''' <summary>From here on RemoveAt only stages the lines to drop.</summary>
    Public Sub BeginDelete()
        mBorrando = True
    End Sub

    ''' <summary>Drops the lines staged since BeginDelete.</summary>
    Public Sub CommitDelete()
        For Each key As String In mPendientes
            mItems.Remove(key)
        Next
        mPendientes.Clear()
        mBorrando = False
    End Sub

    ''' <summary>Forgets the lines staged since BeginDelete; every breakdown stays.</summary>
    Public Sub AbortDelete()
        mPendientes.Clear()
        mBorrando = False
    End Sub

    ''' <summary>The stock movements of the line's breakdown, Nothing when the line has none.</summary>
    Public Function GetStockData(ByVal ParamArray ids() As Object) As Business.Negocio.StockData()
        Dim desglose As T = Buscar(ids)
        If desglose Is Nothing Then Return Nothing
        Return desglose.StockData
    End Function

    ''' <summary>
    ''' The rows of the line's breakdown that take part in the movement (lots with a quantity,
    ''' serials picked), Nothing when the line has none.
    ''' </summary>
    Public Function GetDataTable(ByVal ParamArray ids() As Object) As DataTable
        Dim desglose As T = Buscar(ids)
        If desglose Is Nothing Then Return Nothing
        Return desglose.TablaDesglose()
    End Function

End Class

''' <summary>The lot breakdowns of LoteStockableUserDialog, one per document line.</summary>
Public Class LoteCollection
    Inherits DesgloseCollection(Of Lote)
End Class

''' <summary>The serial-number breakdowns of NSerieStockableUserDialog, one per document line.</summary>
Public Class NSerieCollection
    Inherits DesgloseCollection(Of NSerie)

    ''' <summary>The serials picked for the line, as they were picked; Nothing when the line has none.</summary>
    Public Function SeriesSeleccionadasFormatoDataTable(ByVal ParamArray ids() As Object) As DataTable
        Return Me.GetDataTable(ids)
    End Function

    ''' <summary>
    ''' The serials picked for the line as serials the movement takes out of stock: no longer
    ''' available (Disponible False) and written off (Baja True). Nothing when the line has none.
    ''' </summary>
    Public Function SeriesDeBajaFormatoDataTable(ByVal ParamArray ids() As Object) As DataTable
        Dim tabla As DataTable = Me.GetDataTable(ids)
        If tabla Is Nothing Then Return Nothing
        For Each fila As DataRow In tabla.Rows
            If tabla.Columns.Contains("Disponible") Then fila("Disponible") = False
            If tabla.Columns.Contains("Baja") Then fila("Baja") = True
        Next
        Return tabla
    End Function

End Class
