''' <summary>
''' The contact people of a project's offer (budget, tbObraPresupContactos): each with its id
''' (IDPersona), name, phones, position and whether it is the default one, the offer (IDPresup) and
''' client it belongs to, and the contact person of the master it stands for (IDPersonaContacto),
''' which 227's MntoGestionContactos lists.
''' </summary>
Public Class ObraPresupContactos
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbObraPresupContactos"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

End Class
