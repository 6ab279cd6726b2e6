' Records the start of work on an order. It checks that frmMain's current OFControl row has
' operator, centre and order. It then reads the local XML file and refuses a second start for the
' same order and centre. Otherwise it copies the whole row into a new file row, writes the file
' back and advances the action list. Every refusal calls PreviousAction before leaving, and
' GuardarFin later finds and removes the stored row.
Imports Cyrinex.Expertis
Imports Cyrinex.Expertis.Business.Produccion
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class GuardarInicio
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

		strFilePath = oGeneral.FilePath

		strIDOperario = Nz((CType(mMdiForm, frmMain).dtOFControl.Rows(0)("IDOperario")), String.Empty)
		If Len(strIDOperario) = 0 Then
			MsgBox("No hay información de operario", MsgBoxStyle.Critical)
			mActionList.PreviousAction()
			Exit Sub
		End If

		strIDCentro = Nz((CType(mMdiForm, frmMain).dtOFControl.Rows(0)("IDCentro")), String.Empty)
		If Len(strIDCentro) = 0 Then
			MsgBox("No hay información de centro", MsgBoxStyle.Critical)
			mActionList.PreviousAction()
			Exit Sub
		End If

		strIDOrden = Nz(CType(mMdiForm, frmMain).dtOFControl.Rows(0)("IDOrden"), 0)
		If strIDOrden = 0 Then
			MsgBox("No hay información de orden", MsgBoxStyle.Critical)
			mActionList.PreviousAction()
			Exit Sub
		End If

		' If FilePath has just created the file, it holds only the schema, and the select below
		' finds nothing.
		dtFichero.ReadXml(strFilePath)

		'Buscar si existe información para la orden introducida
		oFilter = New Filter
		oFilter.Add(New FilterItem("IDOrden", strIDOrden))
		oFilter.Add(New FilterItem("IDCentro", strIDCentro))
		exists = dtFichero.Tables(0).Select(oFilter.Compose(New AdoFilterComposer))

		' The match uses order and centre only, not operator. Nobody can start that order at that
		' centre again until GuardarFin removes the stored row.
		If exists.Length > 0 Then
			MsgBox("Ya se ha iniciado la orden en el centro", MsgBoxStyle.Exclamation)
			mActionList.PreviousAction()
			Exit Sub
		End If

		'Si no existe, añadir la orden con las nuevas cantidades
		'''''''''''''''''''''''''''''''''''''''''''''''''''''''
		drFichero = dtFichero.Tables(0).NewRow

		'Copiar valores del registro
		CopyRows(CType(mMdiForm, frmMain).dtOFControl.Rows(0), drFichero)

		dtFichero.Tables(0).Rows.Add(drFichero)

		' Written without a schema, so ReadXml rebuilds the columns from the data it reads back.
		dtFichero.WriteXml(oGeneral.FilePath)

		mActionList.NextAction()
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


	''' <summary>
	''' Unlike the copy in GuardarFin, this overwrites every shared column whether or not it is
	''' empty, because the target is always a fresh file row.
	''' </summary>
	Private Sub CopyRows(ByVal dtOrigen As DataRow, ByVal dtDestino As DataRow)
		Dim drColumn As DataColumn
		For Each drColumn In dtOrigen.Table.Columns
			If dtDestino.Table.Columns.Contains(drColumn.ColumnName) Then
				dtDestino(drColumn.ColumnName) = dtOrigen(drColumn.ColumnName)
			End If
		Next
	End Sub

End Class
