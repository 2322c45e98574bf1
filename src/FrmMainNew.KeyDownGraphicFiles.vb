' Maps keyboard shortcuts on the main form to toolbar actions and MDI child windows, and opens a
' modal dialog from a menu item. The KeyDown handler calls toolActions_ItemClicked with a
' synthesized click for the matching button, so a shortcut follows the same path as a toolbar
' click and only fires when that button is enabled. Digit keys open MDI forms through OpenMDIForm,
' and Shift selects a second form for some digits.
Imports ELSANOR.MDI

Partial Public Class FrmMainNew
    Inherits System.Windows.Forms.Form

    Private Sub FrmMainNew_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Shortcuts are skipped while any of the three combo lists is dropped open, so keys such
        ' as Escape or digits stay with the open list.
        If Not (cmbGroups.DroppedDown Or cmbResidents.DroppedDown Or cmbUK.DroppedDown) Then
            ' KeyData includes modifier bits, so plain D3 and Shift+D3 are different values and
            ' reach different cases.
            Select Case e.KeyData
                Case Keys.Help
                    'МЕНЮ ПОМОЩЬ
                    Return
                Case Keys.F5
                    If btnRefresh.Enabled Then toolActions_ItemClicked(toolActions, New ToolStripItemClickedEventArgs(btnRefresh))
                Case Keys.O Or Keys.Control
                    'Открыть
                    If btnView.Enabled Then toolActions_ItemClicked(toolActions, New ToolStripItemClickedEventArgs(btnView))
                Case Keys.P Or Keys.Control
                    'печать
                    If btnPrint.Enabled Then toolActions_ItemClicked(toolActions, New ToolStripItemClickedEventArgs(btnPrint))
                ' Escape closes the active MDI child if there is one; with no child open, nothing
                ' happens.
                Case Keys.Escape
                    Dim f = GetMDIForm(GetActiveMDIFormType(False))
                    If Not f Is Nothing Then
                        f.Close()
                    End If
                Case Keys.D1
                    OpenMDIForm(MDI.MDIForm.Residents)
                Case Keys.D2
                    OpenMDIForm(MDI.MDIForm.Scheta)
                Case Keys.D3
                    OpenMDIForm(MDI.MDIForm.InPart)
                Case Keys.D3 Or Keys.Shift
                    OpenMDIForm(MDI.MDIForm.InPartBanks)
                Case Keys.D4
                    OpenMDIForm(MDI.MDIForm.Dogovor)
                Case Keys.D5
                    OpenMDIForm(MDI.MDIForm.UK)
                Case Keys.D6
                    OpenMDIForm(MDI.MDIForm.Oplata)
                Case Keys.D7
                    OpenMDIForm(MDI.MDIForm.VO)
                Case Keys.D7 Or Keys.Shift
                    OpenMDIForm(MDI.MDIForm.SVO)
                Case Keys.D8
                    OpenMDIForm(MDI.MDIForm.PD)
                Case Keys.D8 Or Keys.Shift
                    OpenMDIForm(MDI.MDIForm.SPD)
                Case Keys.D0
                    OpenMDIForm(MDI.MDIForm.GraficFiles)


                    '+++++++++++++ ДОБАВИТЬ ++++++++++++++++++++++++++++++
                Case Keys.Add, Keys.Insert, Keys.Shift Or Keys.Oemplus
                    If btnAdd.Enabled Then toolActions_ItemClicked(toolActions, New ToolStripItemClickedEventArgs(btnAdd))

                    '+++++++++++++ ИЗМЕНИТЬ +++++++++++++++++++++++++++++++
                Case Keys.Oemplus
                    If btnEdit.Enabled Then toolActions_ItemClicked(toolActions, New ToolStripItemClickedEventArgs(btnEdit))

                    '++++++++++++++ УДАЛИТЬ +++++++++++++++++++++++++++++++
                Case Keys.OemMinus
                    If btnDelete.Enabled Then toolActions_ItemClicked(toolActions, New ToolStripItemClickedEventArgs(btnDelete))

                    '++++++++++++++ УДАЛИТЬ +++++++++++++++++++++++++++++++
                Case Keys.Delete, Keys.Subtract
                    If btnDelete.Enabled Then toolActions_ItemClicked(toolActions, New ToolStripItemClickedEventArgs(btnDelete))

            End Select
        End If

    End Sub

    Private Sub mnuChangeTypeSaveGraficFiles_Click(sender As Object, e As EventArgs) Handles mnuChangeTypeSaveGraficFiles.Click
        ' The dialog is shown modally, and Using disposes it once ShowDialog returns.
        Using fGraf As New ELSANOR.FrmChangeTypeSaveGraficFiles
            fGraf.ShowDialog()
        End Using

    End Sub


End Class
