''' <summary>
''' Components of the structures of items (tbEstructura, entity Estructura; 004 Articulos): a line
''' IDEstrComp says that structure IDEstructura of item IDArticulo takes Cantidad of IDComponente
''' (with its waste Merma, its production unit and factor and its sequence); a line of a structure
''' type (IDTipoEstructura, MntoTipoEstructuras) is a template of the structures of that type.
''' </summary>
Public Class Estructura
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbEstructura"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    ''' <summary>The item whose structure is unfolded (Articulo.GetEstructurasMultiNivel), and the structure or structure type asked.</summary>
    <Serializable()> Public Class DatosEstrucPrincipal
        Public ArticuloPadre As String
        Public Estructura As String
        Public TipoEstructura As String
    End Class

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarComponente)
    End Sub

    ''' <summary>A line needs a component, and a component cannot be part of itself.</summary>
    <Task()> Public Shared Sub ValidarComponente(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDComponente")) = 0 Then ApplicationService.GenerateError("El Componente es un dato obligatorio.")
        If Length(data("IDArticulo")) > 0 AndAlso data("IDArticulo") & String.Empty = data("IDComponente") & String.Empty Then
            ApplicationService.GenerateError("El Artículo | no puede ser componente de sí mismo.", Quoted(data("IDArticulo")))
        End If
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
    End Sub

    <Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added AndAlso Length(data("IDEstrComp")) = 0 Then data("IDEstrComp") = AdminData.GetAutoNumeric
    End Sub

End Class
