''' <summary>
''' The window the GAIA screens show while a call to the platform runs: CommonClasses'
''' FrmProgresoProceso (the call on a worker thread, its result or its exception given back), with
''' the platform's name as its title.
''' </summary>
Public Class FrmProgressGAIA
    Inherits Cyrinex.Expertis.Application.ERP.CommonClasses.FrmProgresoProceso

    Public Overloads Function Start(ByVal proceso As [Delegate], ByVal parametros As Object(), ByVal mensaje As String) As Object
        Return Start(proceso, parametros, mensaje, "GAIA Net Exchange")
    End Function

End Class
