' A modal grid editor for the resources of one activity. The caller opens it through
' AbrirFormulario, which limits the grid to the activity and makes new rows default to it. Aceptar
' saves the grid changes.
Option Compare Text
Option Strict On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.Validations
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Comercial
Imports Cyrinex.Expertis.Business.CRM
Imports Cyrinex.Expertis.Engine.Enumerations

Public Class frmRecursosActividad
	Inherits FormBase

	Public Sub New()
		MyBase.New()

		'El Diseñador de Windows Forms requiere esta llamada.
		InitializeComponent()

		'Agregar cualquier inicialización después de la llamada a InitializeComponent()
        Me.Grid.RelationMode = RelationMode.NestedRelation
	End Sub

	Public Overrides ReadOnly Property RequeryRecords() As RequeryMode
		Get
			Return RequeryMode.SingleRecord
		End Get

    End Property

    Public Sub AbrirFormulario(ByVal IDActividad As Integer)
        Dim mFlt As New Filter
        mFlt.Add(New NumberFilterItem("IDActividad", IDActividad))
        Me.Grid.Filter = mFlt
        ' New rows take the activity ID, so they stay inside the filter applied above.
        Me.Grid.Columns("IDActividad").DefaultValue = IDActividad
        Me.ShowDialog()
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        ' Writes the grid's pending changes through the base form's update.
        Me.UpdateData(True)
    End Sub
End Class
