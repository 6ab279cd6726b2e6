' Worker-record form logic that checks a chosen supervisor against the company's operator
' hierarchy, limits the supervisor search to the same company, and opens a mail client on
' double-click. ValidaOperarioDependeDe loads the company's operators into mdtOperarios and then
' calls OperariosDependientes, which reads that table.
Option Compare Text

Imports System.Data.SqlClient
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DA
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessHelper
Imports Cyrinex.Expertis.Business.RH
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.UI

Partial Public Class MntoFichaTrabajador
	Inherits SimpleMnto

	Private Function ValidaOperarioDependeDe(ByVal IDDependeDe As String) As Boolean
		If Length(IDDependeDe) > 0 Then
			mdtOperarios = New RHOperario().Filter(New StringFilterItem("IDEmpresa", advIDEmpresa.Text))
			If Not (mdtOperarios Is Nothing) AndAlso mdtOperarios.Rows.Count > 0 Then
				Dim dv As New DataView(mdtOperarios)
				' Start from the top-level operators, those with no IDDependeDe.
				dv.RowFilter = (New IsNullFilterItem("IDDependeDe", True)).Compose(New AdoFilterComposer)
				If dv.Count > 0 Then
					Dim strListaIDDepende As String = String.Empty
					For Each drv As DataRowView In dv
						Me.OperariosDependientes(drv.Row.Item("IDOperario"), drv.Row.Item("DescOperario") & String.Empty, strListaIDDepende)
					Next
					' Each ID is wrapped in asterisks so that "*12*" cannot match inside "*123*".
					' For example, with root A and B depending on A, the list is "*A*,*B*", so B
					' is valid.
					Return InStr(1, strListaIDDepende, "*" & IDDependeDe & "*", CompareMethod.Text) <> 0
				End If
			End If
		End If
		' An empty ID, no operators or no top-level operators all count as valid.
		Return True
	End Function

	''' <summary>
	''' Walks down the hierarchy depth-first and appends each operator reached to the ByRef list. It
	''' needs mdtOperarios to have been filled first.
	''' </summary>
	Protected Overridable Sub OperariosDependientes(ByVal IDOperario As String, ByVal DescOperario As String, ByRef strListaIDDepende As String)
		If Length(strListaIDDepende) > 0 Then strListaIDDepende &= ","
		strListaIDDepende &= "*" & IDOperario & "*"
		Dim dv As New DataView(Me.mdtOperarios.Copy)
		dv.RowFilter = (New StringFilterItem("IDDependeDe", IDOperario)).Compose(New AdoFilterComposer)
		If dv.Count > 0 Then
			For Each drv As DataRowView In dv
				Me.OperariosDependientes(drv.Row.Item("IDOperario"), drv.Row.Item("DescOperario") & String.Empty, strListaIDDepende)
			Next
		End If
	End Sub

	Protected Overridable Sub advIDDependeDe_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs)
		' Excludes the current operator so it cannot depend on itself.
		e.Filter.Add(New StringFilterItem("IDOperario", FilterOperator.NotEqual, Me.CurrentRow("IDOperario")))
		If Length(Me.advIDEmpresa.Text) > 0 Then
			e.Filter.Add(New StringFilterItem("IDEmpresa", Me.advIDEmpresa.Text))
		Else
			' With no company chosen, the search returns no rows.
			e.Filter.Add(New NoRowsFilterItem)
		End If
	End Sub

	Protected Overridable Sub txtEmail_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmail.DoubleClick
		If Length(Me.txtEmail.Text) > 0 Then
			Me.MandarEmail(Me.txtEmail.Text)
		End If
	End Sub

	Protected Overridable Sub MandarEmail(ByVal strEmail As String)
		Me.Cursor = Cursors.WaitCursor
		Try
			Dim psi As New System.Diagnostics.ProcessStartInfo("Mailto:" & strEmail)
			' Shell execution hands the mailto URI to the system's default mail handler.
			psi.UseShellExecute = True
			Call System.Diagnostics.Process.Start(psi)
		Finally
			Me.Cursor = Cursors.Default
		End Try
	End Sub

End Class
