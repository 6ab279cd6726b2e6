' Collects the target of a copy of a training action, namely a training group, a year, and either
' a counter or a manually typed action number. It then returns the choice through DialogResult and
' the public properties. The IdGrupoFormacion and Año setters do not fill the controls. They store
' the origin values, which the Accept handler compares against the user's selection when
' AccionesMasivas is True. Callers should set these properties before showing the form and read
' them after it returns OK.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Application.ERP


Public Class frmCopiaAccionFormativa
    Inherits Cyrinex.Expertis.Engine.UI.FormBase


#Region "Propiedades"

    Public Property IdContador() As String
        Get
            Return Me.advIdContador.Value
        End Get
        Set(ByVal Value As String)
            Me.advIdContador.Value = Value
        End Set
    End Property

    Public ReadOnly Property NAccion() As String
        Get
            Return Me.TxtNAccion.Text
        End Get
    End Property

    ''' <summary>
    ''' The getter reads the search control, while the setter only records the origin group for the
    ''' mass-copy comparison.
    ''' </summary>
    Public Property IdGrupoFormacion() As String
        Get
            Return Me.advIdGrupoFormacion.Value
        End Get
        Set(ByVal Value As String)
            mstrIdGrupoFormacion = Value
        End Set
    End Property

    Public Property Año() As Integer
        Get
            Return Me.cboAño.Value
        End Get
        Set(ByVal Value As Integer)
            mintAño = Value
        End Set
    End Property

    Dim mstrIdGrupoFormacion As String
    Dim mintAño As Integer

    Public WriteOnly Property AccionesMasivas() As Boolean
        Set(ByVal Value As Boolean)
            mAccionesMasivas = Value
        End Set
    End Property

    Dim mAccionesMasivas As Boolean = False
#End Region


#Region "Métodos privados"

    Private Sub cmbCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCancelar.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns False only when both inputs are empty. If both are filled, the manual number wins:
    ''' the counter is cleared first, so the second check leaves the text in place. For example,
    ''' counter "C1" plus number "25" returns True with only "25" kept.
    ''' </summary>
    Private Function CheckContadorNAccion() As Boolean
        If Length(Me.advIdContador.Value) = 0 AndAlso Length(Me.TxtNAccion.Text) = 0 Then
            Return False
        End If

        If Length(Me.TxtNAccion.Text) > 0 Then
            Me.advIdContador.Value = Nothing
            Me.advIdContador.Text = String.Empty
        End If

        If Length(Me.advIdContador.Value) > 0 Then
            'Limpia el campo del N.Accion
            Me.TxtNAccion.Text = String.Empty
        End If

        Return True
    End Function

    Private Sub CmbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbAceptar.Click
        ' Resetting to None keeps the modal dialog open whenever a validation message is shown,
        ' and only the OK branch lets it close.
        Me.DialogResult = DialogResult.None

        If Length(Me.advIdGrupoFormacion.Value) > 0 And Length(Me.cboAño.Value) > 0 Then

            If Me.CheckContadorNAccion Then

                ' This check runs only in mass mode. It rejects a copy whose group and year both
                ' equal the stored origin values.
                If mAccionesMasivas = True And mstrIdGrupoFormacion = Me.advIdGrupoFormacion.Value And mintAño = Me.cboAño.Value Then
                    ExpertisApp.GenerateMessage("La combinación Grupo Formación - Año debe ser diferente a la que se parte como origen.", _
                                  MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    Me.DialogResult = DialogResult.OK
                End If

            Else
                ExpertisApp.GenerateMessage("Debe seleccionarse un contador o bien introducir un número de acción manualmente.", _
                              MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Else
            ExpertisApp.GenerateMessage("Debe introducir una empresa y un año")

        End If
    End Sub

#End Region

#Region " Set. Predefined filter "

    Private Sub advIdContador_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIdContador.SetPredefinedFilter
        ' Limits the counter search to counters whose Entidad is "RHAccionFormacion".
        e.Filter.Add(New StringFilterItem("Entidad", FilterOperator.Equal, "RHAccionFormacion"))
    End Sub
#End Region


    Private Sub frmCopiaAccionFormativa_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cyrinex.Expertis.Application.ERP.CommonClasses.CommonMembers.RellenarComboAños(Me.cboAño)
    End Sub
End Class
