' Lets the user view and change the folder stored in the PATHIMPORT parameter. On load, the
' parameter row is read and its Valor is shown in the text box, and the user may type a path or
' pick one with the folder dialog. On accept, ValidarPath first checks the trimmed path and may
' create the folder and copy the NombreFichero file into it from the application folder. Only
' after that is the row's Valor updated and saved. NombreFichero must be set before accepting,
' since the copy uses it.
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports System.IO
Imports Cyrinex.Expertis.Business.General

Public Class frmParametrizacion

    Private mNombreFichero As String
    Public Property NombreFichero() As String
        Get
            Return Me.mNombreFichero
        End Get
        Set(ByVal value As String)
            Me.mNombreFichero = value
        End Set
    End Property

    ''' <summary>
    ''' Holds the PATHIMPORT rows read on load; cmbAceptar_Click edits and saves this same table.
    ''' </summary>
    Private mdtParamPath As DataTable

    Private Sub frmParametrizacion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.mdtParamPath = New Parametro().SelOnPrimaryKey("PATHIMPORT")

        ' With no parameter row the text box stays empty.
        If Me.mdtParamPath.Rows.Count > 0 Then
            Me.txtPath.Text = CStr(Me.mdtParamPath.Rows(0).Item("Valor"))
        End If
    End Sub

    Private Sub cmbSelPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSelPath.Click

        If Me.FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.txtPath.Text = Me.FolderBrowserDialog1.SelectedPath
        End If

    End Sub

    ''' <summary>
    ''' Returns False only when the user declines to create a missing folder. Otherwise the folder
    ''' exists, the file is in it (a copy already there, which may hold the user's data, is kept)
    ''' and it returns True.
    ''' </summary>
    Private Function ValidarPath(ByVal Path As String) As Boolean

        If Not Directory.Exists(Path) Then
            
            'Si no existe el directorio para guardar el fichero
            If ExpertisApp.GenerateMessage("La Ruta indicada no existe. ¿Desea crearla?", _
                MessageBoxButtons.YesNo, _
                MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                Dim miruta As String

                Directory.CreateDirectory(Path)

                ' Adds a separator only when the path does not already end in one, e.g. "C:\Imp"
                ' becomes "C:\Imp\" while "C:\Imp\" is kept as is.
                If InStrRev(Path, "\") <> Path.Length Then
                    miruta = Path + "\"
                Else
                    miruta = Path
                End If
                miruta = miruta + Me.mNombreFichero
                File.Copy(ExpertisApp.Path + "\" + Me.mNombreFichero, miruta)

                Return True

            Else
                Return False
            End If

        Else
            Dim miruta As String

            If InStrRev(Path, "\") <> Path.Length Then
                miruta = Path + "\"
            Else
                miruta = Path
            End If
            miruta = miruta + Me.mNombreFichero
            If Not File.Exists(miruta) Then File.Copy(ExpertisApp.Path + "\" + Me.mNombreFichero, miruta)

            Return True

        End If

    End Function

    Private Sub cmbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAceptar.Click

        If ValidarPath(Trim(Me.txtPath.Text)) Then

            ' With no parameter row nothing is saved and the form stays open, though ValidarPath
            ' may already have created the folder and copied the file.
            If Me.mdtParamPath.Rows.Count > 0 Then
                Me.mdtParamPath.Rows(0).Item("Valor") = Trim(Me.txtPath.Text)

                Dim ClsParametro As New Parametro
                ClsParametro.Update(Me.mdtParamPath)

                Me.Close()

            End If

        End If

    End Sub

    Private Sub cmbCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCancelar.Click

        ' Closes without saving any change to the path.
        Me.Close()

    End Sub

End Class
