Partial Class AdvSearch
    Inherits Janus.Windows.GridEX.EditControls.EditBox

#Region " Código generado por el Diseñador de Windows Forms "

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' CODEGEN: el Diseñador de Windows Forms requiere el siguiente proceso.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If

        If Not mobjAdvancedSearch Is Nothing Then
            mobjAdvancedSearch.Dispose()
        End If

        MyBase.Dispose(disposing)

    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'El Diseñador de Windows Forms requiere este método.
    'No lo modifique con el editor de código.
    Friend WithEvents UiCommandManager1 As Janus.Windows.UI.CommandBars.UICommandManager
    Friend WithEvents eleOpenForm As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ctmAdvSearch As Janus.Windows.UI.CommandBars.UIContextMenu
    Friend WithEvents eleOpenForm1 As Janus.Windows.UI.CommandBars.UICommand
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.UiCommandManager1 = New Janus.Windows.UI.CommandBars.UICommandManager(Me.components)
        Me.eleOpenForm = New Janus.Windows.UI.CommandBars.UICommand("eleOpenForm")
        Me.ctmAdvSearch = New Janus.Windows.UI.CommandBars.UIContextMenu
        Me.eleOpenForm1 = New Janus.Windows.UI.CommandBars.UICommand("eleOpenForm")
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctmAdvSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.eleOpenForm})
        Me.UiCommandManager1.ContainerControl = Me
        Me.UiCommandManager1.ContextMenus.AddRange(New Janus.Windows.UI.CommandBars.UIContextMenu() {Me.ctmAdvSearch})
        Me.UiCommandManager1.Id = New System.Guid("23d9053e-d7d1-46f0-b2f8-7fd7ae125eb5")
        '
        'eleOpenForm
        '
        Me.eleOpenForm.Key = "eleOpenForm"
        Me.eleOpenForm.Name = "eleOpenForm"
        Me.eleOpenForm.Text = "Abrir"
        '
        'ctmAdvSearch
        '
        Me.ctmAdvSearch.CommandManager = Me.UiCommandManager1
        Me.ctmAdvSearch.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.eleOpenForm1})
        Me.ctmAdvSearch.Key = "ctmAdvSearch"
        '
        'eleOpenForm1
        '
        Me.eleOpenForm1.Key = "eleOpenForm"
        Me.eleOpenForm1.Name = "eleOpenForm1"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctmAdvSearch, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region

End Class
