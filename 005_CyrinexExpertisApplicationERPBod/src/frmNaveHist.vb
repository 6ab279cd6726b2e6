' Defines a form built on FormBase whose OK button calls the inherited UpdateData with True and
' then closes the form, while the constructor only runs the designer setup.
#Region " Imports "
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Bodega
#End Region

Public Class frmNaveHist
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click

        ' UpdateData runs before Close so that it acts while the form and its controls are still
        ' open.
        Me.UpdateData(True)
        Me.Close()

    End Sub

    Private Sub frmNaveHist_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
#End Region


End Class
