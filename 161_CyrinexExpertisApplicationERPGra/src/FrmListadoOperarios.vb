' Modal list of employees for one age value. The caller sets RangoEdad before showing the form. On
' Load it binds the sex dropdown and takes the filter from the open age-curve chart form, if one
' exists. It sets that filter's age, runs ObtenerOperariosRangoEdad through the application task
' executor and binds the resulting table to the grid. It then adds a grid action that opens the
' selected employee's record and closes this list, while row formatting turns IDDiscapacidad into
' a disability text.
Option Compare Text
Option Explicit On
Option Strict On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.RH.Graphics
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses


Public Class FrmListadoOperarios
    ''' <summary>
    ''' Stays zero unless RangoEdad is set before Load, and LoadData uses it as the filter age.
    ''' </summary>
    Dim MIntRangoEdad As Integer
#Region "Propiedades"
    Public WriteOnly Property RangoEdad() As Integer
        Set(ByVal value As Integer)
            MIntRangoEdad = value
        End Set
    End Property
#End Region
#Region "Carga de datos"

    ' Cargar los datos procedentes de la FL de los Operarios
    '-----------------------------------------------------------------------
    Private Sub LoadEnums()
        ' Cargar los enums necesarios
        GrdOperarios.Columns("Sexo").DropDown.SetDataBinding(EnumData.EnumView("enumRHSexo").ToTable, "")
    End Sub

    Private Sub LoadData()
        ' Recorremos todas los forms para buscar el filtro de CICurvaEdad
        Dim Form As System.Windows.Forms.Form
        Dim FormToShow As CICurvaEdad
        Dim FilOper As New DataFilterCurvaEdad
        ' If no open form has the age-curve caption, FilOper stays a new filter with only Edad set
        ' below.
        For Each Form In System.Windows.Forms.Application.OpenForms
            Select Case Form.Text
                Case "Gráfico de Curva de Edad"
                    ' The cast throws if a form with that caption is not a CICurvaEdad.
                    FormToShow = CType(Form, CICurvaEdad)
                    FilOper = FormToShow.FilOper
                    Exit For
            End Select
        Next
        FilOper.Edad = MIntRangoEdad
        Dim dt As DataTable = ExpertisApp.ExecuteTask(Of DataFilterCurvaEdad, DataTable)(AddressOf ObtenerOperariosRangoEdad, _
                                                                                            FilOper)
        ' A Nothing or empty result leaves the grid without a data source, so the list shows no
        ' rows.
        If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
            GrdOperarios.DataSource = dt
        End If
    End Sub

    Private Sub LoadGridActions()
        ' Adds a grid action labelled "Abrir Ficha Trabajador" that runs ActionAbrirOperario, with
        ' the businessman icon.
        GrdOperarios.Actions.Add("Abrir Ficha Trabajador", New ActionProcedure(AddressOf ActionAbrirOperario), ExpertisApp.GetIcon("businessman.ico", Nothing))
    End Sub
#End Region
    'Apertura la Ficha del Trabajador
    Private Sub ActionAbrirOperario()
        ' Abrimos la Ficha del Trabajador
        ExpertisApp.OpenForm("RHOPER", _
        New FilterItem("IDOperario", FilterOperator.Equal, GrdOperarios.GetValue("IDOperario")), Nothing, Nothing)
        ' The list closes once the record form is requested, which returns control to the caller's
        ' ShowDialog.
        Me.Close()
    End Sub

#Region " Load "
    '------------------------------------------------------------------------
    Private Sub FrmListadoOperarios_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadEnums()
        LoadData()
        LoadGridActions()
    End Sub
#End Region

#Region " Botones Formulario "
    '------------------------------------------------------------------------
    Private Sub BtnCerrar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCerrar.Click
        Me.Close()
    End Sub
#End Region

#Region " Grid Formating "
    '------------------------------------------------------------------------
    Private Sub GrdOperarios_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GrdOperarios.FormattingRow
        ' Any IDDiscapacidad whose length is above zero shows "Con Discapacidad"; an empty value
        ' shows "Sin Discapacidad".
        If [Global].Length(e.Row.Cells("IDDiscapacidad").Value) > 0 Then
            e.Row.Cells("DescDiscapacidad").Text = "Con Discapacidad"
        Else
            e.Row.Cells("DescDiscapacidad").Text = "Sin Discapacidad"
        End If
    End Sub
#End Region

End Class
