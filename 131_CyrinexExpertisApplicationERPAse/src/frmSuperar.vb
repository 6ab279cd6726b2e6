Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Janus.Windows.GridEX
Public Class frmSuperar

    Public Sub New()

        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    ''' <summary>
    ''' Binds the grid to the exceeded-risk view, replacing the designer view, before ShowDialog
    ''' blocks until closing.
    ''' </summary>
    Public Sub MainFunction()
        With Me.grid
            .EntityName = "Cliente"
            .PrimaryDataFields = "IDCliente"
            .SecondaryDataFields = "IDCliente"
            .ViewName = "EntidadAseguradaRiesgoClienteSuperado"
            .RelationMode = RelationMode.LeftJoin
        End With
        Me.ShowDialog()
    End Sub

End Class
