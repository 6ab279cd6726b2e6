' Wraps named callbacks of several delegate kinds in small action objects. ActionBase keeps the
' name, an Enabled flag and the callback as an untyped Delegate. Each subclass accepts one
' delegate type in its constructor and exposes it through a typed property that casts the shared
' field back. Code holding an ActionBase can therefore read the name and flag without knowing
' which callback kind it carries.
Option Compare Text
Imports Cyrinex.Expertis.Engine.UI
Public Class ActionBase
    Private mActionName As String
    ''' <summary>
    ''' Defaults to False, and no constructor sets it, so callers must enable actions explicitly.
    ''' </summary>
    Public Enabled As Boolean
    Public Property ActionName() As String
        Get
            Return mActionName
        End Get
        Set(ByVal Value As String)
            mActionName = Value
        End Set
    End Property
    ''' <summary>
    ''' Typed as Delegate so every subclass can store its own callback kind here.
    ''' </summary>
    Friend ActionProcedure As [Delegate]


    ''' <summary>
    ''' Leaves ActionName and ActionProcedure as Nothing.
    ''' </summary>
    Public Sub New()
    End Sub
    Public Sub New(ByVal ActionName As String, ByVal ActionSub As ActionProcedure)
        Me.ActionName = ActionName
        Me.ActionProcedure = ActionSub
    End Sub
End Class
Public Class ItemAction
    Inherits ActionBase


    Public Sub New(ByVal ActionName As String, ByVal ItemSub As ItemProcedure)
        Me.ActionName = ActionName
        Me.ActionProcedure = ItemSub
    End Sub

    Public Property ItemSub() As ItemProcedure
        Get
            ' CType returns Nothing when the field is empty, but throws InvalidCastException if
            ' another delegate kind was stored through the base field.
            Return CType(Me.ActionProcedure, ItemProcedure)
        End Get
        Set(ByVal Value As ItemProcedure)
            Me.ActionProcedure = Value
        End Set
    End Property
End Class
Public Class LapseAction
    Inherits ActionBase
    Public Sub New(ByVal ActionName As String, ByVal LapseSub As LapseProcedure)
        Me.ActionName = ActionName
        Me.ActionProcedure = LapseSub
    End Sub
    Public Property LapseSub() As LapseProcedure
        Get
            Return CType(Me.ActionProcedure, LapseProcedure)
        End Get
        Set(ByVal Value As LapseProcedure)
            Me.ActionProcedure = Value
        End Set
    End Property
End Class
Public Class RowAction
    Inherits ActionBase
    Public Sub New(ByVal ActionName As String, ByVal RowSub As RowProcedure)
        Me.ActionName = ActionName
        Me.ActionProcedure = RowSub
    End Sub
    Public Property RowSub() As RowProcedure
        Get
            Return CType(Me.ActionProcedure, RowProcedure)
        End Get
        Set(ByVal Value As RowProcedure)
            Me.ActionProcedure = Value
        End Set
    End Property
End Class
Public Class CalendarAction
    Inherits ActionBase

    Public Sub New(ByVal ActionName As String, ByVal CalendarSub As CalendarProcedure)
        Me.ActionName = ActionName
        Me.ActionProcedure = CalendarSub
    End Sub

    Public Property CalendarSub() As CalendarProcedure
        Get
            Return CType(Me.ActionProcedure, CalendarProcedure)
        End Get
        Set(ByVal Value As CalendarProcedure)
            Me.ActionProcedure = Value
        End Set
    End Property

End Class
