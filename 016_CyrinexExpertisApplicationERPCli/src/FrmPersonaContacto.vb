''' <summary>
''' The contact people of a customer or a supplier (MntoClientes' "Persona de Contacto"): a grid of
''' the entity's contacts (ClientePersonaContacto or ProveedorPersonaContacto) of the one given;
''' new contacts are the one's, Aceptar keeps the changes.
''' </summary>
Public Class FrmPersonaContacto

    ''' <summary>Whose contacts are shown.</summary>
    Public Enum TipoContacto
        Cliente = 0
        Proveedor = 1
        ' The contacts of a customer's project or rental (003): the project is given in Descripcion.
        Obra = 2
    End Enum

    ''' <summary>The kind of customer whose contacts are shown (a customer, or a distributor of another).</summary>
    Public Enum TipoCliente
        Cliente = 0
        Distribuidor = 1
    End Enum

    Private mCampo As String
    Private mID As String

    ''' <summary>Shows, modally, the contacts of the customer or supplier ID (its name, Descripcion, in the title).</summary>
    Public Sub AbrirPersonaContacto(ByVal tipo As TipoContacto, ByVal ID As String, Optional ByVal Descripcion As String = Nothing, _
                                    Optional ByVal cliente As TipoCliente = TipoCliente.Cliente)
        mID = ID
        With GridContactos
            If tipo = TipoContacto.Obra Then
                mCampo = "IDObra"
                mID = Descripcion
                .EntityName = "ObraPersonaContacto"
                .ViewName = "tbObraPersonaContacto"
                Dim fObra As New Filter
                fObra.Add(New NumberFilterItem(mCampo, CInt(Descripcion)))
                .Filter = fObra
                .DataSource = New Cyrinex.Expertis.Engine.BE.DataEngine().Filter(.ViewName, fObra)
            ElseIf tipo = TipoContacto.Proveedor Then
                mCampo = "IDProveedor"
                .EntityName = "ProveedorPersonaContacto"
                .ViewName = "tbProveedorPersonaContacto"
            Else
                mCampo = "IDCliente"
                .EntityName = "ClientePersonaContacto"
                .ViewName = "tbClientePersonaContacto"
            End If
            If tipo <> TipoContacto.Obra Then
                Dim f As New Filter
                f.Add(New StringFilterItem(mCampo, ID))
                .Filter = f
            End If
        End With
        Me.Text = "Personas de Contacto - " & ID & If(Length(Descripcion) > 0 AndAlso tipo <> TipoContacto.Obra, " - " & Descripcion, String.Empty)
        Me.ShowDialog()
    End Sub

    Private Sub GridContactos_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridContactos.AddingRecord
        ' A new contact is the shown customer's (or supplier's).
        If Length(GridContactos.Value(mCampo)) = 0 Then GridContactos.Value(mCampo) = mID
    End Sub

    Private Sub CmbAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbAceptar.Click
        UpdateData(True)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

End Class
