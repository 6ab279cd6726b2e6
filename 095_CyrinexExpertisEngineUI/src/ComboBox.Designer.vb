Partial Class ComboBox
    Inherits Janus.Windows.GridEX.EditControls.MultiColumnCombo

    'Form invalida a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            canRaiseChange = False
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents UiCommandManager1 As Janus.Windows.UI.CommandBars.UICommandManager
    Friend WithEvents eleOpenForm As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ctmCombo As Janus.Windows.UI.CommandBars.UIContextMenu
    Friend WithEvents eleOpenForm1 As Janus.Windows.UI.CommandBars.UICommand
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.UiCommandManager1 = New Janus.Windows.UI.CommandBars.UICommandManager(Me.components)
        Me.eleOpenForm = New Janus.Windows.UI.CommandBars.UICommand("eleOpenForm")
        Me.ctmCombo = New Janus.Windows.UI.CommandBars.UIContextMenu()
        Me.eleOpenForm1 = New Janus.Windows.UI.CommandBars.UICommand("eleOpenForm")
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctmCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.eleOpenForm})
        Me.UiCommandManager1.ContainerControl = Me
        Me.UiCommandManager1.ContextMenus.AddRange(New Janus.Windows.UI.CommandBars.UIContextMenu() {Me.ctmCombo})
        Me.UiCommandManager1.Id = New System.Guid("da734b1e-3fa3-462f-8839-b95758e813e9")
        '
        'eleOpenForm
        '
        Me.eleOpenForm.Key = "eleOpenForm"
        Me.eleOpenForm.Name = "eleOpenForm"
        Me.eleOpenForm.Text = "Abrir"
        '
        'ctmCombo
        '
        Me.ctmCombo.CommandManager = Me.UiCommandManager1
        Me.ctmCombo.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.eleOpenForm1})
        Me.ctmCombo.Key = "ctmCombo"
        '
        'eleOpenForm1
        '
        Me.eleOpenForm1.Key = "eleOpenForm"
        Me.eleOpenForm1.Name = "eleOpenForm1"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctmCombo, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
