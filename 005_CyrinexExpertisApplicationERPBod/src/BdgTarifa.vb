' Maintenance form for tariff records. On load, outside design mode, it binds the tariff-type
' combo to an enum list and hides the configuration tab. Navigating to a record or changing the
' type runs GestionPictures, which shows the tab and keeps only the page that matches the type.
' The validate button sends the current tariff's ID and formula text to the business
' ScriptValidate task. Text comparison also makes the tab-key checks below case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports BusinessBdgTarifa = Cyrinex.Expertis.Business.Bodega.BdgTarifa

Public Class BdgTarifa
    Inherits SimpleMnto

#Region "Form"

    Protected Overridable Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skips the enum binding and tab setup while the form is hosted in the designer.
        If DesignMode Then
            Return
        End If

        LoadEnums()
        SettingForm()

    End Sub

#End Region

#Region "Setting Form"
    ''' <summary>
    ''' Configura la entidad
    ''' </summary>
    Protected Overridable Sub SettingForm()
        LastUsedDescFields = "DescTarifa"

        ' The tab stays hidden until the first navigation or type change calls GestionPictures.
        TabConfiguraTarifa.Visible = False
    End Sub

#End Region

#Region "Enums Load"

    ''' <summary>
    ''' Carga las listas de valores
    ''' </summary>
    ''' <remarks>Se cargan los tipos de tarifa</remarks>
    Protected Overridable Sub LoadEnums()
        cmbTipoTarifa.DataSource = New EnumData("enumBdgTipoTarifa")
    End Sub

#End Region

#Region "Business"
    Protected Overridable Sub BdgTarifa_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        GestionPictures()
    End Sub

    Protected Overridable Sub cmbTipoTarifa_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTipoTarifa.ValueChanged
        GestionPictures()
    End Sub

    ''' <summary>
    ''' Ajusta las pestañas para mostrar los datos necesarios
    ''' </summary>
    Protected Overridable Sub GestionPictures()
        If Not TabConfiguraTarifa.Visible Then TabConfiguraTarifa.Visible = True

        ' With no type selected, the tab stays visible but every page in it is hidden.
        If Length(cmbTipoTarifa.Value) > 0 Then
            Dim tbP As Janus.Windows.UI.Tab.UITabPage

            ' Every page is first shown and retitled, then the Select hides all but one, so a type
            ' not listed there leaves every page visible.
            For Each tbP In TabConfiguraTarifa.TabPages
                tbP.TabVisible = True
                tbP.Text = ExpertisApp.Traslate("Configuración")
            Next

            Select Case cmbTipoTarifa.Value
                Case BusinessBdgTarifa.enumBdgTipoTarifa.Formula
                    For Each tbP In TabConfiguraTarifa.TabPages
                        If tbP.Key <> TabPageFormula.Key Then tbP.TabVisible = False
                    Next
                Case BusinessBdgTarifa.enumBdgTipoTarifa.Tramo
                    For Each tbP In TabConfiguraTarifa.TabPages
                        If tbP.Key <> TabPageGrado.Key Then tbP.TabVisible = False
                    Next
                ' Both variable-based types share the same variables page.
                Case BusinessBdgTarifa.enumBdgTipoTarifa.Variables, BusinessBdgTarifa.enumBdgTipoTarifa.VariablesTramo
                    For Each tbP In TabConfiguraTarifa.TabPages
                        If tbP.Key <> TabPageVariables.Key Then tbP.TabVisible = False
                    Next
            End Select
        Else
            For Each tbP As Janus.Windows.UI.Tab.UITabPage In TabConfiguraTarifa.TabPages
                tbP.TabVisible = False
            Next
        End If

    End Sub

    Protected Overridable Sub cmdValidate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdValidate.Click
        Dim Result As New BusinessBdgTarifa.StScriptValidate(CStr(CurrentRow("IDTarifa")), txtTextoFormula.Text)
        ExpertisApp.ExecuteTask(Of BusinessBdgTarifa.StScriptValidate)(AddressOf BusinessBdgTarifa.ScriptValidate, Result)
        ' This message is shown whenever ExecuteTask returns without throwing.
        ExpertisApp.GenerateMessage("Comprobación de sintaxis correcta.", MessageBoxButtons.OK, MessageBoxIcon.Information, ExpertisApp.Title)
    End Sub

#End Region

End Class
