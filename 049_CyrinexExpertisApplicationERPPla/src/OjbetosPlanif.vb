' Builds schedule entries for project tasks and jobs and chains them into ordered groups. Each
' item class fills its base either from explicit values or from a data row view, and the row form
' also composes a multi-line label and the hours still to assign. Each group class keeps its items
' in an array that grows by one slot per AddItem. That method links the previous last item to the
' new one through SetNext and points the new item back at its group through MyTP. The NextTP and
' PreviousTP setters link two groups both ways and join the last item of the earlier group to the
' first item of the later one.
Option Compare Text

Public Class ItemTareaPlanif
    Inherits ItemPlanif

    ''' <summary>
    ''' Back-reference to the owning group, set by AddItem; it stays Nothing until the item is added
    ''' to a group.
    ''' </summary>
    Public MyTP As TareaPlanif
    ''' <summary>
    ''' Set to True only by the row constructor, when the operator ID read from the row has nonzero
    ''' length; otherwise it keeps its default False.
    ''' </summary>
    Public OficioConOperario As Boolean
    Public Sub New( _
            ByVal IDOperarioPlan As Integer, _
            ByVal IDTarea As Integer, _
            ByVal IDOperario As String, _
            ByVal FechaInicio As Date, _
            ByVal FechaFin As Date, _
            ByVal HoraInicio As Date, _
            ByVal Texto As String, _
            ByVal IDOficio As String, _
            ByVal HorasAsignadas As Double)
        MyBase.New( _
            IDOperarioPlan, _
            IDTarea, _
            IDOperario, _
            FechaInicio, _
            FechaFin, _
            HoraInicio, _
            Texto, _
            IDOficio, _
            HorasAsignadas, _
            ItemPlanif.TipoPlanif.Tarea)

    End Sub

    ''' <summary>
    ''' The row must carry IDTarea, IDOperario, FechaInicio, FechaFin, IDOficio, NObra, DescObra,
    ''' CodTrabajo, DescTrabajo, NTarea, DescTarea, DescOficio, IDObra and IDTrabajo.
    ''' </summary>
    Public Sub New(ByVal dr As DataRowView, ByVal HorasDisponibles As Double)
        MyBase.New( _
                CInt(dr.Item("IDTarea")), _
                CStr(dr.Item("IDOperario") & String.Empty), _
                CDate(dr.Item("FechaInicio")), _
                CDate(dr.Item("FechaFin")), _
                CStr(dr.Item("IDOficio")), _
                ItemPlanif.TipoPlanif.Tarea)

        ' The label has one line each for project, job, task and trade, each a code or number
        ' followed by its description.
        Dim strTexto As String
        strTexto = "Proyecto: " & dr.Item("NObra") & " - " & dr.Item("DescObra") & vbCrLf
        strTexto = strTexto & "Trabajo: " & dr.Item("CodTrabajo") & " - " & dr.Item("DescTrabajo") & vbCrLf
        strTexto = strTexto & "Tarea: " & dr.Item("NTarea") & " - " & dr.Item("DescTarea") & vbCrLf
        strTexto = strTexto & "Oficio: " & dr.Item("DescOficio")
        Me.Texto = strTexto
        ' HorasRestantes is read and converted only when HorasDisponibles is zero, and a DBNull
        ' there throws in that case.
        If HorasDisponibles = 0 Then
            Me.HorasAsignar = Cyrinex.Expertis.Engine.Global.xRound(CDbl(dr.Item("HorasRestantes")), 2)
        Else
            ' A nonzero HorasDisponibles is used as is, even when it exceeds the row's remaining
            ' hours.
            Me.HorasAsignar = HorasDisponibles
        End If
        Me.IDObra = dr.Item("IDObra")
        Me.IDTrabajo = dr.Item("IDTrabajo")

        If Cyrinex.Expertis.Engine.Global.Length(Me.IDOperario) > 0 Then
            Me.OficioConOperario = True
        End If
    End Sub
End Class

''' <summary>
''' Ordered group of task items. Both constructors add one item and the array only grows, so TPItems
''' always holds at least one entry, which the link setters rely on when they read the first and
''' last items.
''' </summary>
Public Class TareaPlanif

    Private mNextTP As TareaPlanif
    Private mPreviousTP As TareaPlanif
    ''' <summary>
    ''' Starts as a zero-length array (upper bound -1) rather than Nothing, so AddItem can test
    ''' Length directly.
    ''' </summary>
    Public TPItems() As ItemTareaPlanif = New ItemTareaPlanif(-1) {}

#Region " Constructores "

    Public Sub New(ByVal IDOperarioPlan As Integer, _
                   ByVal IDTarea As Integer, _
                   ByVal IDOperario As String, _
                   ByVal FechaInicio As Date, _
                   ByVal FechaFin As Date, _
                   ByVal HoraInicio As Date, _
                   ByVal Texto As String, _
                   ByVal IDOficio As String, _
                   ByVal HorasAsignadas As Double)
        MyBase.New()
        Me.AddItem(New ItemTareaPlanif(IDOperarioPlan, IDTarea, IDOperario, FechaInicio, FechaFin, HoraInicio, Texto, IDOficio, HorasAsignadas))
    End Sub

    Public Sub New(ByVal dr As DataRowView, ByVal HorasDisponibles As Double)
        MyBase.New()
        Me.AddItem(New ItemTareaPlanif(dr, HorasDisponibles))
    End Sub

#End Region

#Region " Métodos públicos "

    ''' <summary>
    ''' Example: with two items, the item at index 1 gets SetNext to the new item, ReDim Preserve to
    ''' upper bound 2 adds a third slot, and the new item lands at index 2 with MyTP set to this
    ''' group. On an empty array no SetNext call is made.
    ''' </summary>
    Public Sub AddItem(ByVal objTPItems As ItemTareaPlanif)
        If TPItems.Length > 0 Then
            TPItems(TPItems.Length - 1).SetNext(objTPItems)
            ReDim Preserve TPItems(TPItems.Length)
        Else
            ReDim TPItems(0)
        End If
        TPItems(TPItems.Length - 1) = objTPItems
        TPItems(TPItems.Length - 1).MyTP = Me
    End Sub

#End Region

#Region " Propiedades "

    ''' <summary>
    ''' Value must not be Nothing, since the setter writes its field and reads its first item.
    ''' Writing Value's private field instead of its PreviousTP property sets the reverse link
    ''' without running the other setter, so SetNext is called once. A previous neighbour's link is
    ''' not cleared.
    ''' </summary>
    Public Property NextTP() As TareaPlanif
        Get
            Return Me.mNextTP
        End Get
        Set(ByVal Value As TareaPlanif)
            Me.mNextTP = Value
            Value.mPreviousTP = Me

            Me.TPItems(Me.TPItems.Length - 1).SetNext(Value.TPItems(0))
        End Set
    End Property

    Public Property PreviousTP() As TareaPlanif
        Get
            Return Me.mPreviousTP
        End Get
        Set(ByVal Value As TareaPlanif)
            Me.mPreviousTP = Value
            Value.mNextTP = Me
            ' Here Value is the earlier group, so its last item is joined to this group's first
            ' item.
            Value.TPItems(Value.TPItems.Length - 1).SetNext(Me.TPItems(0))
        End Set
    End Property

#End Region

End Class

''' <summary>
''' Job counterpart of the task item, with the type set to Trabajo and the ID taken from
''' IDTrabajoOpe.
''' </summary>
Public Class ItemTrabajoPlanif
    Inherits ItemPlanif

    Public OficioConOperario As Boolean
    Public MyTP As TrabajoPlanif

    Public Sub New( _
            ByVal IDOperarioPlan As Integer, _
            ByVal IDTrabajoOpe As Integer, _
            ByVal IDOperario As String, _
            ByVal FechaInicio As Date, _
            ByVal FechaFin As Date, _
            ByVal HoraInicio As Date, _
            ByVal Texto As String, _
            ByVal IDOficio As String, _
            ByVal HorasAsignadas As Double)
        MyBase.New( _
            IDOperarioPlan, _
            IDTrabajoOpe, _
            IDOperario, _
            FechaInicio, _
            FechaFin, _
            HoraInicio, _
            Texto, _
            IDOficio, _
            HorasAsignadas, _
            ItemPlanif.TipoPlanif.Trabajo)
    End Sub

    ''' <summary>
    ''' Same steps as the task row constructor, except that the ID comes from IDTrabajoOpe and the
    ''' label has no task line; HorasRestantes is likewise read only when HorasDisponibles is zero.
    ''' </summary>
    Public Sub New(ByVal dr As DataRowView, ByVal HorasDisponibles As Double)
        MyBase.New( _
            CInt(dr.Item("IDTrabajoOpe")), _
            CStr(dr.Item("IDOperario") & String.Empty), _
            CDate(dr.Item("FechaInicio")), _
            CDate(dr.Item("FechaFin")), _
            CStr(dr.Item("IDOficio")), _
            ItemPlanif.TipoPlanif.Trabajo)

        Dim strTexto As String
        strTexto = "Proyecto: " & dr.Item("NObra") & " - " & dr.Item("DescObra") & vbCrLf
        strTexto = strTexto & "Trabajo: " & dr.Item("CodTrabajo") & " - " & dr.Item("DescTrabajo") & vbCrLf
        strTexto = strTexto & "Oficio: " & dr.Item("DescOficio")
        Me.Texto = strTexto
        If HorasDisponibles = 0 Then
            Me.HorasAsignar = Cyrinex.Expertis.Engine.Global.xRound(CDbl(dr.Item("HorasRestantes")), 2)
        Else
            Me.HorasAsignar = HorasDisponibles
        End If
        Me.IDObra = dr.Item("IDObra")
        Me.IDTrabajo = dr.Item("IDTrabajo")

        If Cyrinex.Expertis.Engine.Global.Length(Me.IDOperario) > 0 Then
            Me.OficioConOperario = True
        End If
    End Sub

End Class

''' <summary>
''' Job counterpart of TareaPlanif, with the same growth and linking rules applied to
''' ItemTrabajoPlanif.
''' </summary>
Public Class TrabajoPlanif

    Private mNextTP As TrabajoPlanif
    Private mPreviousTP As TrabajoPlanif
    Public TPItems() As ItemTrabajoPlanif = New ItemTrabajoPlanif(-1) {}

#Region " Constructores "

    Public Sub New(ByVal IDOperarioPlan As Integer, _
                   ByVal IDTrabajoOpe As Integer, _
                   ByVal IDOperario As String, _
                   ByVal FechaInicio As Date, _
                   ByVal FechaFin As Date, _
                   ByVal HoraInicio As Date, _
                   ByVal Texto As String, _
                   ByVal IDOficio As String, _
                   ByVal HorasAsignadas As Double)
        MyBase.New()
        Me.AddItem(New ItemTrabajoPlanif(IDOperarioPlan, IDTrabajoOpe, IDOperario, FechaInicio, FechaFin, HoraInicio, Texto, IDOficio, HorasAsignadas))
    End Sub

    Public Sub New(ByVal dr As DataRowView, ByVal HorasDisponibles As Double)
        MyBase.New()
        Me.AddItem(New ItemTrabajoPlanif(dr, HorasDisponibles))
    End Sub

#End Region

#Region " Métodos públicos "

    Public Sub AddItem(ByVal objTPItems As ItemTrabajoPlanif)
        If TPItems.Length > 0 Then
            TPItems(TPItems.Length - 1).SetNext(objTPItems)
            ReDim Preserve TPItems(TPItems.Length)
        Else
            ReDim TPItems(0)
        End If
        TPItems(TPItems.Length - 1) = objTPItems
        TPItems(TPItems.Length - 1).MyTP = Me
    End Sub

#End Region

#Region " Propiedades "

    Public Property NextTP() As TrabajoPlanif
        Get
            Return Me.mNextTP
        End Get
        Set(ByVal Value As TrabajoPlanif)
            Me.mNextTP = Value
            Value.mPreviousTP = Me

            Me.TPItems(Me.TPItems.Length - 1).SetNext(Value.TPItems(0))
        End Set
    End Property

    Public Property PreviousTP() As TrabajoPlanif
        Get
            Return Me.mPreviousTP
        End Get
        Set(ByVal Value As TrabajoPlanif)
            Me.mPreviousTP = Value
            Value.mNextTP = Me
            Value.TPItems(Value.TPItems.Length - 1).SetNext(Me.TPItems(0))
        End Set
    End Property

#End Region

End Class
