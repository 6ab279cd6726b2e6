' Closes a production record. It takes frmMain's current OFControl row, checks that operator,
' centre and order are set, and looks in the local XML file for the start record GuardarInicio
' stored for the same order and centre. That start record fills the row's empty fields and is then
' removed from the file. The row is saved through OFControl, its new IDOFControl is stamped onto
' the reject rows before they are saved, and frmMain gets a fresh row before the action list moves
' on. Text compare mode makes string comparisons here case-insensitive.
Option Compare Text

Imports System.Collections.Generic
Imports Cyrinex.Expertis
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Produccion
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class GuardarFin
	Implements IAction

	Private mActionList As ActionList
	Private mMdiForm As Object

	Public Property ActionList() As ActionList Implements IAction.ActionList
		Get
			Return mActionList
		End Get
		Set(ByVal Value As ActionList)
			mActionList = Value
		End Set
	End Property

	Public Sub Dispose() Implements IAction.Dispose
		mActionList = Nothing
	End Sub

	Public Sub Execute() Implements IAction.Execute
		Dim dtFichero As New DataSet
		Dim oFilter As Filter
		Dim strIDOrden As String

		Dim oGeneral As New General
		Dim exists() As DataRow
		Dim drFichero As DataRow
		Dim strFilePath As String
		Dim strIDOperario, strIDCentro As String
		Dim strIDOFControl As String

		strFilePath = oGeneral.FilePath

		strIDOperario = Nz((CType(mMdiForm, frmMain).dtOFControl.Rows(0)("IDOperario")), String.Empty)
		If Len(strIDOperario) = 0 Then
			MsgBox("No hay información de operario", MsgBoxStyle.Critical)
			Exit Sub
		End If

		strIDCentro = Nz((CType(mMdiForm, frmMain).dtOFControl.Rows(0)("IDCentro")), String.Empty)
		If Len(strIDCentro) = 0 Then
			MsgBox("No hay información de centro", MsgBoxStyle.Critical)
			Exit Sub
		End If

		strIDOrden = Nz(CType(mMdiForm, frmMain).dtOFControl.Rows(0)("IDOrden"), 0)
		If strIDOrden = 0 Then
			MsgBox("No hay información de orden", MsgBoxStyle.Critical)
			Exit Sub
		End If

		dtFichero.ReadXml(strFilePath)

		'Buscar si existe información para la orden introducida
		oFilter = New Filter
		oFilter.Add(New FilterItem("IDOrden", strIDOrden))
		oFilter.Add(New FilterItem("IDCentro", strIDCentro))
		exists = dtFichero.Tables(0).Select(oFilter.Compose(New AdoFilterComposer))

		' Only the first match is used; GuardarInicio refuses a second start for the same order
		' and centre, so at most one match is expected.
		If exists.Length <> 0 Then
			drFichero = exists(0)
			CopyRows(drFichero, CType(mMdiForm, frmMain).dtOFControl.Rows(0))
			dtFichero.Tables(0).Rows.Remove(drFichero)
			' When the last record is removed, only the schema is written. A plain WriteXml with
			' no rows keeps no table definition, and the next ReadXml would find no Tables(0).
			If dtFichero.Tables(0).Rows.Count > 0 Then
				dtFichero.WriteXml(strFilePath)
			Else
				dtFichero.WriteXmlSchema(strFilePath)
			End If
		End If

		' This save must run before UpdateOFControlRechazo, which needs the IDOFControl it
		' returns. It must also run before OFControlNewRow, which replaces the table being saved.
		strIDOFControl = UpdateOFControl(CType(mMdiForm, frmMain).dtOFControl)

		UpdateOFControlRechazo(strIDOFControl)

		OFControlNewRow(CType(mMdiForm, frmMain).dtOFControl)

		mActionList.NextAction()
	End Sub

	''' <summary>
	''' A column is copied only when the destination has no value in it, so values already on the
	''' end record win over those from the start record. With blnNewRow set, IDOFControl is never
	''' copied, so the new row keeps its own key.
	''' </summary>
	Private Sub CopyRows(ByVal dtOrigen As DataRow, ByVal dtDestino As DataRow, Optional ByVal blnNewRow As Boolean = False)
		Dim drColumn As DataColumn
		For Each drColumn In dtOrigen.Table.Columns
			If Not blnNewRow Or Not (drColumn.ColumnName = "IDOFControl") Then
				If dtDestino.Table.Columns.Contains(drColumn.ColumnName) Then
					If Length(dtDestino(drColumn.ColumnName)) = 0 Then
						dtDestino(drColumn.ColumnName) = dtOrigen(drColumn.ColumnName)
					End If
				End If
			End If
		Next
	End Sub

	Private Sub OFControlNewRow(ByRef dTable As DataTable)
		Dim dr As DataRow
		Dim oOFControl As New OFControl

		' The old row is captured before the ByRef table is replaced. frmMain's dtOFControl then
		' becomes a new blank record carrying the previous values, except IDOFControl.
		dr = dTable.Rows(0)
		dTable = oOFControl.AddNewForm
		CopyRows(dr, dTable.Rows(0), True)
	End Sub

	Private Function UpdateOFControl(ByVal dTable As DataTable) As String
		Dim dt As DataTable
		Dim oOFControl As New OFControl

		dt = oOFControl.Update(dTable)

		Return CType(dt.Rows(0).Item("IDOFControl"), String)

	End Function

	Private Sub UpdateOFControlRechazo(ByVal strIdOFControl As String)
		Dim dr As DataRow
		Dim oOFControlRechazo As New OFControlRechazo

		' Nothing here means no rejects are pending (frmSelRechazo sets it to Nothing for a zero
		' total), so nothing is saved.
		If Not CType(mMdiForm, frmMain).dtOFControlRechazo Is Nothing Then
			For Each dr In CType(mMdiForm, frmMain).dtOFControlRechazo.Rows
				dr("IDOFControl") = strIdOFControl
			Next
			oOFControlRechazo.Update(CType(mMdiForm, frmMain).dtOFControlRechazo)
		End If
	End Sub

	Public Property Flags() As Integer Implements IAction.Flags
		Get
			Dim oPropertyValue As Integer
			Return oPropertyValue
		End Get
		Set(ByVal oValue As Integer)
		End Set
	End Property

	Public Property MDIFrame() As Object Implements IAction.MDIFrame
		Get
			Return mMdiForm
		End Get
		Set(ByVal oValue As Object)
			mMdiForm = oValue
		End Set
	End Property
End Class
