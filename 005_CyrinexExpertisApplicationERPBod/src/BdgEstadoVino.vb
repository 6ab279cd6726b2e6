Imports Cyrinex.Expertis.Engine.DM
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business

''' <summary>
''' Grid maintenance form; its entity, view and navigation fields are set in InitializeComponent.
''' </summary>
Public Class BdgEstadoVino
    Inherits GridMnto
#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
    End Sub

#End Region

End Class
