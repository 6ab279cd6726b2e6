' Shared helpers that find the open window matching the form registered for a program ID, by
' comparing form names, and reload it or move it to a record. Under Option Compare Text the name
' match ignores case. Each helper acts on the first matching window only. When no open window
' matches, nothing happens.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE

Module General

    Public Sub ActionRefreshSimpleForm(ByVal ProgramID As System.Guid)

        Dim frmActual As Form = ExpertisApp.GetForm(ProgramID)
        Dim frm As Form

        For Each frm In System.Windows.Forms.Application.OpenForms
            If frmActual.Name = frm.Name Then
                ' Marks the data as modified, then triggers the Requery button's click in code.
                ' The cast assumes the matched window is a SimpleMnto.
                CType(frm, Cyrinex.Expertis.Engine.UI.SimpleMnto).RecordsState = Engine.UI.RecordsState.ModifiedData
                CType(frm, Cyrinex.Expertis.Engine.UI.SimpleMnto).Requery.InvokeOnClick()
                Exit Sub
            End If
        Next

    End Sub

    Public Sub ActionRefreshCIForm(ByVal ProgramID As System.Guid)

        Dim frmActual As Form = ExpertisApp.GetForm(ProgramID)
        Dim frm As Form

        For Each frm In System.Windows.Forms.Application.OpenForms
            If frmActual.Name = frm.Name Then
                ' BaseType checks only the direct base class. A form that derives from CIMnto
                ' further down matches neither branch, and the loop goes on to later windows with
                ' the same name.
                If frm.GetType.BaseType Is GetType(CIMnto) Then
                    CType(frm, Cyrinex.Expertis.Engine.UI.CIMnto).UnCheckAllRecords()
                    CType(frm, Cyrinex.Expertis.Engine.UI.CIMnto).Execute()
                    Exit Sub
                ElseIf frm.GetType.BaseType Is GetType(CIMntoBase) Then
                    CType(frm, Cyrinex.Expertis.Engine.UI.CIMntoBase).UnCheckAllRecords()
                    CType(frm, Cyrinex.Expertis.Engine.UI.CIMntoBase).Execute()
                    Exit Sub
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Builds an equality filter of StrField against IntValue and asks the matched SimpleMnto to
    ''' requery and position on that record.
    ''' </summary>
    Public Sub ActionGoToRecordSimpleForm(ByVal ProgramID As System.Guid, ByVal StrField As String, ByVal IntValue As Integer)

        Dim frmActual As Form = ExpertisApp.GetForm(ProgramID)
        Dim frm As Form

        For Each frm In System.Windows.Forms.Application.OpenForms
            If frmActual.Name = frm.Name Then
                Dim flt As New Filter
                flt.Add(StrField, FilterOperator.Equal, IntValue)
                CType(frm, Cyrinex.Expertis.Engine.UI.SimpleMnto).GotoRecord(DataProviderActions.Requery, flt, Nothing)
                Exit Sub
            End If
        Next

    End Sub

End Module
