Option Explicit On 
Option Strict On

Imports Cyrinex.Expertis.Engine.UI
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Mnto
Imports Cyrinex.Expertis.Application.ERP.MntoMaestro.BusinessComponents

''' <summary>
''' Fields are bound in the designer file; this class adds no behaviour of its own.
''' </summary>
Public Class MntoProyecto

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

End Class
