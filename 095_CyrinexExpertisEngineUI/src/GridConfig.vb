' Holds the state and setup for a Windows Forms dialog built with Janus tab, grid, group box,
' radio button and button controls. The constructor runs InitializeComponent to create those
' controls and then sets the form icon from the project resources. Dispose releases the designer's
' component container before handing off to the base form. Four DataTables, a GridBase reference
' and a Hashtable are held per form instance alongside the controls.
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Janus.Windows

Partial Public Class GridConfig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These fields are declared without initializers, so each stays Nothing until code assigns it.
    ''' </summary>
    Private dttVisibleCols As DataTable
    Private dttHiddenCols As DataTable
    Private dttFrozenCols As DataTable
    Private dttFreeCols As DataTable
    Private mGrid As GridBase
    Private mFieldsSecurity As Hashtable


#Region " Windows Form Designer generated code "

    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel

    Private mdttView As DataTable

    Public Sub New()

        'Llamada necesaria para el Diseñador de Windows Forms.
        Me.InitializeComponent()
        ' The icon is set after InitializeComponent, so this assignment replaces any icon the
        ' designer code sets.
        Me.Icon = Resources.ExpertisRelieveIcon
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only when disposing is True, meaning Dispose was called
        ' explicitly rather than from finalization; the Nothing check covers a form whose designer
        ' code never created the container.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base form is disposed whether or not disposing is True.
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel1 As Panel
    Friend WithEvents tabGridConfig As Tab
    Friend WithEvents UiTabPage1 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiTabPage2 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiTabPage3 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents bttHidden As Button
    Friend WithEvents bttShow As Button
    Friend WithEvents grdHiddenCols As Janus.Windows.GridEX.GridEX
    Friend WithEvents grdVisibleCols As Janus.Windows.GridEX.GridEX
    Friend WithEvents UiGHidden As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents uirHColumn As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents UIRHPosition As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents UiGVisible As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents UiRVPosition As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents UiRVColumn As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents UIGFree As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents bttFrozen As Button
    Friend WithEvents bttFree As Button
    Friend WithEvents UIRLPosition As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents UIRLColumn As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents grdFrozenCols As Janus.Windows.GridEX.GridEX
    Friend WithEvents UIRFPosition As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents UIRFColumn As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents UIGFrozen As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents bttCancel As Button

#End Region


    ''' <summary>
    ''' The list starts as Nothing and needs an assignment before anything is added to it.
    ''' </summary>
    Private mVisibleColumns As List(Of Janus.Windows.GridEX.GridEXColumn)
    ''' <summary>
    ''' A Boolean field starts as False until assigned.
    ''' </summary>
    Private mTwoValues As Boolean
    Private tempConditions As ArrayList
    Private mActiveCondition As Janus.Windows.GridEX.GridEXFormatCondition

End Class
