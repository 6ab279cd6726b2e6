Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

''' <summary>
''' Entidad para guardar las consultas. AdminData.
''' </summary>
Public Class DcmUsuarioConsulta
    Inherits BusinessHelper


#Region "Constantes"

    ''' <summary>
    ''' Passed to the base constructor as the entity name. It is the only setting in this
    ''' helper, so changing it points saved queries at different stored data.
    ''' </summary>
    Private Const cnEntidad As String = "tbDcmUsuarioConsulta"

#End Region

#Region "Constructor de la clase"

    ''' <summary>
    ''' Constructor de la clase.
    ''' Inicializa los campos de la BD y registra las tareas que se ejecutarán en el Update
    ''' </summary>
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region

End Class
