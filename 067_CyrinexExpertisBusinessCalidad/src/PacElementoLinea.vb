' Business rules for tbPacElementoLinea. The update process fills an empty IDPacElementoLinea with
' an auto-numeric value. VolcarElementos copies the PACElemento records into a caller's grid as
' lines of one Pac: the caller supplies the grid table and the Pac through infoElementosDatos and
' gets the same table back.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses


Public Class PacElementoLinea
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbPacElementoLinea"

    Public Sub New()
        MyBase.New("tbPacElementoLinea")
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(New Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task(Of DataRow)(AddressOf AsignarValoresVacios))
    End Sub


    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' As in the other Pac entities, an existing key is never overwritten.
        If data.RowState = DataRowState.Added Or data.RowState = DataRowState.Modified Then
            If Length(data("IDPacElementoLinea")) = 0 Then
                data("IDPacElementoLinea") = AdminData.GetAutoNumeric
            End If
        End If
    End Sub

    ''' <summary>
    ''' Appends one grid row for each record that the PACElemento Filter call returns. Each row gets
    ''' IDPAc from the argument, plus the element's ID and its DescPacElemento as DescElemento. Rows
    ''' already in the grid are kept, so calling this twice adds the elements twice.
    ''' </summary>
    <Task()> Public Shared Function VolcarElementos(ByVal ElementosDato As infoElementosDatos, ByVal services As ServiceProvider) As DataTable
        Dim oElemento As New PACElemento
        Dim dt As DataTable
        dt = oElemento.Filter(CStr(Nothing), CStr(Nothing), CStr(Nothing))

        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            For Each dr As DataRow In dt.Select()
                Dim drNew As DataRow = ElementosDato.DtGrid.NewRow
                drNew("IDPAc") = ElementosDato.IDPac
                drNew("IDPacElemento") = dr("IDPacElemento")
                drNew("DescElemento") = dr("DescPacElemento")
                ElementosDato.DtGrid.Rows.Add(drNew)
            Next
        End If

        Return ElementosDato.DtGrid
    End Function

    <Serializable()> _
    Public Class infoElementosDatos

        Public DtGrid As DataTable
        Public IDPac As Int32

    End Class

End Class
