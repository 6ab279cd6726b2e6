' Base form for one step of an action sequence: the assigned ActionList drives navigation, Execute
' shows the form maximized inside the parent set through MDIFrame, and the Back and Cancel buttons
' and the Escape key hand control back to the list. ActionList must be set before Execute or any
' button is used.
#Region " Imports "

Option Strict On

Imports Cyrinex.Expertis.Engine.UI

#End Region

Public Class frmActionBase
    Implements IAction

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()
        Me.KeyPreview = True

    End Sub

    Private mActionList As ActionList
    Private mMdiForm As Object
    Private mintFlag As Integer

    Public Property ActionList() As ActionList Implements IAction.ActionList
        Get
            Return mActionList
        End Get
        Set(ByVal Value As ActionList)
            mActionList = Value
        End Set
    End Property

    Public Overloads Sub Dispose() Implements IAction.Dispose
        ' Only clears the list reference; this call does not dispose the form itself.
        mActionList = Nothing
    End Sub

    Public Overridable Sub Execute() Implements IAction.Execute
        Me.Show()
        Me.WindowState = FormWindowState.Maximized
        Me.Icon = Cyrinex.Expertis.Engine.UI.Resources.ExpertisIcon
        ' Back appears only after the first action; for example, CurrentAction 1 hides it and 2
        ' shows it.
        Me.btnAnt.Visible = Me.mActionList.CurrentAction > 1
    End Sub

    Public Property Flags() As Integer Implements IAction.Flags
        Get
            Return mintFlag
        End Get
        Set(ByVal Value As Integer)
            mintFlag = Value
        End Set
    End Property

    Public Property MDIFrame() As Object Implements IAction.MDIFrame
        Get
            Return mMdiForm
        End Get
        Set(ByVal Value As Object)
            mMdiForm = Value
            ' The value must be a Form; Nothing clears the MDI parent.
            Me.MdiParent = CType(Value, System.Windows.Forms.Form)
        End Set
    End Property

    Private Sub frmActionBase_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Si se pulsó ESCAPE
        If e.KeyData = Keys.Escape Then
            Me.btnCancel_Click(Me.btnCancel, Nothing)
        End If
    End Sub

    Private Sub frmActionBase_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        ' Requires the parent form to be a frmMain.
        CType(Me.ParentForm, frmMain).HideMenu()
    End Sub

    Private Sub btnAnt_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles btnAnt.Click
        ' The form is hidden first so the previous step's form takes over the screen.
        Me.Visible = False
        mActionList.PreviousAction()
    End Sub

    Private Sub btnCancel_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mActionList.Cancel()
    End Sub

    Private Sub btnOK_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click
        If CType(Me.ParentForm, frmMain).HideMenu Then Exit Sub
    End Sub
End Class
