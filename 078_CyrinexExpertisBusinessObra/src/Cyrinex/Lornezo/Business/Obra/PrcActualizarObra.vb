' Runs the update of Obra documents as ordered task lists: PrcActualizarObra registers eleven
' tasks for one DocumentoObra, and PrcActualizarObras registers PrcActualizarObra as a for-each
' task over a DocumentoCabeceraObra array. In the single-document list, AsignarValores,
' ComprobarActualizacionesImportes and the materials and certification recalculations are listed
' before Comunes.UpdateDocument. RecalcularSecuencias, RecalcularImportes and the three hour and
' work updates come after MarcarComoActualizado.
Option Compare Text
Option Strict On
Option Explicit On

Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.CRM

Namespace Global.Cyrinex.Expertis.Business.Obra
    Public Class PrcActualizarObra
        Inherits Process(Of DocumentoObra)

        ''' <summary>
        ''' Every task takes the same DocumentoObra instance, so the order of these AddTask calls is
        ''' the order in which the tasks appear in the process.
        ''' </summary>
        Public Overrides Sub RegisterTasks()
            AddTask(New Task(Of DocumentoObra)(AddressOf ProcesoObra.AsignarValores))
            AddTask(New Task(Of DocumentoObra)(AddressOf ProcesoObra.ComprobarActualizacionesImportes))
            'incluida nueva Tarea para obtener la tabla detallada de Materiales y Mod
            AddTask(New Task(Of DocumentoObra)(AddressOf ProcesoObra.RecalcularMaterialesModCentros))
            AddTask(New Task(Of DocumentoObra)(AddressOf ProcesoObra.RecalcularCertificaciones))
            AddTask(New Task(Of DocumentoObra)(AddressOf Comunes.UpdateDocument))
            AddTask(New Task(Of DocumentoObra)(AddressOf Comunes.MarcarComoActualizado))
            AddTask(New Task(Of DocumentoObra)(AddressOf ProcesoObra.RecalcularSecuencias))
            AddTask(New Task(Of DocumentoObra)(AddressOf ProcesoObra.RecalcularImportes))
            AddTask(New Task(Of DocumentoObra)(AddressOf ProcesoObra.ActualizarTrabajoOperario))
            AddTask(New Task(Of DocumentoObra)(AddressOf ProcesoObra.ActualizarHorasTareas))
            AddTask(New Task(Of DocumentoObra)(AddressOf ProcesoObra.ActualizarHorasOperario))
        End Sub
    End Class

    Public Class PrcActualizarObras
        Inherits Process(Of DocumentoCabeceraObra())

        Public Overrides Sub RegisterTasks()
            ' No tasks of its own are added here; the work for each array element is done by
            ' PrcActualizarObra.
            AddForEachTask(Of PrcActualizarObra)()
        End Sub
    End Class

End Namespace
