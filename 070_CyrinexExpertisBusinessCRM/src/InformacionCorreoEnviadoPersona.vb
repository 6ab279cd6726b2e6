' Records which people received a mailing and what was sent to them. The caller fills a
' serializable dataPersonaCorreo with the recipients (ID and address) and one EmailInfo shared by
' all of them. GuardarInformacionMailingsEnviados keeps one EmpresaActividadCorreo record per
' person: it updates the person's existing record or creates a new one, collects every row in one
' table and saves them with a single Update.
Option Compare Text
Option Strict Off
Option Explicit On
Imports Cyrinex.Expertis.Business.Campaña
Imports Cyrinex.Expertis.Business.Comercial
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class InformacionCorreoEnviadoPersona


#Region "Modelo de datos"
    <Serializable()> _
    Public Class dataPersonaCorreo
        Public IDPersona() As dataPersona
        Public infoCorreo As Cyrinex.Expertis.Business.General.EmailInfo

        Public Sub New(ByVal IDPersona() As dataPersona, ByVal infoCorreo As General.EmailInfo)
            Me.infoCorreo = New Cyrinex.Expertis.Business.General.EmailInfo
            Me.IDPersona = IDPersona
            Me.infoCorreo = infoCorreo
        End Sub
    End Class

    <Serializable()> _
      Public Class dataPersona
        Public IDPersona As Integer
        Public Email As String
    End Class
#End Region

    <Task()> Public Shared Sub GuardarInformacionMailingsEnviados(ByVal data As dataPersonaCorreo, ByVal services As ServiceProvider)
        ' An empty recipient array writes nothing and issues no Update.
        If data.IDPersona.Length > 0 Then
            Dim oBo As New EmpresaActividadCorreo
            ' The table from AddNew is the batch that holds both new and existing rows until the
            ' final save.
            Dim dtresult As DataTable = oBo.AddNew()
            Dim drResult As DataRow
            Dim dtcampanya As DataTable
            For Each dato As dataPersona In data.IDPersona
                ' Only the first record found for the person is reused, so each new send
                ' overwrites the earlier subject, files, message and date.
                dtcampanya = oBo.Filter(New NumberFilterItem("IDPersona", dato.IDPersona))
                If dtcampanya Is Nothing OrElse dtcampanya.Rows.Count() = 0 Then
                    drResult = dtresult.NewRow
                    drResult("IDPersona") = dato.IDPersona
                Else
                    drResult = dtcampanya.Rows(0)
                End If
                drResult("Email") = dato.Email
                drResult("Asunto") = data.infoCorreo.Asunto
                drResult("FicheroMensaje") = data.infoCorreo.FicheroMensaje
                drResult("FicheroAdjunto") = data.infoCorreo.FicheroAdjunto
                drResult("Mensaje") = data.infoCorreo.Mensaje
                ' Date.Today stores the date only, with no time of day.
                drResult("FechaEnvio") = Date.Today
                ' New rows are still Detached and are added as fresh Added rows from their values.
                ' Rows loaded by Filter belong to another table, so ImportRow copies them and
                ' keeps their changed state, so that Update writes them as updates rather than
                ' inserts.
                If drResult.RowState = DataRowState.Detached Then
                    dtresult.Rows.Add(drResult.ItemArray)
                Else
                    dtresult.ImportRow(drResult)
                End If
            Next
            oBo.Update(dtresult)
        End If
    End Sub


End Class
