' Collects a customer's business name, tax id, country and address/contact fields, validates them,
' and inserts one new address row for the customer through the ClienteDireccion business object.
' Callers set Cliente, DescCliente and optionally CifCliente before showing the form; on Load,
' LoadDatos prefills the text boxes and looks up the customer's country. Accept runs CheckData and
' then SaveData, which writes the row, reads back the customer's highest IDDireccion and copies
' the entered values into fields exposed by read-only properties. Those properties are only filled
' by SaveData, so callers should read them only after a DialogResult of OK. Keys matching a
' button's Tag, plus Escape, F11 and F12, trigger buttons, and holding Ctrl overlays each button
' with its tooltip text.
Option Compare Text
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Negocio

Public Class frmAltaDatosCliente
    Inherits Engine.UI.FormBase

    ''' <summary>
    ''' Customer id supplied through Cliente; it is the filter key in LoadDatos and SaveData and is
    ''' written to the IDCliente column.
    ''' </summary>
    Protected MIDCliente As String
    Protected MDescCliente As String
    Protected MCifCliente As String

    ''' <summary>
    ''' Zero until SaveData succeeds.
    ''' </summary>
    Protected MIDDireccion As Integer

    ''' <summary>
    ''' Filled from the text boxes at the end of SaveData and exposed by the read-only properties;
    ''' before a save they are Nothing.
    ''' </summary>
    Protected mRazonSocial As String
    Protected mCif As String
    Protected mDireccion As String
    Protected mCodigoPostal As String
    Protected mProvincia As String
    Protected mPoblacion As String
    Protected mTelefono As String
    Protected mFax As String

	Public WriteOnly Property Cliente() As String
		Set(ByVal Value As String)
			Me.MIDCliente = Value
		End Set
	End Property
	Public WriteOnly Property DescCliente() As String
		Set(ByVal Value As String)
			Me.MDescCliente = Value
		End Set
	End Property
    ''' <summary>
    ''' The value only prefills TxtCif; SaveData saves TxtCif.Text and does not write it back here.
    ''' </summary>
    Public Property CifCliente() As String
        Get
            Return MCifCliente
        End Get
        Set(ByVal value As String)
            MCifCliente = value
        End Set
    End Property
    Public ReadOnly Property IDDireccion() As Integer
        Get
            Return MIDDireccion
        End Get
    End Property

    Public ReadOnly Property RazonSocial() As String
        Get
            Return Me.mRazonSocial
        End Get
    End Property

    Public ReadOnly Property Direccion() As String
        Get
            Return Me.mDireccion
        End Get
    End Property

    Public ReadOnly Property CodigoPostal() As String
        Get
            Return Me.mCodigoPostal
        End Get
    End Property

    Public ReadOnly Property Provincia() As String
        Get
            Return Me.mProvincia
        End Get
    End Property

    Public ReadOnly Property Poblacion() As String
        Get
            Return Me.mPoblacion
        End Get
    End Property

    Public ReadOnly Property Telefono() As String
        Get
            Return Me.mTelefono
        End Get
    End Property

    Public ReadOnly Property Fax() As String
        Get
            Return Me.mFax
        End Get
    End Property


    Protected Overridable Sub LoadDatos()
        Dim tb As DataTable
        ' An empty input leaves the text box as designed, so the user types the value.
        If Length(Me.MDescCliente) > 0 Then Me.TxtRazonSocial.Text = Me.MDescCliente
        If Length(Me.MCifCliente) > 0 Then Me.TxtCif.Text = Me.MCifCliente
        If Len(Me.MIDCliente) > 0 Then
            ' Only the first matching row is used; if none is found the country stays empty and
            ' CheckData will demand a selection.
            tb = New DataEngine().Filter("VfrmCiClientePais", New FilterItem("IDCliente", Me.MIDCliente), Nothing, Nothing, False, False)
            If Not tb Is Nothing AndAlso tb.Rows.Count > 0 Then
                Me.AdvIDPais.Value = tb.Rows(0)("IDPais")
                Me.ULblDescPais.Text = CStr(tb.Rows(0)("DescPais"))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks run in order (name, tax id, country) and stop at the first failure, so one message is
    ''' shown; address and contact fields may be empty.
    ''' </summary>
    Protected Overridable Function CheckData() As Boolean
        If Length(Me.TxtRazonSocial.Text) = 0 Then
            ExpertisApp.GenerateMessage("Debe introducir una razón social.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        If Length(Me.TxtCif.Text) = 0 Then
            ExpertisApp.GenerateMessage("Debe introducir un cif.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        If Length(Me.AdvIDPais.Value) = 0 Then
            ExpertisApp.GenerateMessage("Debe seleccionar un País.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        Return True
    End Function

    Protected Overridable Sub SaveData()
        Dim TablaDirecciones As DataTable
        Dim DataRow As DataRow
        Dim DetalleDir As DataTable

        Dim Negocio As New ClienteDireccion
        ' AddNew supplies a table whose schema is used to build the new row.
        TablaDirecciones = CType(Negocio.AddNew, DataTable)

        DataRow = TablaDirecciones.NewRow
        DataRow("IDCliente") = Me.MIDCliente
        DataRow("RazonSocial") = Me.TxtRazonSocial.Text
        DataRow("IDPais") = Me.AdvIDPais.Value
        DataRow("Direccion") = TxtDireccion.Text
        DataRow("CodPostal") = TxtCP.Text
        DataRow("Provincia") = TxtProvincia.Text
        DataRow("Poblacion") = TxtPoblacion.Text
        DataRow("Telefono") = TxtTelefono.Text
        DataRow("Fax") = TxtFax.Text
        DataRow("CifCliente") = TxtCif.Text
        ' Envio, Factura and, when the column exists, DomicilioFiscal are all set True for the new
        ' row.
        DataRow("Envio") = True
        DataRow("Factura") = True
        If DataRow.Table.Columns.Contains("DomicilioFiscal") Then
            DataRow("DomicilioFiscal") = True
        End If

        TablaDirecciones.Rows.Add(DataRow)

        Negocio.Update(TablaDirecciones)

        ' Sorting by IDDireccion descending makes row 0 the customer's highest id, taken as the
        ' row just inserted; this needs Update to have stored it, or Rows(0) fails.
        DetalleDir = Negocio.Filter(New StringFilterItem("IDCliente", Me.MIDCliente), "IDDireccion DESC", "IDDireccion")

        Me.MIDDireccion = CType(DetalleDir.Rows(0)("IDDireccion"), Integer)
        Me.mRazonSocial = Me.TxtRazonSocial.Text
        Me.mDireccion = Me.TxtDireccion.Text
        Me.mCodigoPostal = Me.TxtCP.Text
        Me.mProvincia = Me.TxtProvincia.Text
        Me.mPoblacion = Me.TxtPoblacion.Text
        Me.mTelefono = Me.TxtTelefono.Text
        Me.mFax = Me.TxtFax.Text

    End Sub

    ''' <summary>
    ''' Every control in PnlButtons is cast to Button, so any other control type there throws; a
    ''' button whose Tag equals the key is clicked and the loop stops.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        For Each Ctrl As Control In Me.PnlButtons.Controls
            If CType(Ctrl, Button).Tag = keyData Then
                CType(Ctrl, Button).PerformClick()
                Return False
            End If
        Next
        ' Escape cancels the dialog before base key processing runs.
        If keyData = Keys.Escape Then Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    Protected Overridable Sub frmAltaDatosCliente_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Each button without child controls gets a centred label showing its tooltip text; the
        ' Count check stops key repeat from stacking labels. For a 120-wide button and a 100-wide
        ' label, X is 60 - 50 = 10.
        If e.Modifiers = Keys.Control Then
            For Each ctrl As Button In Me.PnlButtons.Controls
                If ctrl.Controls.Count = 0 Then

                    Dim lbl As New Label
                    ctrl.Controls.Add(lbl)
                    lbl.Text = ctrl.ToolTipText
                    lbl.Font = New Font("Verdana", 14, FontStyle.Bold)
                    lbl.BackColor = Color.White
                    lbl.BorderStyle = BorderStyle.FixedSingle
                    lbl.Location = New Point(CType((ctrl.Width / 2) - (lbl.Width / 2), Integer), CType((ctrl.Height / 2) - (lbl.Height / 2), Integer))
                    lbl.BringToFront()
                End If
            Next
        End If
        Select Case e.KeyCode
            Case Keys.Escape
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            ' Focus moves to Accept first so the previously focused control loses focus before the
            ' click handler runs.
            Case Keys.F11
                Me.BtnAceptar.Focus()
                Me.BtnAceptar.PerformClick()
            Case Keys.F12
                Me.BtnCancelar.PerformClick()
        End Select
    End Sub

    Protected Overridable Sub frmAltaDatosCliente_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Releasing Ctrl removes the overlays via QuitarEtiquetas from buttons that carry child
        ' controls.
        If e.KeyCode = Keys.ControlKey Then
            For Each Ctrl As Button In Me.PnlButtons.Controls
                If Ctrl.Controls.Count > 0 Then
                    QuitarEtiquetas(Ctrl)
                End If
            Next
        End If
    End Sub

    Protected Overridable Sub frmAltaDatosCliente_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' In the designer no data is loaded.
        If Me.DesignMode() Then Return
        Me.LoadDatos()

        General.ResizeControls(Me.Controls, True)

    End Sub

    Protected Overridable Sub AdvIDPais_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles AdvIDPais.SetPredefinedFilter
        e.ForcePredefinedFilter = True
    End Sub

    ''' <summary>
    ''' DialogResult becomes OK only after SaveData returns, so an exception while saving leaves the
    ''' dialog open.
    ''' </summary>
    Protected Overridable Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        If Not CheckData() Then Return
        SaveData()
        Me.DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Closes without saving, leaving the output properties unset.
    ''' </summary>
    Protected Overridable Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

End Class
