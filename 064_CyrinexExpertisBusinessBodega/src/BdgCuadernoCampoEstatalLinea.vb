Namespace Global.Cyrinex.Expertis.Business.BodegaCuadernoCampo

    ''' <summary>
    ''' The lines of a field notebook (the tables tbBdgCuadernoCampoEstatal... under its IDCuaderno,
    ''' each keyed by a Guid IDLinea): a line saved without its id, as the notebook's grids add
    ''' them, gets a new one. Each kind of line is an entity of its own (its class's name).
    ''' </summary>
    Public MustInherit Class BdgCuadernoCampoEstatalLinea
        Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

        Protected Sub New(ByVal entidad As String)
            MyBase.New(entidad)
        End Sub

        Public Overrides ReadOnly Property Entity() As String
            Get
                Return Me.GetType().Name
            End Get
        End Property

        Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
            MyBase.RegisterUpdateTasks(updateProcess)
            updateProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
        End Sub

        <Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
            If data.RowState = DataRowState.Added AndAlso Cyrinex.Expertis.Engine.[Global].Length(data("IDLinea")) = 0 Then data("IDLinea") = Guid.NewGuid
        End Sub
    End Class

End Namespace
