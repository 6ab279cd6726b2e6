' Runs a queue of IAction steps one at a time, like a wizard. AddAction attaches each step to this
' list and to a frame object, and Run starts at step 1. Because each step holds its ActionList,
' the steps can call NextAction or PreviousAction to move through the sequence. Moving past the
' last step disposes every step and clears the list, and Cancel does the same at any point.
Option Explicit On 
Option Strict On
Public Interface IAction
    Sub Execute()
    Sub Dispose()
    Property ActionList() As ActionList
    Property MDIFrame() As Object
    Property Flags() As Integer
End Interface

Public Class ActionList
    Dim mActions As New Collection
    ''' <summary>
    ''' This is a 1-based index into mActions, and 0 means the list has not started or has finished.
    ''' </summary>
    Private mlngCurrentAction As Integer
    Private mblnRunning As Boolean
    Public Sub AddAction(ByRef Action As IAction, ByVal objFrame As Object)
        If mActions Is Nothing Then
            mActions = New Collection
        End If
        Action.ActionList = Me
        Action.MDIFrame = objFrame
        mActions.Add(Action)
    End Sub

    Public ReadOnly Property CurrentAction() As Integer
        Get
            CurrentAction = mlngCurrentAction
        End Get
    End Property
    Public ReadOnly Property Running() As Boolean
        Get
            Running = mblnRunning
        End Get
    End Property
    Private Sub ExecuteCurrentAction()
        ' If the index has gone past the last step, the run stops and the index returns to 0.
        If mlngCurrentAction > mActions.Count Then
            mblnRunning = False
            mlngCurrentAction = 0
        End If
        If Running Then
            Dim Action As IAction
            Action = CType(mActions(mlngCurrentAction), IAction)
            Action.ActionList = Me
            Action.Execute()
        End If
    End Sub
    Private Sub DisposeActionList()
        Dim lintAction As Integer

        ' Steps are disposed from last to first, using the Collection's 1-based indexes.
        For lintAction = mActions.Count To 1 Step -1
            DisposeCurrentAction(lintAction)
        Next

        mlngCurrentAction = 0
        mblnRunning = False
        mActions = Nothing
    End Sub
    Private Sub DisposeCurrentAction(ByVal mintCurrentAction As Integer)
        Dim Action As IAction
        If mintCurrentAction > 0 Then
            Action = CType(mActions(mintCurrentAction), IAction)
            ' Steps that are forms are closed before their Dispose is called.
            If TypeOf Action Is Form Then
                CType(Action, Form).Close()
            End If
            Action.Dispose()
        End If
    End Sub
    Public Sub NextAction()
        If mlngCurrentAction > 0 Then
            ' At the last step, for example 3 of 3, the next move ends the run. Every step is
            ' disposed, the index resets to 0 and mActions becomes Nothing, so AddAction must
            ' refill the list before Run.
            If mlngCurrentAction = mActions.Count Then
                Call DisposeActionList()
            Else
                mlngCurrentAction = mlngCurrentAction + 1
                Call ExecuteCurrentAction()
            End If
        End If
    End Sub
    Public Sub PreviousAction()
        ' Going back from step 1 does nothing.
        If mlngCurrentAction > 1 Then
            mlngCurrentAction = mlngCurrentAction - 1
            ExecuteCurrentAction()
        End If
    End Sub
    Public Sub Cancel()
        If mActions IsNot Nothing Then
            DisposeActionList()
        End If
        mActions = Nothing
        mblnRunning = False
    End Sub
    Public Sub Run()

        ' Run only starts from the idle state, so calling it while steps are running is ignored.
        If mlngCurrentAction = 0 Then
            mlngCurrentAction = 1
            mblnRunning = True
            ExecuteCurrentAction()
        End If
    End Sub

End Class
