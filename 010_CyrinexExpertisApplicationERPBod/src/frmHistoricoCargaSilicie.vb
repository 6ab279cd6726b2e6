Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Public Class frmHistoricoCargaSilicie
    Inherits FormBase

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    ''' <summary>
    ''' When Length(synolor) is zero the dialog is never shown and the function returns
    ''' DialogResult.None, the enum default. Otherwise the grid lists only rows whose IDCAE equals
    ''' synolor.
    ''' </summary>
    Public Function AbrirFormulario(ByVal synolor As String) As DialogResult
        If Length(synolor) <> 0 Then
            Dim filtro As New Filter
            filtro.Add(New StringFilterItem("IDCAE", synolor))
            Grid1.Filter = filtro

            Return ShowDialog()
        Else

        End If
    End Function

    Protected Overridable Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        UpdateData(True)

        ' Setting DialogResult closes the modal dialog, so UpdateData must run first.
        Me.DialogResult = DialogResult.OK
    End Sub

End Class
