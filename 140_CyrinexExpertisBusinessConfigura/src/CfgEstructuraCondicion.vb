' Copies configuration conditions into a product structure and fills in their keys.
' ImportarCondicionesArticuloConfigurable first imports the conditions of one article. It then
' walks the components of that article's structure, recursing into configurable components and
' importing the others directly, with the level rising by one at each step down.
' ImportarCondicionesArticulo replaces the conditions stored for one structure position with
' copies of the article's level-1 conditions and saves them through Update.
' DataImportacionCondiciones carries the parent article, article, structure, component line and
' level between these tasks.
Option Compare Text
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General

Public Class CfgEstructuraCondicion
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Const cnEntidad As String = "tbCfgEstructuraCondicion"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    ''' <summary>
    ''' Appends AsignarClavePrimaria to the base update tasks, so rows saved through this helper can
    ''' receive a generated key.
    ''' </summary>
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub


    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Only added rows whose IDEstructuraCond is still empty get a new number; rows that
        ' already carry one, such as the copies made in ImportarCondicionesArticulo, keep it.
        If data.RowState = DataRowState.Added AndAlso Length(data("IDEstructuraCond")) = 0 Then
            data("IDEstructuraCond") = AdminData.GetAutoNumeric()
        End If
    End Sub
    <Task()> Public Shared Sub ImportarCondicionesArticuloConfigurable(ByVal data As DataImportacionCondiciones, ByVal services As ServiceProvider)
        Dim cache As EntityInfoCache(Of ArticuloInfo) = services.GetService(Of EntityInfoCache(Of ArticuloInfo))()

        ' The article itself is imported first, keeping the caller's component line and level,
        ' before its own components are visited.
        Dim dataHijo As New DataImportacionCondiciones(data.IDArticuloPadre, data.IDArticulo, data.IDEstructura, data.IDEstrComp, data.Nivel)
        ProcessServer.ExecuteTask(Of DataImportacionCondiciones)(AddressOf ImportarCondicionesArticulo, dataHijo, services)


        ' Lists the components of this article within the same structure; each one becomes a child
        ' import under the same IDArticuloPadre.
        Dim fltComponentes As New Filter
        fltComponentes.Add(New StringFilterItem("IDArticulo", data.IDArticulo))
        fltComponentes.Add(New StringFilterItem("IDEstructura", data.IDEstructura))
        Dim dtComponentes As DataTable = New Estructura().Filter(fltComponentes)
        For Each dr As DataRow In dtComponentes.Rows
            ' Components sit one level below the current article, so a level-1 article yields
            ' level-2 components, and their components are level 3.
            Dim NivelComp As Integer = data.Nivel + 1
            Dim dataImpCondComp As New DataImportacionCondiciones(data.IDArticuloPadre, dr("IDComponente"), data.IDEstructura, dr("IDEstrComp"), NivelComp)
            ' The cached article info decides the branch: configurable components repeat this walk
            ' for their own components, while the others only have their own conditions copied.
            Dim refArt As ArticuloInfo = cache.GetEntity(dr("IDComponente"))
            If refArt.Configurable Then
                ProcessServer.ExecuteTask(Of DataImportacionCondiciones)(AddressOf ImportarCondicionesArticuloConfigurable, dataImpCondComp, services)
            Else
                'La función sólo importa Condiciones del Artículo
                ProcessServer.ExecuteTask(Of DataImportacionCondiciones)(AddressOf ImportarCondicionesArticulo, dataImpCondComp, services)
            End If
        Next




    End Sub
    <Task()> Public Shared Sub ImportarCondicionesArticulo(ByVal data As DataImportacionCondiciones, ByVal services As ServiceProvider)

        ' One helper instance is used for reading, deleting and saving, so the save runs the
        ' update tasks registered above.
        Dim fCond As New CfgEstructuraCondicion

        'Si ya existen las condiciones se borran.
        Dim fltExistentes As New Filter
        ' Existing rows are matched by structure, component line, level and parent, so importing
        ' the same position again replaces its conditions instead of adding duplicates.
        fltExistentes.Add(New StringFilterItem("IDEstructura", data.IDEstructura))
        fltExistentes.Add(New NumberFilterItem("IDEstrComp", data.IDEstrComp))
        fltExistentes.Add(New NumberFilterItem("Nivel", data.Nivel))
        fltExistentes.Add(New StringFilterItem("IDPadre", data.IDArticuloPadre))
        Dim dt As DataTable = fCond.Filter(fltExistentes)
        If dt.Rows.Count > 0 Then
            fCond.Delete(dt)
        End If


        ' Source conditions are the ones defined for the article at level 1 on the given component
        ' line; rows at other levels are not copied.
        Dim fltCondiciones As New Filter
        fltCondiciones.Add(New StringFilterItem("IDComponente", data.IDArticulo))
        fltCondiciones.Add(New NumberFilterItem("IDEstrComp", data.IDEstrComp))
        fltCondiciones.Add(New NumberFilterItem("Nivel", 1))

        Dim dtCond As DataTable = fCond.Filter(fltCondiciones)
        ' Clone copies only the schema, so the copies become new added rows and the source rows
        ' stay unchanged.
        Dim dtUpd As DataTable = dtCond.Clone
        For Each dr As DataRow In dtCond.Rows
            Dim drNew As DataRow = dtUpd.NewRow
            ' All columns are copied, then the key and the placement fields are overwritten so the
            ' copy belongs to the target structure position.
            drNew.ItemArray = dr.ItemArray
            drNew("IDEstructuraCond") = AdminData.GetAutoNumeric
            drNew("IDEstructura") = data.IDEstructura
            drNew("IDEstrComp") = data.IDEstrComp
            drNew("Nivel") = data.Nivel
            drNew("IDPadre") = data.IDArticuloPadre
            dtUpd.Rows.Add(drNew)
        Next
        fCond.Update(dtUpd)
    End Sub

    ''' <summary>
    ''' Serializable parameter object passed between the import tasks; IDArticuloPadre stays the
    ''' same through the whole recursive walk, while IDEstrComp and Nivel change per component.
    ''' </summary>
    <Serializable()> _
    Public Class DataImportacionCondiciones
        Public IDArticuloPadre As String
        Public IDArticulo As String
        Public IDEstructura As String
        Public IDEstrComp As Integer
        Public Nivel As Integer

        Public Sub New(ByVal IDArticuloPadre As String, ByVal IDArticulo As String, ByVal IDEstructura As String, ByVal IDEstrComp As Integer, ByVal Nivel As Integer)
            Me.IDArticuloPadre = IDArticuloPadre
            Me.IDArticulo = IDArticulo
            Me.IDEstructura = IDEstructura
            Me.IDEstrComp = IDEstrComp
            Me.Nivel = Nivel
        End Sub

    End Class


End Class
