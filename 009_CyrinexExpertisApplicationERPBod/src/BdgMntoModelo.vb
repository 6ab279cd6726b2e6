' Runs a model maintenance form. On load it fills the classification lists and offers database
' views as choices for the VistaSQL grid column. Navigating shows the bottom panel only for sales
' models. The movement-types frame is disabled while a new record is pending and re-enabled after
' saving or cancelling. Focusing the grid gives new rows the current IDModelo and a Factor of 1.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BodegaModelos
Imports Cyrinex.Expertis.Engine.BE
Imports Janus.Windows.GridEX
Imports System.Windows.Forms

Public Class BdgMntoModelo

    Protected Overridable Sub BdgMntoModelo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skipped at design time, so the designer never runs the enum or database lookups.
        If Not Me.DesignMode Then
            LoadEnums()
            LoadERPData()
        End If


    End Sub

    Protected Overridable Sub LoadEnums()
        'Lista de valores enumerados
        cboClasificacion.DataSource = EnumData.EnumView("enumBdgClasificacionModelo")
        EnumData.PopulateValueList("enumBdgClaseMovimiento", GrdTiposMovimientoModelo.Columns("ClaseMovimiento"))
    End Sub

    Protected Overridable Sub LoadERPData()
        Dim vistas As New DataEngine
        ' Reads SQL Server's sys.objects for type V (views) and exposes each name as NombreObjeto.
        Dim vistasdt As DataTable = vistas.Filter("sys.objects", New StringFilterItem("type", "V"), "name as NombreObjeto", "name", False, False)
        DirectCast(GrdTiposMovimientoModelo.Columns("VistaSQL").DropDown, GridEX).SetDataBinding(vistasdt, String.Empty)
        GrdTiposMovimientoModelo.Columns("VistaSQL").EditType = EditType.MultiColumnCombo
    End Sub

    Protected Overridable Sub BdgMntoModelo_Navigated(ByVal sender As Object, ByVal e As Engine.UI.NavigatedEventArgs) Handles MyBase.Navigated
        ' A null classification becomes -1 before it is compared with Venta.
        pnlDatosModeloBottom.Visible = Engine.[Global].Nz(cboClasificacion.Value, -1) = enumBdgClasificacionModelo.Venta
    End Sub
    Protected Overridable Sub BdgMntoModelo_RecordAdded(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.RecordAdded
        HabilitarControles(False)
    End Sub

    ''' <summary>
    ''' Also handles RecordCanceled, so abandoning a new record re-enables the frame just as saving
    ''' does.
    ''' </summary>
    Protected Overridable Sub BdgMntoModelo_RecordUpdated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.RecordUpdated, MyBase.RecordCanceled
        HabilitarControles(True)
    End Sub

    Protected Overridable Sub HabilitarControles(ByVal Enabled As Boolean)
        Me.FrmTiposModelo.Enabled = Enabled
    End Sub

    ''' <summary>
    ''' Defaults are refreshed on every focus, so they follow whichever model is current.
    ''' </summary>
    Protected Overridable Sub GrdTiposMovimientoModelo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrdTiposMovimientoModelo.GotFocus
        LoadDefaultValuesTiposMovto()
    End Sub
    Protected Overridable Sub LoadDefaultValuesTiposMovto()
        LoadDefaultValuesModelo(GrdTiposMovimientoModelo)
        GrdTiposMovimientoModelo.Columns("Factor").DefaultValue = 1
    End Sub

    Protected Overridable Sub LoadDefaultValuesModelo(ByVal g As Grid)
        ' With no current row, the previous IDModelo default stays in place.
        If Me.CurrentRow IsNot Nothing Then
            g.Columns("IDModelo").DefaultValue = Me.CurrentRow("IDModelo")
        End If
    End Sub
End Class
