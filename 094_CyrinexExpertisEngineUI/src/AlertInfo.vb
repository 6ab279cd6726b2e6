' Builds an alert record from one data row by copying its columns into public fields. Only
' Message, IDRecord and ProgramAlias are checked for DBNull; a null in any other column makes its
' cast throw InvalidCastException.
#Region " Imports "

Imports System.Guid
Imports System.String
Imports System.Data

#End Region

Friend Class AlertInfo

#Region " Class-level declarations "

    Public ID As Guid
    Public Description As String
    Public DatabaseName As String
    Public Text As String
    Public CreationDate As Date
    Public UserName As String

    Public EntityID As Guid
    Public EntityName As String
    Public RecordID As String
    Public Checked As Boolean
    Public ProgramID As String

#End Region

#Region " Public interface "

    Public Sub New(ByVal alertData As DataRow)
        Me.ID = CType(alertData("IdAlertMessage"), Guid)
        Me.Description = DirectCast(alertData("Description"), String)
        Me.DatabaseName = DirectCast(alertData("BaseDatos"), String)
        If Not alertData.IsNull("Message") Then Me.Text = DirectCast(alertData("Message"), String)
        Me.CreationDate = DirectCast(alertData("SendDate"), Date)
        Me.UserName = DirectCast(alertData("CUsuario"), String)
        Me.EntityID = CType(alertData("IDEntidad"), Guid)
        Me.EntityName = DirectCast(alertData("Entidad"), String)
        If Not alertData.IsNull("IDRecord") Then
            Me.RecordID = DirectCast(alertData("IDRecord"), String)
        Else
            ' A null IDRecord becomes an empty string, while a null Message or ProgramAlias leaves
            ' Text or ProgramID as Nothing.
            Me.RecordID = ""
        End If
        Me.Checked = DirectCast(alertData("Checked"), Boolean)
        If Not alertData.IsNull("ProgramAlias") Then
            ' CStr converts whatever type the column holds, whereas the DirectCast calls need the
            ' value to already be a String.
            Me.ProgramID = CStr(alertData("ProgramAlias"))
        End If
    End Sub

#End Region
End Class
