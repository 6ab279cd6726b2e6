' Loading the form fills cmbExpertisEnum with enumSIIListaCodigos data; both the load handler and
' LoadEnums are overridable.
Option Strict On
Option Explicit On

Imports Cyrinex.Expertis.Engine.UI

Public Class MntoListasCodigos

    Protected Overridable Sub MntoListasCodigos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' DesignMode is true while the form is hosted in the designer, so no data is loaded there.
        If Not (Me.DesignMode) Then
            Me.LoadEnums()
        End If
    End Sub

    Protected Overridable Sub LoadEnums()
        ' Se carga cmbExpertisEnum
        cmbExpertisEnum.DataSource = New EnumData("enumSIIListaCodigos")
    End Sub

End Class
