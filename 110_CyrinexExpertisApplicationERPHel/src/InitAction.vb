' When logged in, a FormClosed handler is attached to every form open at that moment. The first
' time one of them closes while a form named "Shell" is open, a Help command is added to the
' shell's "mnuHelp" menu, plus an Online Support command when ExpertisSAAS returns true. The flag
' mMenuAdded stops the menu from being added again on later closes. Option Compare Text makes the
' "Shell" and "MenuBar" name checks case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports System.Windows.Forms
Imports Janus.Windows.UI.CommandBars


Public Class InitAction
    Implements Cyrinex.Expertis.Engine.ILoginAction

    ''' <summary>
    ''' Set once the Help item has been inserted, so later form closes skip the search.
    ''' </summary>
    Private mMenuAdded As Boolean

    Public Function Logged(ByVal session As Cyrinex.Expertis.Engine.TokenInfo) As Boolean Implements Cyrinex.Expertis.Engine.ILoginAction.Logged

        ' Only forms already open at login get the handler; forms opened afterwards never trigger
        ' the menu insertion.
        For Each frm As Form In System.Windows.Forms.Application.OpenForms
            AddHandler frm.FormClosed, AddressOf frm_FormClosed
        Next

        Return True
    End Function

    Private Sub frm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)
        Dim frm As Form = Nothing

        ' The closing form may be any form, so the shell is looked up by name rather than taken
        ' from sender.
        For Each openedForm As Form In System.Windows.Forms.Application.OpenForms
            If openedForm.Name = "Shell" Then
                frm = openedForm
                Exit For
            End If
        Next
        If Not frm Is Nothing AndAlso Not mMenuAdded Then
            For Each ctrl As Control In frm.Controls
                If TypeOf (ctrl) Is UIRebar Then
                    For Each ctrlI As Control In ctrl.Controls
                        ' The MenuBar control found inside the rebar is passed on as the command
                        ' bar that owns "mnuHelp".
                        If ctrlI.Name = "MenuBar" Then
                            'Menú Ayuda
                            AddMenuItem(ctrlI)
                            mMenuAdded = True
                            ' Without SaaS, this Exit For ends the inner loop after the Help item
                            ' only.
                            If Not New Business.General.Parametro().ExpertisSAAS() Then Exit For

                            'Menú Soporte Online
                            AddMenuItemOnlineHelp(ctrlI)

                            Exit For
                        End If
                    Next
                End If
            Next
        End If
    End Sub

    'Menú Ayuda
    Private Sub AddMenuItem(ByVal commandBar As Janus.Windows.UI.CommandBars.UICommandBar)
        If Not commandBar Is Nothing Then
            ' The separator goes in at position 0 first, so inserting the new item at 0 afterwards
            ' leaves the item on top and the separator under it.
            commandBar.Commands("mnuHelp").Commands.Insert(0, New Janus.Windows.UI.CommandBars.UICommand("-", "-", Janus.Windows.UI.CommandBars.CommandType.Separator))
            Dim newItem As Janus.Windows.UI.CommandBars.UICommand = New Janus.Windows.UI.CommandBars.UICommand("CIHELP", ExpertisApp.Traslate("Ayuda"))
            newItem.Icon = UI.ExpertisApp.GetIcon("help2.ico", Nothing)
            commandBar.Commands("mnuHelp").Commands.Insert(0, newItem)
            AddHandler newItem.Click, AddressOf cmmndHelp_Click
        End If
    End Sub
    Private Sub cmmndHelp_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs)
        Dim frm As FormBase = UI.ExpertisApp.OpenForm("CIHELP", Nothing, Nothing, Nothing)
    End Sub

    'Menú Soporte Online
    Private Sub AddMenuItemOnlineHelp(ByVal commandBar As Janus.Windows.UI.CommandBars.UICommandBar)
        If Not commandBar Is Nothing Then
            ' With Help at 0 and a separator at 1, inserting a separator at 1 and then this item
            ' at 1 gives Help, Online Support, separator, separator, then the original items.
            commandBar.Commands("mnuHelp").Commands.Insert(1, New Janus.Windows.UI.CommandBars.UICommand("-", "-", Janus.Windows.UI.CommandBars.CommandType.Separator))
            Dim newItem As Janus.Windows.UI.CommandBars.UICommand = New Janus.Windows.UI.CommandBars.UICommand("CIONLINEHELP", ExpertisApp.Traslate("Soporte Online"))
            newItem.Icon = UI.ExpertisApp.GetIcon("user_headset.ico", Nothing)
            commandBar.Commands("mnuHelp").Commands.Insert(1, newItem)
            AddHandler newItem.Click, AddressOf cmmndOnlineHelp_Click
        End If
    End Sub
    Private Sub cmmndOnlineHelp_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs)
        Dim frm As FormBase = UI.ExpertisApp.OpenForm("CIONLINEHELP", Nothing, Nothing, Nothing)
    End Sub
End Class
