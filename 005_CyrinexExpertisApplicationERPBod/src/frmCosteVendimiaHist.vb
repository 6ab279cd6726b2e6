''' <summary>
''' The history of the processing costs charged to a wine (frmBdgCosteVendimiaHist: its harvest cost lines,
''' by date), or to the wines a deposit holds when the deposit is given instead.
''' </summary>
Public Class frmCosteVendimiaHist
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    Friend WithEvents Grid As Cyrinex.Expertis.Engine.UI.GridBase

    Public IDVino As Guid
    Public IDDeposito As String

    Public Sub New()
        MyBase.New()
        Me.Grid = New Cyrinex.Expertis.Engine.UI.GridBase
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.Grid.Dock = DockStyle.Fill
        Me.Grid.Name = "Grid"
        Me.Grid.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.Grid.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        Me.Controls.Add(Me.Grid)
        Me.ClientSize = New Size(640, 320)
        Me.Name = "frmCosteVendimiaHist"
        Me.Text = "Histórico del Coste de Elaboración"
        Me.StartPosition = FormStartPosition.CenterParent
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

    Private Sub frmCosteVendimiaHist_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim f As New Filter
        If Not IDVino.Equals(Guid.Empty) Then
            f.Add(New GuidFilterItem("IDVino", IDVino))
        Else
            f.Add(New StringFilterItem("IDDeposito", IDDeposito & String.Empty))
        End If
        Me.Grid.DataSource = New Engine.BE.DataEngine().Filter("frmBdgCosteVendimiaHist", f, , "Fecha")
    End Sub

End Class
