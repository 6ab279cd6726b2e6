' Outside design mode, loading the form fills the grid's TipoElementoXML column with the value
' list of enumSLDTipoElementoXML.
Imports Cyrinex.Expertis.Engine.UI
Partial Public Class MntoSldEquivalencias
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private Sub MntoSldEquivalencias_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            LoadEnums()
        End If
    End Sub

    Private Sub LoadEnums()
        EnumData.PopulateValueList("enumSLDTipoElementoXML", Grid.Columns("TipoElementoXML"))
    End Sub
End Class
