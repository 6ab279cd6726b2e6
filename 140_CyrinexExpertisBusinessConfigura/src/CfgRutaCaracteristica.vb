' Business entity for the tbCfgRutaCaracteristica table, which links characteristics to a route
' operation at a given level and structure component. New rows get an automatic key on save.
' ImportarCaracteristicas copies the characteristics configured for an article into this table.
' The table overload walks route operation rows and calls the per-operation overload, which looks
' up each characteristic in the master and saves its own batch.
Option Compare Text

Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL.AdminData

Public Class CfgRutaCaracteristica

    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbCfgRutaCaracteristica"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region "Comprobaciones en el update"

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub

    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added AndAlso Length(data("IDRutaCaracteristica")) = 0 Then
            data("IDRutaCaracteristica") = GetAutoNumeric()
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Does nothing unless the article is non-empty and the level is zero or more. Each row of
    ''' dtAticuloRuta must supply IDRutaOp and IDOperacion and causes its own query and save.
    ''' </summary>
    Public Sub ImportarCaracteristicas(ByVal strIDArticulo As String, ByVal intNivel As Integer, ByVal intIDEstrComp As Integer, ByVal dtAticuloRuta As DataTable)
        Dim dr As DataRow
        If Length(strIDArticulo) > 0 AndAlso intNivel > -1 Then
            For Each dr In dtAticuloRuta.Rows
                ImportarCaracteristicas(strIDArticulo, dr("IDRutaOp"), dr("IDOperacion"), intNivel, intIDEstrComp)
            Next
        End If
    End Sub

    Public Sub ImportarCaracteristicas(ByVal strIDArticulo As String, ByVal intIDRutaOp As Integer, ByVal strIDOperacion As String, ByVal intNivel As Integer, ByVal intIDEstrComp As Integer)
        ' A missing article, a non-positive IDRutaOp, an empty operation or a negative level ends
        ' the call with nothing saved.
        If Length(strIDArticulo) > 0 AndAlso intIDRutaOp > 0 AndAlso Length(strIDOperacion) > 0 AndAlso intNivel > -1 Then

            Dim dtArticuloCaract As DataTable
            Dim dtCaract As DataTable
            Dim drCaract As DataRow
            Dim fltArtCatact As New Filter

            fltArtCatact.Add(New StringFilterItem("IDArticulo", strIDArticulo))
            dtArticuloCaract = New CfgArticuloCaractConfg().Filter(fltArtCatact)

            Dim obj As New Caracteristica

            If Not IsNothing(dtArticuloCaract) AndAlso dtArticuloCaract.Rows.Count > 0 Then
                ' AddNew supplies an empty table with this entity's columns, so all new rows reach
                ' the database in the single Update below.
                Dim tbCaract As DataTable = AddNew()
                For Each drArtCaract As DataRow In dtArticuloCaract.Rows
                    ' Characteristics configured for the article but absent from the
                    ' Caracteristica master are skipped.
                    dtCaract = obj.SelOnPrimaryKey(drArtCaract("IDCaracteristica"))
                    If Not IsNothing(dtCaract) AndAlso dtCaract.Rows.Count > 0 Then
                        drCaract = tbCaract.NewRow
                        ' The key is set here, so AsignarClavePrimaria finds it filled and leaves
                        ' it.
                        drCaract("IDRutaCaracteristica") = GetAutoNumeric()
                        drCaract("IDRutaOp") = intIDRutaOp
                        drCaract("IDEstrComp") = intIDEstrComp
                        drCaract("IDOperacion") = strIDOperacion
                        drCaract("Nivel") = intNivel
                        drCaract("IDCaracteristica") = dtCaract.Rows(0)("IDCaracteristica")
                        ' The type fields come from the master characteristic, not from the
                        ' article configuration.
                        drCaract("TipoDato") = dtCaract.Rows(0)("TipoDato")
                        drCaract("TipoValor") = dtCaract.Rows(0)("TipoValor")
                        drCaract("TipoCaracteristica") = dtCaract.Rows(0)("TipoCaracteristica")
                        tbCaract.Rows.Add(drCaract)
                    End If
                Next
                Update(tbCaract)
            End If
        End If

    End Sub

End Class
