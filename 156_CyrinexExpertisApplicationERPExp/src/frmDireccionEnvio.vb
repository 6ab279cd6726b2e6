' Shows one shipping address, with its warehouse, in a dialog and lets the user switch to another
' address of the same customer through an advanced search. The caller sets mlngIDDireccion and
' mstrIDCliente before the form loads. Load fills the fields for the starting address,
' SelectionChanged refills them after each new pick, and Info sets the default-address text and
' warehouse warnings. The result goes back through the public fields: OK keeps the last chosen ID,
' and Cancel zeroes it. Option Compare Text makes string comparisons in the file ignore case.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business

Public Class frmDireccionEnvio
    Inherits FormBase

    ''' <summary>
    ''' Holds both the input and the output. Load reads it to show the starting address, a selection
    ''' overwrites it, and Cancel resets it to 0.
    ''' </summary>
    Public mlngIDDireccion As Long
    ''' <summary>
    ''' Set to Ok only by cmdOK and to Cancel only by cmdCancel. Closing the form any other way
    ''' leaves whatever value it already held.
    ''' </summary>
    Public mResultado As MsgBoxResult
    ''' <summary>
    ''' When this is empty or Nothing (Len returns 0), cmdOpen does nothing and no customer filter
    ''' is added to the search.
    ''' </summary>
    Public mstrIDCliente As String

    Private WithEvents msctDireccion As AdvancedSearch

    ''' <summary>
    ''' Returns the rows of the view for one IDDireccion. Callers check for Nothing and for zero
    ''' rows before they read row 0.
    ''' </summary>
    Private Function ObtenerDatosEnvio(ByVal lngIDDireccion As Long) As DataTable
        Dim DE As New DataEngine
        Dim dt As DataTable

        dt = DE.Filter("vFrmClienteDireccionEnvioAlmacen", New NumberFilterItem("IDDireccion", lngIDDireccion), Nothing, Nothing, False, False)

        DE = Nothing

        Return dt
    End Function

    ''' <summary>
    ''' Clears both icons and the warehouse label first, so a warning left from an earlier address
    ''' is not shown for the new one. When dt has no rows, lblInfo keeps its previous text.
    ''' </summary>
    Private Sub Info(ByVal dt As DataTable)

        imgInfo2.Visible = False
        imgInfo3.Visible = False
        lblInfoAlmacen.Text = Nothing

        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            If CBool(dt.Rows(0)("Predeterminada")) Then
                lblInfo.Text = "La dirección de envío actual es la predeterminada."
            Else
                lblInfo.Text = "La dirección de envío actual no es la predeterminada."
            End If

            'Advertencias del almacen
            If Len(dt.Rows(0)("IDAlmacen") & vbNullString) = 0 Then
                imgInfo3.Visible = True
                lblInfoAlmacen.Text = "La dirección de envío no tiene asociado ningún almacén."
            ElseIf Not dt.Rows(0)("Empresa") Then
                imgInfo3.Visible = True
                lblInfoAlmacen.Text = "El almacén no pertenece a la empresa."
            ElseIf Not dt.Rows(0)("Activo") Then
                imgInfo3.Visible = True
                lblInfoAlmacen.Text = "El almacén no está activo."
            ElseIf CBool(dt.Rows(0)("Bloqueado")) Then
                imgInfo3.Visible = True
                lblInfoAlmacen.Text = "El almacén está bloqueado."
            ElseIf CBool(dt.Rows(0)("Deposito")) Then
                imgInfo2.Visible = True
                lblInfoAlmacen.Text = "El almacén es de depósito."
            End If

        End If
    End Sub

    Private Sub msctDireccion_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles msctDireccion.SelectionChanged
        On Error GoTo Err_Manager

        ' Only the first selected row is used. The fields reload only when its ID differs from the
        ' current one. An empty selection makes Rows(0) fail, which Err_Manager catches silently.
        If mlngIDDireccion <> e.Selected.Rows(0).Item("IDDireccion") Then
            mlngIDDireccion = CLng(e.Selected.Rows(0).Item("IDDireccion"))
            Dim dt As DataTable

            dt = ObtenerDatosEnvio(mlngIDDireccion)
            If Not dt Is Nothing Then
                If dt.Rows.Count > 0 Then
                    ' Only the address and warehouse fields are refilled here. The customer fields
                    ' keep the values Load set.
                    fwiRazonSocial.Text = dt.Rows(0)("RazonSocial") & vbNullString
                    fwiDireccion.Text = dt.Rows(0)("Direccion") & vbNullString
                    fwiCodigoPostal.Text = dt.Rows(0)("CodPostal") & vbNullString
                    fwiPoblacion.Text = dt.Rows(0)("Poblacion") & vbNullString
                    fwiProvincia.Text = dt.Rows(0)("Provincia") & vbNullString
                    fwiTelefono.Text = dt.Rows(0)("Telefono") & vbNullString
                    fwiFax.Text = dt.Rows(0)("Fax") & vbNullString
                    FwiEmail.Text = dt.Rows(0)("Email") & vbNullString

                    fwiIDAlmacen.Text = dt.Rows(0)("IDAlmacen") & vbNullString
                    fwiDescAlmacen.Text = dt.Rows(0)("DescAlmacen") & vbNullString

                    Info(dt)
                Else
                End If
            Else
            End If
        Else
        End If

Salir:
        Exit Sub
Err_Manager:
        Resume Salir
    End Sub

    Private Sub Me_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        msctDireccion = Nothing
    End Sub

    Private Sub msctDireccion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo Err_Manager

        lblInfo.Text = Nothing
        lblInfoAlmacen.Text = Nothing

        imgInfo2.Visible = False
        imgInfo3.Visible = False

        ' Places imgInfo3 exactly over imgInfo2. Info makes at most one of them visible at a time.
        imgInfo3.Left = imgInfo2.Left
        imgInfo3.Top = imgInfo2.Top
        imgInfo3.Width = imgInfo2.Width
        imgInfo3.Height = imgInfo2.Height

        ' The search is created here, so cmdOpen and the search events depend on Load having run.
        msctDireccion = New AdvancedSearch
        msctDireccion.EntityName = "ClienteDireccion"

        Dim dt As DataTable
        dt = ObtenerDatosEnvio(mlngIDDireccion)
        If Not dt Is Nothing Then
            If dt.Rows.Count > 0 Then
                fwiIDCliente.Text = dt.Rows(0)("IDCliente") & vbNullString
                fwiDescCliente.Text = dt.Rows(0)("DescCliente") & vbNullString

                fwiRazonSocial.Text = dt.Rows(0)("RazonSocial") & vbNullString
                fwiDireccion.Text = dt.Rows(0)("Direccion") & vbNullString
                fwiCodigoPostal.Text = dt.Rows(0)("CodPostal") & vbNullString
                fwiPoblacion.Text = dt.Rows(0)("Poblacion") & vbNullString
                fwiProvincia.Text = dt.Rows(0)("Provincia") & vbNullString
                fwiTelefono.Text = dt.Rows(0)("Telefono") & vbNullString
                fwiFax.Text = dt.Rows(0)("Fax") & vbNullString
                FwiEmail.Text = dt.Rows(0)("Email") & vbNullString

                fwiIDAlmacen.Text = dt.Rows(0)("IDAlmacen") & vbNullString
                fwiDescAlmacen.Text = dt.Rows(0)("DescAlmacen") & vbNullString

                'mostramos los ico
                Info(dt)

            Else
            End If
        Else
        End If

        If Len(mstrIDCliente) > 0 Then
            Dim f As Filter
            f = New Filter
            f.Add(New StringFilterItem("IDCliente", FilterOperator.Equal, mstrIDCliente))
            f.Add(New NumberFilterItem("Tipo", FilterOperator.Equal, 0))
        Else
        End If

Salir:
        Exit Sub
Err_Manager:
        Resume Salir
    End Sub

    Private Sub cmdOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOpen.Click
        ' Without a customer, the button does nothing.
        If Len(mstrIDCliente) > 0 Then
            msctDireccion.Open()
        Else
        End If
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        mResultado = MsgBoxResult.Ok
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Zeroing the ID means the caller cannot take an address the user only browsed as the one
        ' chosen.
        mlngIDDireccion = 0
        mResultado = MsgBoxResult.Cancel
        Me.Close()
    End Sub

    Private Sub msctDireccion_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles msctDireccion.SetPredefinedFilter
        If Len(mstrIDCliente) > 0 Then
            ' Limits every search to this customer's rows with Tipo equal to 0.
            e.Filter.Add(New StringFilterItem("IDCliente", FilterOperator.Equal, mstrIDCliente))
            e.Filter.Add(New NumberFilterItem("Tipo", FilterOperator.Equal, 0))
        Else
        End If
    End Sub
End Class
