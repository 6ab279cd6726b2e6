' A form built on SimpleMnto that moves focus to the advIDBancoPropio search control after a
' record is added or after navigation, and clears that control when its entry is not in the list.
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.Negocio
Imports System.ComponentModel
Public Class MntoPolizaCredito
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region "Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
    End Sub

#End Region

#Region "Variables locales"


#End Region

    ''' <summary>
    ''' Clears both the stored Value and the visible text box so the two don't disagree, then
    ''' returns the same object so the caller can assign it back.
    ''' </summary>
    Private Function LimpiarAdv(ByVal AdvObject As AdvSearch) As AdvSearch
        AdvObject.Value = String.Empty
        AdvObject.TextBox.Clear()
        Return AdvObject
    End Function

    ''' <summary>
    ''' Both this handler and the Navigated one set the same focus, so each newly added or navigated
    ''' record starts input at this control.
    ''' </summary>
    Private Sub MntoPolizaCredito_RecordAdded(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordAdded
        Me.advIDBancoPropio.Focus()
    End Sub

    Private Sub MntoPolizaCredito_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        Me.advIDBancoPropio.Focus()
    End Sub

    Private Sub advIDBancoPropio_NotInList(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NotInListEventArgs) Handles advIDBancoPropio.NotInList
        ' A value not found in the list is wiped rather than kept.
        advIDBancoPropio = LimpiarAdv(advIDBancoPropio)
    End Sub


End Class
