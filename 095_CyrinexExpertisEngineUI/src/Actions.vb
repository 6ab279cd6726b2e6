' Action binds a name, held through ActionBase's ActionName, to an ActionProcedure delegate and an
' optional icon. Actions is a list of ActionBase that raises CommandBarActionAdding before each
' Add or Insert, passing the index the item will take, and CommandBarActionDeleting before each
' Remove, so a listener can keep a command bar in step with the list. Because these members are
' declared Shadows, the events fire only when the call is made through a reference typed as
' Actions; calls made through List(Of ActionBase) or IList skip them.
Option Explicit On
Option Strict On

Imports System
Imports System.Drawing

Public Class Action
    Inherits ActionBase

    Private mActionSub As ActionProcedure
    Private mIcon As System.Drawing.Icon

    ''' <summary>
    ''' Delegates to the full constructor with Nothing as the icon.
    ''' </summary>
    Sub New(ByVal actionName As String, ByVal actionSub As ActionProcedure)
        Me.New(actionName, actionSub, Nothing)
    End Sub

    Sub New(ByVal actionName As String, ByVal actionSub As ActionProcedure, _
        ByVal icon As Icon)
        Me.ActionName = actionName
        Me.mActionSub = actionSub
        Me.Icon = icon
    End Sub
    Public Property ActionSub() As ActionProcedure
        Get
            Return Me.mActionSub
        End Get
        Set(ByVal Value As ActionProcedure)
            Me.mActionSub = Value
        End Set
    End Property
    Public Property Icon() As System.Drawing.Icon
        Get
            Return Me.mIcon
        End Get
        Set(ByVal Value As System.Drawing.Icon)
            Me.mIcon = Value
        End Set
    End Property
End Class
Public Class Actions
    Inherits System.Collections.Generic.List(Of ActionBase)

    Delegate Sub CommandBarActionAddingEventHandler(ByVal act As ActionBase, ByVal index As Integer)
    Event CommandBarActionAdding As CommandBarActionAddingEventHandler

    Delegate Sub CommandBarActionDeletingEventHandler(ByVal act As ActionBase)
    Event CommandBarActionDeleting As CommandBarActionDeletingEventHandler

    Public Shadows Function Add(ByVal actionName As String, _
         ByVal actionSub As ActionProcedure) As Integer
        Return Me.Add(actionName, actionSub, Nothing)
    End Function

    Public Shadows Function Add(ByVal actionName As String, _
         ByVal actionSub As ActionProcedure, _
         ByVal image As Icon) As Integer
        Dim act As Action
        act = New Action(actionName, actionSub, image)
        Return Add(act)
    End Function

    Public Shadows Function Add(ByVal value As Engine.ActionBase) As Integer
        ' Me.Count is the position the item will occupy, so with three items the event receives
        ' index 3, and the IList.Add call then returns that same 3.
        RaiseEvent CommandBarActionAdding(value, Me.Count)
        ' Calling through the IList interface reaches the base list's implementation instead of
        ' this shadowed Add, which avoids recursion and yields the new item's index.
        Return CType(Me, IList).Add(value)
    End Function

    Public Shadows Sub Insert(ByVal index As Integer, ByVal value As Engine.ActionBase)
        RaiseEvent CommandBarActionAdding(value, index)
        MyBase.Insert(index, value)
    End Sub

    Public Shadows Sub Remove(ByVal value As Engine.ActionBase)
        RaiseEvent CommandBarActionDeleting(value)
        MyBase.Remove(value)
    End Sub

    Sub New()
        MyBase.New()
    End Sub

    Sub New(ByVal Items As ActionBase())
        Dim act As ActionBase

        For Each act In Items
            ' Each item goes through the shadowed Add, but no handler can be attached while the
            ' constructor is still running, so no CommandBarActionAdding listener ever sees these
            ' items.
            Me.Add(act)
        Next
    End Sub

End Class
