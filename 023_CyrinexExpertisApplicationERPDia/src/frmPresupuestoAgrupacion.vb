' A budget form limited to one grouping. The caller sets IDAgrupacion and DescAgrupacion before
' the form loads. Load copies them into the header fields, and the grid query is filtered to that
' grouping ID. New grid rows default to that ID. Saving sends the grid data, fiscal year and
' grouping to the ActualizarPresupuesto task.
Option Compare Text
Option Strict Off
Option Explicit On
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
    Partial Public Class frmPresupuestoAgrupacion
        Inherits Cyrinex.Expertis.Application.ERP.DiarioContable.frmPresupuestoBase

        Public Sub New()

            MyBase.New()

            'Llamada necesaria para el Diseñador de Windows Forms.
            InitializeComponent()
            ' Marks this form as a grouping budget; ActualizarPresupuesto passes the same enum
            ' value.
            mintTipoPresupuesto = Cyrinex.Expertis.Business.BusinessEnum.enumTipoPresup.Agrupacion
        End Sub

        Private mstrIDAgrupacion As String
        Private mstrDescAgrupacion As String

        ''' <summary>
        ''' Write-only and must be assigned before Load, because Load, the grid filter and the
        ''' column default all read the field.
        ''' </summary>
        Public WriteOnly Property IDAgrupacion() As String
            Set(ByVal Value As String)
                mstrIDAgrupacion = value
            End Set
        End Property
        Public WriteOnly Property DescAgrupacion() As String
            Set(ByVal Value As String)
                mstrDescAgrupacion = value
            End Set
        End Property
        Private Sub frmPresupuestoCentro_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
            fwiAgrupacion.Text = mstrIDAgrupacion
            lblcfwiAgrupacion.Text = mstrDescAgrupacion
        End Sub


        ''' <summary>
        ''' Adds an equality test on IDAgrupacion to the base filter, so the grid holds only the
        ''' rows of this grouping.
        ''' </summary>
        Protected Overrides Function EstablecerFiltroCargaGrid() As Filter
            Dim f As Filter
            f = MyBase.EstablecerFiltroCargaGrid
            f.Add(New StringFilterItem("IDAgrupacion", FilterOperator.Equal, mstrIDAgrupacion))
            Return f
        End Function

        Protected Overrides Sub ConfigurarGrid()
            MyBase.ConfigurarGrid()
            With Me.jngPresupuesto()
                ' A row added in the grid gets this grouping ID without the user typing it.
                .Columns("IDAgrupacion").DefaultValue = mstrIDAgrupacion
            End With
        End Sub

        Private Sub jngPresupuesto_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngPresupuesto.SelectionChanged
            With Me.jngPresupuesto()
                If Not .DataSource Is Nothing AndAlso .DataSource.Rows.Count > 0 Then
                    ' The description shows only while no load is running and a row is selected
                    ' (Row -1 means none). With no data source or no rows, the label is left as it
                    ' was.
                    If Me.mblnCargandoDatos = False AndAlso .Row <> -1 Then
                        Me.FwiDescCCoste.Visible = True
                        ' Concatenating with String.Empty turns the cell value into a string.
                        Me.FwiDescCCoste.Text = .Value("DescCentroCoste") & String.Empty
                    Else
                        Me.FwiDescCCoste.Visible = False
                        Me.FwiDescCCoste.Text = String.Empty
                    End If
                End If
            End With
        End Sub

        Protected Overrides Sub ActualizarPresupuesto()
            Dim dat As PresupuestoAnaliticoCont.DataActualizarPresupuesto
            ' Reads the grouping from fwiAgrupacion.Text, which Load filled from mstrIDAgrupacion.
            dat = New PresupuestoAnaliticoCont.DataActualizarPresupuesto(enumTipoPresup.Agrupacion, Me.jngPresupuesto.DataSource, Me.fwiEjercicio.Text, Me.fwiAgrupacion.Text)
            ExpertisApp.ExecuteTask(Of PresupuestoAnaliticoCont.DataActualizarPresupuesto)(AddressOf PresupuestoAnaliticoCont.ActualizarPresupuesto, dat)
        End Sub
    End Class
End Namespace
