' Adapts the inherited entry form for weighbridge readings: at construction it sets up the lookup
' grids and hides several fields and tabs, and at run time it lets the operator apply a fixed
' weight offset from the keyboard. Shift with F1–F4 adds 1000–4000 and Shift with F5–F8 subtracts
' 1000–4000; the offset is held in mdblExtra and echoed in LblExtra. When the scale is read, the
' raw reading goes into the current row, and only the on-screen control shows the adjusted value.
' Moving to another record resets the offset to zero.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP

Public Class BdgEntradaB
    Inherits BdgEntrada

    ''' <summary>
    ''' Offset added to displayed scale readings; zero means no adjustment. Only the key handler
    ''' sets it, and navigation or Shift+Escape resets it.
    ''' </summary>
    Private mdblExtra As Double

    ''' <summary>
    ''' PersonalizarDiseñoEntradaBascula must run after InitializeComponent, because it sets
    ''' properties on controls that the designer code creates.
    ''' </summary>
    Public Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        PersonalizarDiseñoEntradaBascula()
    End Sub

    Private Sub BdgEntradaB_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Keys pressed without Shift are ignored here, so plain function keys keep whatever
        ' meaning the base form gives them.
        If e.Shift Then

            ' Only these nine keys act; any other key with Shift leaves the offset and label as
            ' they were.
            Select Case e.KeyCode
                Case Keys.F1
                    mdblExtra = 1000
                    LblExtra.Text = "F1"
                Case Keys.F2
                    mdblExtra = 2000
                    LblExtra.Text = "F2"
                Case Keys.F3
                    mdblExtra = 3000
                    LblExtra.Text = "F3"
                Case Keys.F4
                    mdblExtra = 4000
                    LblExtra.Text = "F4"
                Case Keys.F5
                    mdblExtra = -1000
                    LblExtra.Text = "F5"
                Case Keys.F6
                    mdblExtra = -2000
                    LblExtra.Text = "F6"
                Case Keys.F7
                    mdblExtra = -3000
                    LblExtra.Text = "F7"
                Case Keys.F8
                    mdblExtra = -4000
                    LblExtra.Text = "F8"
                ' Shift+Escape clears both the offset and its indicator, returning readings to the
                ' raw scale value.
                Case Keys.Escape
                    mdblExtra = 0
                    LblExtra.Text = String.Empty
            End Select
        End If
    End Sub

    ''' <summary>
    ''' After the control passes validation, its value is copied into the row's Bruto column, so a
    ''' typed gross weight replaces any earlier scale reading.
    ''' </summary>
    Private Sub FwiBruto_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles FwiBruto.Validated
        Me.CurrentRow.Item("Bruto") = Me.FwiBruto.Value
    End Sub

    ''' <summary>
    ''' Stores the raw reading but displays it with the offset; for example, a reading of 12500
    ''' after Shift+F5 puts 12500 in Bruto and shows 11500 in NtbBrutoB.
    ''' </summary>
    Protected Overrides Sub btnBruto_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dblPeso As Double

        dblPeso = General.LeerPesoBascula
        Me.CurrentRow.Item("Bruto") = dblPeso
        NtbBrutoB.Value = (dblPeso + mdblExtra)
    End Sub

    ''' <summary>
    ''' Same pattern as the gross reading: the Neto column gets the raw reading, while FwiNeto shows
    ''' the reading plus the offset.
    ''' </summary>
    Protected Overrides Sub btnNeto_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dblPeso As Double

        dblPeso = General.LeerPesoBascula
        Me.CurrentRow.Item("Neto") = dblPeso
        FwiNeto.Value = (dblPeso + mdblExtra)
    End Sub

    ''' <summary>
    ''' The base navigation logic runs first, then the offset is cleared so it is not applied to the
    ''' next record.
    ''' </summary>
    Protected Overrides Sub BdgEntrada_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs)
        MyBase.BdgEntrada_Navigated(sender, e)
        LblExtra.Text = String.Empty
        mdblExtra = 0
    End Sub


    Private Sub PersonalizarDiseñoEntradaBascula()
        ' Variety grid: IDVariedad is searched in BdgVariedad by IdVariedad, with DescVariedad as
        ' its selected column.
        jsgVariedades.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns( _
            New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() _
                {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn( _
                     "IDVariedad", _
                     "BdgVariedad", _
                     "IdVariedad", _
                     New Cyrinex.Expertis.Engine.UI.ASSelectedColumns( _
                         New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() _
                             {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn( _
                                  "DescVariedad", _
                                  "DescVariedad")})) _
                 })
        ' Plot grid: CFinca is searched in BdgFinca, with IDFinca and DescFinca as the two
        ' selected columns.
        jsgFincas.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns( _
            New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() _
                {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn( _
                     "CFinca", _
                     "BdgFinca", _
                     "CFinca", _
                     New Cyrinex.Expertis.Engine.UI.ASSelectedColumns( _
                         New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() _
                             {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn( _
                                  "IDFinca", "IDFinca"), _
                              New Cyrinex.Expertis.Engine.UI.ASSelectedColumn( _
                                  "DescFinca", "DescFinca")})) _
                 })
        ' Two search columns: IDCartillista against BdgCartillista, and NCartilla against
        ' BdgCartillistaVendimia with the frmBdgCartillistaDisponibleVendimia form, which also
        ' returns IDCartillista and DescCartillista.
        jsgCartillista.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns( _
                    New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() _
                        {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn( _
                             "IDCartillista", _
                             "BdgCartillista", _
                             "IDCartillista", _
                             New Cyrinex.Expertis.Engine.UI.ASSelectedColumns( _
                                      New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() _
                                      {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn( _
                                        "DescCartillista", "DescCartillista")})), _
                         New Cyrinex.Expertis.Engine.UI.AdvSearchColumn( _
                             "NCartilla", _
                             "BdgCartillistaVendimia", _
                             "NCartilla", _
                             New Cyrinex.Expertis.Engine.UI.ASSelectedColumns( _
                                      New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() _
                                      {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn( _
                                        "IDCartillista", "IDCartillista"), _
                                       New Cyrinex.Expertis.Engine.UI.ASSelectedColumn( _
                                        "DescCartillista", "DescCartillista")}), _
                            "frmBdgCartillistaDisponibleVendimia")})
        ' The deposit grid searches IDDeposito in BdgDeposito and has no selected columns.
        jsgDepositos.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns( _
      New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() _
          {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn( _
               "IDDeposito", _
               "BdgDeposito", _
               "IDDeposito") _
           })
        'Sobre escribimos las propiedades ya que tenemos diseños diferentes

        FwiBruto.Visible = False
        ' The declared-weight field is relabelled as the net weight.
        lblfwiDeclarado.Text = "Neto"
        lblFwiNeto.Visible = False
        FwiNeto.Visible = False
        lblfwiBrutoB.Visible = False
        ' These four tabs are hidden.
        UiTabPage2.TabVisible = False
        TabPagepicDepositos.TabVisible = False
        TabPagepicAnalisis.TabVisible = False
        UiTabPageAgricultura.TabVisible = False

        ntxtPeso.Visible = False
        lblPeso.Visible = False
    End Sub

End Class
