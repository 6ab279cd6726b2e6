Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class RegExParam

    Public Sub New()
        MyBase.New()

        'Llamada requerida por el Diseñador de Windows Forms.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent().

    End Sub

    ''' <summary>
    ''' Shared by add and update, so new and edited rows pass the same check.
    ''' </summary>
    Private Sub Grid_AddingRecord_UpdatingRecord( _
        ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
        Handles Grid.UpdatingRecord, Grid.AddingRecord
        With Me.Grid
            ' Appending String.Empty turns a null cell into empty text.
            If Length(.Value("CCOrigen") & String.Empty) = 0 _
            OrElse Length(.Value("CCDestino") & String.Empty) = 0 Then
                e.cancel = True
                ExpertisApp.GenerateMessage( _
                  "Las Cuentas Contables de Origen y Destino son obligatorias")
            End If
        End With
    End Sub

End Class
