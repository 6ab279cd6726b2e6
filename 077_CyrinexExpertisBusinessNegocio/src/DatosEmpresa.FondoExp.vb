''' <summary>
''' The Shell's background image for the database in use (xDataBase.Imagen: a file name under the
''' images folder, shown by the Shell at login), chosen from the company data screen (022
''' FrmSelFondoExp).
''' </summary>
Partial Public Class DatosEmpresa

    ''' <summary>The file name of the current database's background image; empty when it has none.</summary>
    <Task()> Public Shared Function ObtenerFondoExp(ByVal data As Object, ByVal services As ServiceProvider) As String
        Dim db As SystemDataObjects.DataBase = BaseDatosActual()
        If db Is Nothing Then Return String.Empty
        Return db.Imagen & String.Empty
    End Function

    ''' <summary>
    ''' Keeps the file name as the current database's background image (an empty name leaves it
    ''' with none); True once it is stored, False when the database in use has no row.
    ''' </summary>
    <Task()> Public Shared Function GrabarFondoExp(ByVal data As String, ByVal services As ServiceProvider) As Boolean
        Dim db As SystemDataObjects.DataBase = BaseDatosActual()
        If db Is Nothing Then Return False
        If Length(data) > 0 Then
            db.Imagen = data
        Else
            db.Imagen = Nothing
        End If
        AdminData.SetData(db, True)
        Return True
    End Function

    Private Shared Function BaseDatosActual() As SystemDataObjects.DataBase
        Dim f As New Filter
        f.Add(New GuidFilterItem("IDBasedatos", AdminData.GetSessionInfo().DataBase.DataBaseID))
        Dim bases As List(Of SystemDataObjects.DataBase) = AdminData.GetListOf(Of SystemDataObjects.DataBase)(f, Nothing, True)
        If bases.Count = 0 Then Return Nothing
        Return bases(0)
    End Function

End Class
