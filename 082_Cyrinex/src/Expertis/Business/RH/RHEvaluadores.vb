' Business objects for the evaluation tables and their per-company copies. In
' ProcesoEvaluacionPorEmpresa, the dataAddEvaluacionPorEmpresa constructor chooses the source and
' destination entities and columns for one level. CopiarEvaluacionEnEmpresa reads the source rows
' under a parent id and calls ADDEvaluacionEnEmpresa once per row to insert a company row.
' RHEvalAgrupEmpresa starts this copy for the TipoFactor level when one of its rows is added, and
' on delete it removes that company's RHEvalTipoFactorEmpresa rows for the agrupación. RHEvalAgrup
' and RHEvalFactor check required fields and, for new rows, duplicate primary keys.
Option Compare Text
Option Strict Off

#Region "Imports"

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

#End Region

Namespace Expertis.Business.RH

	Public Class ProcesoEvaluacionPorEmpresa

		<Task()> Public Shared Sub CopiarEvaluacionEnEmpresa(ByVal info As dataAddEvaluacionPorEmpresa, ByVal services As ServiceProvider)
			' Nothing happens without both a company and a parent id. The Evaluacion option sets
			' no origin entity or column, so it suits a direct call to ADDEvaluacionEnEmpresa with
			' ValueDestino already set.
			If Length(info.IDEmpresa) > 0 AndAlso Length(info.ValueOrigen) > 0 Then
				Dim dtEvalAgrup As DataTable
				Dim bhEvalAgrup As BusinessHelper = BusinessHelper.CreateBusinessObject(info.EntidadOrigen)
				' For TipoFactor, this selects the RHEvalTipoFactor rows whose IDEvalAgrup equals
				' the new agrupación.
				dtEvalAgrup = bhEvalAgrup.Filter(New StringFilterItem(info.ColumnOrigen, info.ValueOrigen))
				If Not dtEvalAgrup Is Nothing AndAlso dtEvalAgrup.Rows.Count > 0 Then
					For Each dr As DataRow In dtEvalAgrup.Rows
						' The same info object is reused for every row, with only ValueDestino
						' overwritten. After the loop it holds the id of the last source row.
						info.ValueDestino = dr(info.ColumnDestino)
						ProcessServer.ExecuteTask(Of dataAddEvaluacionPorEmpresa)(AddressOf ADDEvaluacionEnEmpresa, info, services)
					Next
				End If
			End If
		End Sub


		<Task()> Public Shared Sub ADDEvaluacionEnEmpresa(ByVal info As dataAddEvaluacionPorEmpresa, ByVal services As ServiceProvider)
			' Rows with no company or no destination id are skipped without error.
			If Length(info.IDEmpresa) > 0 AndAlso Length(info.ValueDestino) > 0 Then
				Dim dtEvalAgrupEmpresa As DataTable
				Dim bhEvalAgrupEmpresa As BusinessHelper = BusinessHelper.CreateBusinessObject(info.EntidadDestino)
				' Relies on AddNewForm returning a table with the new row at index 0. Only
				' IDEmpresa and the destination column are set here; other columns keep whatever
				' AddNewForm put in them.
				dtEvalAgrupEmpresa = bhEvalAgrupEmpresa.AddNewForm()
				dtEvalAgrupEmpresa.Rows(0)("IDEmpresa") = info.IDEmpresa
				dtEvalAgrupEmpresa.Rows(0)(info.ColumnDestino) = info.ValueDestino
				bhEvalAgrupEmpresa.Update(dtEvalAgrupEmpresa)
			End If
		End Sub

		''' <summary>
		''' Parameter object shared by both copy tasks. The constructor sets ValueOrigen and
		''' ValueDestino to the same id, and for Evaluacion it leaves EntidadOrigen and ColumnOrigen
		''' as Nothing.
		''' </summary>
		<Serializable()> _
		Public Class dataAddEvaluacionPorEmpresa
			Public IDEmpresa As String
			Friend ColumnOrigen As String
			Friend ColumnDestino As String
			Friend ValueDestino As String
			Friend ValueOrigen As String
			Friend EntidadOrigen As String
			Friend EntidadDestino As String

			''' <summary>
			''' Example: (TipoFactor, "E1", "A1") reads RHEvalTipoFactor rows where IDEvalAgrup =
			''' "A1". For each one it writes an RHEvalTipoFactorEmpresa row with IDEmpresa "E1" and
			''' that row's IDTipoFactor.
			''' </summary>
			Sub New(ByVal copiar As enumCopiar, ByVal IDEmpresa As String, ByVal NewValueID As String)
				Me.IDEmpresa = IDEmpresa
				Me.ValueDestino = NewValueID
				Me.ValueOrigen = NewValueID
				Select Case copiar
					Case enumCopiar.Evaluacion
						EntidadDestino = "RHEvalAgrupEmpresa"
						ColumnDestino = "IDEvalAgrup"
					Case enumCopiar.TipoFactor
						EntidadOrigen = "RHEvalTipoFactor"
						EntidadDestino = "RHEvalTipoFactorEmpresa"
						ColumnOrigen = "IDEvalAgrup"
						ColumnDestino = "IDTipoFactor"
					Case enumCopiar.Factor
						EntidadOrigen = "RHEvalFactor"
						EntidadDestino = "RHEvalFactorEmpresa"
						ColumnOrigen = "IDTipoFactor"
						ColumnDestino = "IDFactor"
					Case enumCopiar.Valor
						EntidadOrigen = "RHEvalValor"
						EntidadDestino = "RHEvalValorEmpresa"
						ColumnOrigen = "IDFactor"
						ColumnDestino = "IDValor"
				End Select
			End Sub

		End Class

		''' <summary>
		''' The Eval-prefixed aliases share values with the first four members, so either name
		''' reaches the same Case in the constructor.
		''' </summary>
		Public Enum enumCopiar
			Evaluacion
			TipoFactor
			Factor
			Valor
			' The company evaluations screen's names (054 MntoEvalAgrupEmpresa).
			EvalAgrup = Evaluacion : EvalTipoFactor = TipoFactor : EvalFactor = Factor : EvalValor = Valor
		End Enum
	End Class

	Public Class RHEvalAgrup
		Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

		Private Const cnEntidad As String = "tbRHEvalAgrup"

		Public Sub New()
			MyBase.New(cnEntidad)
		End Sub

		Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
			MyBase.RegisterValidateTasks(validateProcess)
			validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
			validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)
		End Sub

		<Task()> Public Shared Sub ValidarDatosObligatorios( _
		  ByVal data As DataRow, ByVal services As ServiceProvider)

			' ElseIf gives at most one message about the code: empty, or longer than five
			' characters.
			If Length(data("IDEvalAgrup")) = 0 Then
				ApplicationService.GenerateError("El código de Agrupación es un dato obligatorio.")
			ElseIf Length(data("IDEvalAgrup")) > 5 Then
				ApplicationService.GenerateError("El código de Agrupación no puede superar los 5 caracteres.")
			End If

			If Length(data("DescEvalAgrup")) = 0 Then
				ApplicationService.GenerateError("La descripción de la Agrupación es un dato obligatorio.")
			End If

			If Length(data("Orden")) = 0 Then
				ApplicationService.GenerateError("El Orden de la Agrupación es un dato obligatorio.")
			End If

		End Sub

		<Task()> Public Shared Sub ValidarClavePrimaria( _
		 ByVal data As DataRow, ByVal services As ServiceProvider)
			' The duplicate check applies only to new rows. Existing rows keep their key, so edits
			' are not checked.
			If data.RowState = DataRowState.Added Then
				Dim dtPK As DataTable
				Dim evalAgrup As New RHEvalAgrup
				dtPK = evalAgrup.SelOnPrimaryKey(data("IDEvalAgrup"))
				If Not dtPK Is Nothing AndAlso dtPK.Rows.Count > 0 Then
					ApplicationService.GenerateError("La Agrupación ya existe en la base de datos.")
				End If
			End If
		End Sub


	End Class

	Public Class RHEvalAgrupEmpresa
		Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

		Private Const cnEntidad As String = "tbRHEvalAgrupEmpresa"

		Public Sub New()
			MyBase.New(cnEntidad)
		End Sub

		Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
			MyBase.RegisterDeleteTasks(deleteProcess)
			deleteProcess.AddTask(Of DataRow)(AddressOf DeleteEvalTipoFactorEmpresa)
		End Sub

		''' <summary>
		''' Finds every RHEvalTipoFactor under the deleted row's IDEvalAgrup. It then deletes the
		''' RHEvalTipoFactorEmpresa rows of the same IDEmpresa whose IDTipoFactor is one of those.
		''' </summary>
		<Task()> Public Shared Sub DeleteEvalTipoFactorEmpresa(ByVal dr As DataRow, ByVal services As ServiceProvider)
			Dim dtsTipFacEmp As DataTable
			Dim dtsTipoFactor As DataTable = New RHEvalTipoFactor().Filter(New StringFilterItem("IDEvalAgrup", dr("IDEvalAgrup")))

			' Each IDTipoFactor is one OR alternative, and the whole group is ANDed with the
			' IDEmpresa condition in filterTipoFacEmp.
			Dim resultFilter As New Filter(FilterUnionOperator.Or)
			If Not dtsTipoFactor Is Nothing AndAlso dtsTipoFactor.Rows.Count > 0 Then
				For Each drtipoFact As DataRow In dtsTipoFactor.Rows
					resultFilter.Add(New StringFilterItem("IDTipoFactor", drtipoFact("IDTipoFactor")))
				Next

			End If
			Dim filterTipoFacEmp As New Filter
			filterTipoFacEmp.Add(New StringFilterItem("IDEmpresa", dr("IDEmpresa")))
			filterTipoFacEmp.Add(resultFilter)
			Dim bhTipoFactEmp As New RHEvalTipoFactorEmpresa
			dtsTipFacEmp = bhTipoFactEmp.Filter(filterTipoFacEmp)
			' Delete is called only when matching company rows exist.
			If Not dtsTipFacEmp Is Nothing AndAlso dtsTipFacEmp.Rows.Count > 0 Then
				bhTipoFactEmp.Delete(dtsTipFacEmp)
			End If
		End Sub

		Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
			MyBase.RegisterValidateTasks(validateProcess)
			validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
			validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)
		End Sub

		<Task()> Public Shared Sub ValidarDatosObligatorios( _
		  ByVal data As DataRow, ByVal services As ServiceProvider)

			' Each check is independent, so a row missing both fields reaches both messages.
			If Length(data("IDEmpresa")) = 0 Then
				ApplicationService.GenerateError("La Empresa es un dato obligatorio.")
			End If
			If Length(data("IDEvalAgrup")) = 0 Then
				ApplicationService.GenerateError("La Agrupación es un dato obligatorio.")
			End If
		End Sub

		<Task()> Public Shared Sub ValidarClavePrimaria( _
		 ByVal data As DataRow, ByVal services As ServiceProvider)
			If data.RowState = DataRowState.Added Then
				Dim dtPK As DataTable
				Dim rhEvalAgrupEmp As New RHEvalAgrupEmpresa
				' The primary key is composite, passed as IDEmpresa then IDEvalAgrup.
				dtPK = rhEvalAgrupEmp.SelOnPrimaryKey(data("IDEmpresa"), data("IDEvalAgrup"))
				If Not dtPK Is Nothing AndAlso dtPK.Rows.Count > 0 Then
					ApplicationService.GenerateError("Ya existe esa Agrupación, con esa Empresa, en la base de datos.")
				End If
			End If
		End Sub

		Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
			MyBase.RegisterUpdateTasks(updateProcess)
			updateProcess.AddTask(Of DataRow)(AddressOf CopiaTipoFactor)

		End Sub

		<Task()> Public Shared Sub CopiaTipoFactor(ByVal dr As DataRow, ByVal services As ServiceProvider)
			' Only added rows trigger the copy, so editing an existing company agrupación does not
			' copy its tipos de factor again.
			If dr.RowState = DataRowState.Added Then
				' Example: a new row with IDEmpresa "E1" and IDEvalAgrup "A1" copies every
				' RHEvalTipoFactor under "A1" into RHEvalTipoFactorEmpresa for "E1".
				Dim info As New ProcesoEvaluacionPorEmpresa.dataAddEvaluacionPorEmpresa( _
					ProcesoEvaluacionPorEmpresa.enumCopiar.TipoFactor, dr("IDEmpresa"), dr("IDEvalAgrup"))
				ProcessServer.ExecuteTask(Of ProcesoEvaluacionPorEmpresa.dataAddEvaluacionPorEmpresa) _
				  (AddressOf ProcesoEvaluacionPorEmpresa.CopiarEvaluacionEnEmpresa, info, services)
			End If
		End Sub

	End Class

	Public Class RHEvalFactor
		Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

		Private Const cnEntidad As String = "tbRHEvalFactor"

		Public Sub New()
			MyBase.New(cnEntidad)
		End Sub

		Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
			MyBase.RegisterValidateTasks(validateProcess)
			validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
			validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)
		End Sub

		<Task()> Public Shared Sub ValidarDatosObligatorios( _
		  ByVal data As DataRow, ByVal services As ServiceProvider)

			' All four required fields are checked separately, so one row can fail on several of
			' them.
			If Length(data("IDFactor")) = 0 Then
				ApplicationService.GenerateError("El Factor es un dato obligatorio.")
			End If

			If Length(data("IDTipoFactor")) = 0 Then
				ApplicationService.GenerateError("El Tipo Factor es un dato obligatorio.")
			End If

			If Length(data("DescFactor")) = 0 Then
				ApplicationService.GenerateError("La descripción del Factor es un dato obligatorio.")
			End If

			If Length(data("Orden")) = 0 Then
				ApplicationService.GenerateError("El Orden del Factor es un dato obligatorio.")
			End If

		End Sub

		<Task()> Public Shared Sub ValidarClavePrimaria( _
		  ByVal data As DataRow, ByVal services As ServiceProvider)

			' Duplicates are detected by IDFactor alone, so the same IDFactor cannot be reused
			' under a different IDTipoFactor.
			If data.RowState = DataRowState.Added Then
				Dim dtPK As DataTable
				Dim business As New RHEvalFactor
				dtPK = business.SelOnPrimaryKey(data("IDFactor"))
				If Not dtPK Is Nothing AndAlso dtPK.Rows.Count > 0 Then
					ApplicationService.GenerateError("El Factor ya existe en la base de datos.")
				End If
			End If

		End Sub

	End Class

End Namespace
