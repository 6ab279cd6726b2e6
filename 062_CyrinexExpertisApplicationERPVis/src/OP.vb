' An operation in a schedule chain. Each OP holds one or more MyItems, linked in order through
' SetNext. OPs form a doubly linked list through the NextOp and PreviousOp setters, which also
' link the last item of one OP to the first item of the next. StartDate and EndDate span all
' items. The shared helpers convert a time in a unit to seconds and add a period to a date.
Imports Cyrinex.Expertis.Business

Public Class OP
    Private mNextOp As OP
    Private mPreviousOP As OP
    ''' <summary>
    ''' Starts empty. Each constructor resizes it to one slot and Add grows it by one, so index 0 is
    ''' the first item and Length - 1 is the last.
    ''' </summary>
    Public MyItems(-1) As MyItem
    Private Const cintSegundosDia As Integer = 86400

    ''' <summary>
    ''' The item type depends on the row's columns. An order line runs up to its delivery date, as
    ''' frmVisor places it. Without IdOrden or IDLineaPedido, the only slot stays Nothing.
    ''' </summary>
    Public Sub New(ByVal rwOP As DataRow)
        ReDim MyItems(0)
        If rwOP.Table.Columns.Contains("IdOrden") Then
            MyItems(MyItems.Length - 1) = New OPItem(rwOP)
        ElseIf rwOP.Table.Columns.Contains("IDLineaPedido") Then
            MyItems(MyItems.Length - 1) = New PedidoOpItem(Date.MinValue, CDate(rwOP(PedidoOpItem.colFechaEntrega)), rwOP)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the one-argument constructor, this one turns any row lacking IdOrden into a
    ''' PedidoOpItem with the given dates.
    ''' </summary>
    Public Sub New(ByVal StartDate As Date, ByVal EndDate As Date, ByVal rwOP As DataRow)
        ReDim MyItems(0)
        If rwOP.Table.Columns.Contains("IdOrden") Then
            MyItems(MyItems.Length - 1) = New OPItem(StartDate, EndDate, rwOP)
        Else
            MyItems(MyItems.Length - 1) = New PedidoOpItem(StartDate, EndDate, rwOP)
        End If
    End Sub


    Public Sub New(ByVal StartDate As Date, ByVal EndDate As Date, ByVal Text As String)
        ReDim MyItems(0)
        MyItems(MyItems.Length - 1) = New PedidoOpItem(StartDate, EndDate, Text)
    End Sub

    ''' <summary>
    ''' Passes the new item to the current last item's SetNext, then appends it, so the chain
    ''' follows insertion order.
    ''' </summary>
    Public Sub Add(ByVal objMyItem As MyItem)
        MyItems(MyItems.Length - 1).SetNext(objMyItem)
        ReDim Preserve MyItems(MyItems.Length)
        MyItems(MyItems.Length - 1) = objMyItem
    End Sub

    ''' <summary>
    ''' CInt rounds to the nearest second; for example, 1.5 hours gives 5400. A result outside
    ''' Integer range, such as 1,000,000 days, returns Integer.MaxValue instead of throwing. Other
    ''' exceptions, and units not listed, fall through and return 0.
    ''' </summary>
    Public Shared Function ConvertASegundos(ByVal dblTime As Double, ByVal UDMedida As BusinessEnum.enumorTiempo) As Integer
        Select Case UDMedida
            Case BusinessEnum.enumorTiempo.Segundos
                Try
                    Return CInt(dblTime)
                Catch ex As Exception
                    If TypeOf ex Is OverflowException Then Return Integer.MaxValue
                End Try
            Case BusinessEnum.enumorTiempo.Minutos
                Try
                    Return CInt(dblTime * 60)
                Catch ex As Exception
                    If TypeOf ex Is OverflowException Then Return Integer.MaxValue
                End Try
            Case BusinessEnum.enumorTiempo.Horas
                Try
                    Return CInt(dblTime * 3600)
                Catch ex As Exception
                    If TypeOf ex Is OverflowException Then Return Integer.MaxValue
                End Try
            Case BusinessEnum.enumorTiempo.Dias
                Try
                    Return CInt(dblTime * cintSegundosDia)
                Catch ex As Exception
                    If TypeOf ex Is OverflowException Then Return Integer.MaxValue
                End Try
        End Select
    End Function
    ''' <summary>
    ''' A unit not listed returns the default Date, not dtmFecha.
    ''' </summary>
    Public Shared Function SumarPeriodo(ByVal dtmFecha As Date, ByVal dblPeriodo As Double, ByVal lngTipoPeriodo As BusinessEnum.enumorTiempo) As Date
        Select Case lngTipoPeriodo
            Case BusinessEnum.enumorTiempo.Dias : Return dtmFecha.AddDays(dblPeriodo)
            Case BusinessEnum.enumorTiempo.Horas : Return dtmFecha.AddHours(dblPeriodo)
            Case BusinessEnum.enumorTiempo.Minutos : Return dtmFecha.AddMinutes(dblPeriodo)
            Case BusinessEnum.enumorTiempo.Segundos : Return dtmFecha.AddSeconds(dblPeriodo)
        End Select
    End Function

    Public Property NextOp() As OP
        Get
            Return mNextOp
        End Get
        Set(ByVal Value As OP)
            mNextOp = Value
            Value.mPreviousOP = Me
            MyItems(MyItems.Length - 1).SetNext(Value.MyItems(0))
        End Set
    End Property

    Public Property PreviousOp() As OP
        Get
            Return mPreviousOP
        End Get
        Set(ByVal Value As OP)
            ' Mirror of NextOp: Value's last item is linked to this OP's first item.
            mPreviousOP = Value
            Value.mNextOp = Me
            Value.MyItems(Value.MyItems.Length - 1).SetNext(MyItems(0))
        End Set
    End Property

    Public ReadOnly Property StartDate() As Date
        Get
            ' Takes the earliest start over all items, which need not be item 0.
            Dim dtmStartDate As Date = CType(MyItems(0), TimeLine.Lapse).StartDate
            For I As Integer = 1 To MyItems.Length - 1
                If CType(MyItems(I), TimeLine.Lapse).StartDate < dtmStartDate Then
                    dtmStartDate = CType(MyItems(I), TimeLine.Lapse).StartDate
                End If
            Next
            Return dtmStartDate
        End Get
    End Property
    Public ReadOnly Property EndDate() As Date
        Get
            Dim dtmEndDate As Date = CType(MyItems(0), TimeLine.Lapse).EndDate
            For I As Integer = 1 To MyItems.Length - 1
                If CType(MyItems(I), TimeLine.Lapse).EndDate > dtmEndDate Then
                    dtmEndDate = CType(MyItems(I), TimeLine.Lapse).EndDate
                End If
            Next
            Return dtmEndDate
        End Get
    End Property

End Class
