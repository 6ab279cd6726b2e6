' Maintains characteristic records: on load it fills the three type combos from enum views and
' adds a Variables toolbar action that opens the variables form for the current ID. Requisitos
' keeps the controls in line with the chosen types. It enables the formula editor only for formula
' characteristics and allows new value rows only for default values. It runs on each type change
' and after navigation. Navigating and Navigated raise a flag so that loading a record never
' clears its stored formula. Before business calls, the context is emptied and the values grid
' receives the data type.
Option Compare Text
Option Explicit On
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI


Public Class MntoCaracteristica
    Inherits SimpleMnto

    ''' <summary>
    ''' Set in Navigating and Navigated and reset at the end of Requisitos, so only the next
    ''' Requisitos pass leaves the formula text alone.
    ''' </summary>
    Private mblnNavigating As Boolean

    ''' <summary>
    ''' Setup is skipped in the designer so the enum lookups and toolbar registration only run at
    ''' run time.
    ''' </summary>
    Private Sub MntoCaracteristica_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Si no se trata del diseñador
        If Not Me.DesignMode Then
            ' Load combo columns
            LoadEnums()

            ' Load toolbar
            LoadToolbarActions()
        End If
    End Sub

    Private Sub LoadEnums()
        Me.CmbTipoValor.DataSource = EnumData.EnumView("enumTipoValor")
        Me.CmbTipoDato.DataSource = EnumData.EnumView("enumTipoDato")
        Me.CmbTipoCaracteristica.DataSource = EnumData.EnumView("enumTipoCaracteristica")
    End Sub

    ''' <summary>
    ''' The "Variables" key added here must match the key that ChkVariables_CheckedChanged looks up.
    ''' </summary>
    Protected Overridable Sub LoadToolbarActions()
        Me.FormActions.Add("Variables", New ActionProcedure(AddressOf AccionAbrirVariables))
    End Sub

    Private Sub AccionAbrirVariables()
        Dim mfVariables As New frmVariables
        mfVariables.AbrirFrmVariables(Me.txtIDCaracteristica.Text)
    End Sub

    ''' <summary>
    ''' The handler is called directly so that the Variables action's enabled state follows the
    ''' loaded record's checkbox.
    ''' </summary>
    Private Sub MntoCaracteristica_Navigated(ByVal sender As Object, ByVal e As NavigatedEventArgs) Handles Me.Navigated
        Me.mblnNavigating = True
        Requisitos()
        ChkVariables_CheckedChanged(Me.ChkVariables, New System.EventArgs)
    End Sub

    Private Sub ChkVariables_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkVariables.CheckedChanged
        ' Guarded because the action may not be registered yet when the event fires.
        If Me.ExecuteActions.Commands.Contains("Variables") Then
            Me.ExecuteActions.Commands("Variables").Enabled = IIf(Me.ChkVariables.Checked, Janus.Windows.UI.InheritableBoolean.True, Janus.Windows.UI.InheritableBoolean.False)
        End If
    End Sub

#Region "Requisitos"

    Private Sub CmbTipoCaracteristica_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbTipoCaracteristica.ValueChanged
        Requisitos()
    End Sub
    Private Sub CmbTipoValor_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbTipoValor.ValueChanged
        Requisitos()
    End Sub
    ''' <summary>
    ''' When the user switches the type to entrada, the flag is False, so the formula is disabled
    ''' and cleared; after navigation it is only disabled. An empty combo value skips its block and
    ''' leaves the controls as they were.
    ''' </summary>
    Private Sub Requisitos()
        If Length(Me.CmbTipoCaracteristica.Value) > 0 Then
            Select Case CType(CmbTipoCaracteristica.Value, enumTipoCaracteristica)
                Case enumTipoCaracteristica.formula
                    Me.AdvFormula.Enabled = True
                Case enumTipoCaracteristica.entrada
                    Me.AdvFormula.Enabled = False
                    If Not Me.mblnNavigating Then Me.AdvFormula.TextBox.Clear()
            End Select
        End If

        If Length(Me.CmbTipoValor.Value) > 0 Then
            Select Case CType(CmbTipoValor.Value, enumTipoValor)
                Case enumTipoValor.defecto
                    Me.GridValores.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
                Case enumTipoValor.rango
                    Me.GridValores.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
            End Select
        End If

        ' Reset so later user edits clear the formula again.
        Me.mblnNavigating = False
    End Sub
#End Region

    Private Sub MntoCaracteristica_BusinessCalling(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.BusinessCallingEventArgs) Handles Me.BusinessCalling
        ' Emptied on every call so values from earlier calls never carry over; only calls for the
        ' grid's entity get TipoDato.
        e.Data.Context.Clear()

        Select Case e.EntityName
            Case Me.GridValores.EntityName
                e.Data.Context("TipoDato") = Me.CmbTipoDato.Value
        End Select

    End Sub

    ''' <summary>
    ''' Raised before the record changes, so the Requisitos pass triggered while it loads keeps the
    ''' formula text.
    ''' </summary>
    Private Sub MntoCaracteristica_Navigating(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatingEventArgs) Handles Me.Navigating
        Me.mblnNavigating = True
    End Sub
End Class
