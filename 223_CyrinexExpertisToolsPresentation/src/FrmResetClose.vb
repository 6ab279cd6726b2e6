' Both buttons look for the open form named FrmMain, tell it to restart or stop its actions, and
' then hide this form. Option Compare Text makes the name match ignore case.
Option Compare Text
Public Class FrmResetClose
    
    Private Sub BtnReinicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReinicar.Click
        ' Vuelve a arrancar la presentación
        Dim LstForms = From Frm In Application.OpenForms() Where CType(Frm, Form).Name = "FrmMain"
        ' This takes the first match, so FrmMain must be open.
        CType(LstForms(0), FrmMain).ResetActions()
        Me.Visible = False
    End Sub


    Private Sub BtnCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCerrar.Click
        ' Para la ejecución de acciones
        Dim LstForms = From Frm In Application.OpenForms() Where CType(Frm, Form).Name = "FrmMain"
        CType(LstForms(0), FrmMain).StopActions()
        Me.Visible = False
    End Sub
End Class
