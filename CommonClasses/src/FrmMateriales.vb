''' <summary>
''' The materials (articles and quantities) that the work orders of an asset of a preventive plan
''' use (entity PreventivoMaterial, hanging from the asset's line of the plan, PreventivoActivo, by
''' IDLineaActivo). The caller gives the plan and the asset for display and the line; AbrirMateriales
''' shows the line's materials, which the user adds, changes and deletes; Aceptar saves them.
''' </summary>
Public Class FrmMateriales

    Private mstrIDPreventivo As String
    Private mstrIDActivo As String
    Private mintIDLineaActivo As Integer

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region " Propiedades "

    Public Property IDPreventivo() As String
        Get
            Return mstrIDPreventivo
        End Get
        Set(ByVal Value As String)
            mstrIDPreventivo = Value
            Me.txtIDPreventivo.Text = Value & String.Empty
        End Set
    End Property

    Public Property DescPreventivo() As String
        Get
            Return Me.lblDescPreventivo.Text
        End Get
        Set(ByVal Value As String)
            Me.lblDescPreventivo.Text = Value & String.Empty
        End Set
    End Property

    Public Property IDActivo() As String
        Get
            Return mstrIDActivo
        End Get
        Set(ByVal Value As String)
            mstrIDActivo = Value
            Me.txtIDActivo.Text = Value & String.Empty
        End Set
    End Property

    Public Property DescActivo() As String
        Get
            Return Me.lblDescActivo.Text
        End Get
        Set(ByVal Value As String)
            Me.lblDescActivo.Text = Value & String.Empty
        End Set
    End Property

    ''' <summary>The asset's line of the plan whose materials are shown.</summary>
    Public Property IDLineaActivo() As Integer
        Get
            Return mintIDLineaActivo
        End Get
        Set(ByVal Value As Integer)
            mintIDLineaActivo = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Shows the materials of the line given in IDLineaActivo.
    ''' </summary>
    Public Sub AbrirMateriales()
        Me.FilterCriteria = New NumberFilterItem("IDLineaActivo", FilterOperator.Equal, mintIDLineaActivo)
        Me.ShowDialog()
    End Sub

#Region " Eventos "

    ''' <summary>A new material belongs to the plan and the asset shown, and takes one unit.</summary>
    Private Sub jngMateriales_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngMateriales.GotFocus
        With Me.jngMateriales
            If .Columns.Contains("IDPreventivo") Then .Columns("IDPreventivo").DefaultValue = mstrIDPreventivo
            If .Columns.Contains("IDActivo") Then .Columns("IDActivo").DefaultValue = mstrIDActivo
            .Columns("QCantidad").DefaultValue = 1
        End With
    End Sub

    Private Sub jngMateriales_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles jngMateriales.UpdatingCell
        If e.Column.Key = "QCantidad" AndAlso [Global].Length(e.Value) > 0 AndAlso Not IsNumeric(e.Value) Then
            ExpertisApp.GenerateMessage("Campo no numérico.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Cancel = True
        End If
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        Me.jngMateriales.UpdateData()
        Me.UpdateData(True)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' The changes are left unsaved; marking the record saved closes without the save prompt.
        Me.RecordsState = RecordsState.Saved
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

#End Region

End Class
