''' <summary>
''' Groups of one rule (tbRulesRestriction). MntoRules opens it for the rule's row: with Allow set the
''' groups listed are the ones allowed, otherwise the ones denied (see Rules.TienePermisos).
''' </summary>
Public Class frmMntoRulesRestriction

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        GridRestricciones.RelationMode = Cyrinex.Expertis.Engine.RelationMode.Relational
    End Sub

    Public Overrides ReadOnly Property RequeryRecords() As Cyrinex.Expertis.Engine.RequeryMode
        Get
            Return Cyrinex.Expertis.Engine.RequeryMode.Data
        End Get
    End Property

    Public Sub AbrirRestricciones(ByVal IDRule As Integer)
        With GridRestricciones
            .EntityName = "RulesRestriction"
            .ViewName = "tbRulesRestriction"
            ' New rows belong to this rule, so the groups added here stay inside the filtered set.
            .Columns("IDRule").DefaultValue = IDRule
            Dim f As New Filter
            f.Add(New NumberFilterItem("IDRule", IDRule))
            .Filter = f
        End With
        Me.ShowDialog()
    End Sub

    Private Sub frmMntoRulesRestriction_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The groups are the system's (xGroup: IDGrupo, DescGrupo).
        Dim dtGrupos As DataTable = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Cyrinex.Expertis.Business.General.DatosSistema.GetRolesSistema, New Object)
        With GridRestricciones.Columns("IDGroup")
            .HasValueList = True
            .EditType = Janus.Windows.GridEX.EditType.DropDownList
            .ValueList.PopulateValueList(dtGrupos.DefaultView, "IDGrupo", "DescGrupo")
        End With
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        ' The changes are saved before the dialog closes; if saving fails it stays open.
        UpdateData(True)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

End Class
