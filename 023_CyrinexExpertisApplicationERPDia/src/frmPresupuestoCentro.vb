' Shows and edits the budget lines of a single cost centre, built on the shared budget form it
' inherits from. The caller sets IDCentro and DescCentro before the form loads; Load copies them
' into the header controls, and the same centre id narrows the grid filter, becomes the default
' for new rows and goes to the save task. The constructor fixes the budget type to ConCPCuenta for
' the whole form. Grid handlers adjust the type of new rows, show the description of the selected
' account or grouping, and decide which lookup column can be edited.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.DatosInformes
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.DAConstantes
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.Xml
Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Public Class frmPresupuestoCentro
    Inherits frmPresupuestoBase
#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()
        Me.mintTipoPresupuesto = enumTipoPresup.ConCPCuenta
    End Sub

#End Region
    ''' <summary>
    ''' Holds only what IDCentro was given. The grid filter and the column default read this field,
    ''' while the save step reads the header text that Load copies from it.
    ''' </summary>
    Private mstrIDCentro As String 'Centro de coste para el se va a mostras el presupuesto
    Private mstrDescrCentro As String
    Public WriteOnly Property IDCentro() As String
        Set(ByVal Value As String)
            Me.mstrIDCentro = Value
        End Set
    End Property
    Public WriteOnly Property DescCentro() As String
        Set(ByVal Value As String)
            Me.mstrDescrCentro = Value
        End Set
    End Property
#Region " Manejadores "
    Private Sub frmPresupuestoCentro_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both values must be set before Load runs, because they are copied into the controls only
        ' here.
        Me.fwiCentro.Text = Me.mstrIDCentro
        CType(Me.lblcfwiCentro, System.Windows.Forms.Label).Text = Me.mstrDescrCentro
        'Datos estáticos de la tarea
        EnumData.PopulateValueList("enumTipoPresup", Me.jngPresupuesto.Columns("TipoPresupuesto"))
    End Sub
#End Region
#Region " Filtros "
    Protected Overrides Function EstablecerFiltroCargaGrid() As Filter
        Dim mfilter As Filter
        mfilter = MyBase.EstablecerFiltroCargaGrid()
        ' Adds a match on the centre to the filter the base form builds, so only this centre's
        ' rows are loaded.
        mfilter.Add(New StringFilterItem("IDCentroCoste", FilterOperator.Equal, Me.mstrIDCentro))
        Return mfilter
    End Function
#End Region
    Protected Overrides Sub ConfigurarGrid()
        MyBase.ConfigurarGrid()
        With Me.jngPresupuesto
            ' New rows take the centre id without the user typing it.
            .Columns("IDCentroCoste").DefaultValue = Me.mstrIDCentro
        End With
    End Sub
#Region " grid "
    ' El tipo presupuesto si esta en vista de cuenta siempre debe ser elem imputable
    Private Sub jngPresupuesto_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles jngPresupuesto.AddingRecord
        With Me.jngPresupuesto
            If .Value("TipoPresupuesto") = enumTipoPresup.ConCPCuenta Then
                .SetValue("TipoPresupuesto", enumTipoPresup.CPElemImputable)
            End If
        End With
    End Sub


    ''' <summary>
    ''' Shows DescAgrupacion for grouping rows and DescCContable for any other type. While data is
    ''' loading, or when no row is current, it hides the box and clears its text. When the grid has
    ''' no source or no rows, nothing changes and the box keeps its previous state.
    ''' </summary>
    Private Sub jngPresupuesto_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngPresupuesto.SelectionChanged
        With Me.jngPresupuesto
            If Not .DataSource Is Nothing AndAlso .DataSource.Rows.Count > 0 Then
                If Not Me.mblnCargandoDatos AndAlso .Row <> -1 Then
                    Me.FwiDescCContable.Visible = True
                    If .Value("TipoPresupuesto") = enumTipoPresup.CPAgrupacion Then
                        Me.FwiDescCContable.Text = .Value("DescAgrupacion") & String.Empty
                    Else
                        Me.FwiDescCContable.Text = .Value("DescCContable") & String.Empty
                    End If
                Else
                    Me.FwiDescCContable.Visible = False
                    Me.FwiDescCContable.Text = String.Empty
                End If
            End If
        End With

    End Sub

    ''' <summary>
    ''' Only the column under the pointer is updated. IDAgrupacion gets an ellipsis and text editing
    ''' only on CPAgrupacion rows, and IdCContable only on rows of any other type.
    ''' </summary>
    Private Sub jngPresupuesto_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles jngPresupuesto.MouseUp
        With Me.jngPresupuesto
            Dim column As Janus.Windows.GridEX.GridEXColumn = .ColumnFromPoint()
            If Not column Is Nothing Then
                Select Case column.Key
                    Case "IDAgrupacion"
                        If .Value("TipoPresupuesto") = enumTipoPresup.CPAgrupacion Then
                            column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
                            column.EditType = Janus.Windows.GridEX.EditType.TextBox
                        Else
                            column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                            column.EditType = Janus.Windows.GridEX.EditType.NoEdit
                        End If
                    Case "IdCContable"
                        If .Value("TipoPresupuesto") <> enumTipoPresup.CPAgrupacion Then
                            column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
                            column.EditType = Janus.Windows.GridEX.EditType.TextBox
                        Else
                            column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                            column.EditType = Janus.Windows.GridEX.EditType.NoEdit
                        End If
                End Select
                ' This runs after the block above and makes both lookup columns read-only for any
                ' row index other than -1. The editable state set above therefore lasts only when
                ' Row is -1. For example, clicking IDAgrupacion on row 3 of a grouping row first
                ' sets the ellipsis and then removes it here.
                If .Row <> -1 Then
                    Select Case column.Key
                        Case "IdCContable", "IDAgrupacion"
                            column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                            column.EditType = Janus.Windows.GridEX.EditType.NoEdit
                    End Select
                End If
            End If
        End With
    End Sub

    Private Sub jngPresupuesto_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles jngPresupuesto.UpdatingCell
    End Sub
#End Region
#Region " Updating "

    Protected Overrides Sub ActualizarPresupuesto()
        Dim mobjData As PresupuestoAnaliticoCont.DataActualizarPresupuesto
        ' Sends the grid's data source with the year and centre as they appear in the header
        ' boxes. The type sent is always ConCPCuenta, whatever type the individual rows carry.
        mobjData = New PresupuestoAnaliticoCont.DataActualizarPresupuesto(enumTipoPresup.ConCPCuenta, Me.jngPresupuesto.DataSource, Me.fwiEjercicio.Text, Me.fwiCentro.Text)
        ExpertisApp.ExecuteTask(Of PresupuestoAnaliticoCont.DataActualizarPresupuesto) _
            (AddressOf PresupuestoAnaliticoCont.ActualizarPresupuesto, mobjData)
    End Sub
#End Region

End Class
End Namespace
