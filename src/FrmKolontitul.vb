''' <summary>
''' A settings form for choosing which items go into a printed header block and for previewing them.
''' Load copies the shared print flags and the saved text into the check boxes and the text box.
''' Each box's handler writes its state back to the matching flag and calls MakeKolontitul, which
''' rebuilds the sample preview in Label2. Save checks the custom text, then writes each flag as "1"
''' or "0" and the trimmed text to the private ini file gBCCASSETFileName under section gAppName.
''' </summary>
Public Class FrmKolontitul

    Private Sub FrmKolontitul_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label2.Text = ""

        ' Setting Checked raises CheckedChanged only when the value changes, so the handler and
        ' the preview rebuild run only for boxes that end up checked.
        If blnPrint_N_PS = True Then
            chkN_PS.Checked = True
        Else
            chkN_PS.Checked = False
        End If

        If blnPrint_N_Page = True Then
            chkN_Page.Checked = True
        Else
            chkN_Page.Checked = False
        End If

        If blnPrint_TELEX = True Then
            chkTELEX.Checked = True
        Else
            chkTELEX.Checked = False
        End If

        ' sPrint_Text must not be Nothing here. Text that is only blanks leaves the box unchecked
        ' and the text box untouched.
        If sPrint_Text.Trim.Length > 0 Then
            chkText.Checked = True
            tbText.Text = sPrint_Text
        End If
    End Sub

    Private Sub chkN_PS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkN_PS.CheckedChanged
        If chkN_PS.Checked = True Then
            blnPrint_N_PS = True
        Else
            blnPrint_N_PS = False
        End If
        MakeKolontitul()
    End Sub

    Private Sub chkN_Page_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkN_Page.CheckedChanged
        If chkN_Page.Checked = True Then
            blnPrint_N_Page = True
        Else
            blnPrint_N_Page = False
        End If
        MakeKolontitul()
    End Sub

    Private Sub chkTELEX_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTELEX.CheckedChanged
        If chkTELEX.Checked = True Then
            blnPrint_TELEX = True
        Else
            blnPrint_TELEX = False
        End If
        MakeKolontitul()
    End Sub

    Private Sub MakeKolontitul()
        Label2.Text = ""

        ' The PS number and the client identifier share the first line. The custom text and the
        ' page number each start a new line, so with only PS and page on, Label2 shows two lines.
        If blnPrint_N_PS Then
            Label2.Text = " ВБК по УК ( ПС ) № 05010001/" + gBankRegNumber + "/1/0 "
        End If

        If blnPrint_TELEX Then
            Label2.Text = Label2.Text & " Базовый идентификатор Клиента Банка 123456789012"
        End If

        ' This reads the check box, not sPrint_Text, and adds a fixed placeholder rather than the
        ' typed text.
        If chkText.Checked Then
            Label2.Text = Label2.Text & vbNewLine & " Произвольный текст"
        End If

        If blnPrint_N_Page Then
            Label2.Text = Label2.Text & vbNewLine & " Страница 2 из 5 "
        End If
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' The save stops if the custom text box is checked but blank.
        If chkText.Checked And tbText.Text.Trim().Length = 0 Then
            BCCAS.Message.Warning("Укажите произвольный текст.", Me.Text)
            tbText.Focus()
            Exit Sub
        End If
        ' Any error from SetPrivateIni jumps to FileErr and skips the remaining writes.
        On Error GoTo FileErr
        If blnPrint_N_Page = True Then
            SetPrivateIni(gAppName, "VBKPrintNPage", "1", gBCCASSETFileName)
        Else
            SetPrivateIni(gAppName, "VBKPrintNPage", "0", gBCCASSETFileName)
        End If
        On Error GoTo 0
        On Error GoTo FileErr
        If blnPrint_N_PS = True Then
            SetPrivateIni(gAppName, "VBKPrintNPS", "1", gBCCASSETFileName)
        Else
            SetPrivateIni(gAppName, "VBKPrintNPS", "0", gBCCASSETFileName)
        End If
        On Error GoTo 0
        On Error GoTo FileErr
        If blnPrint_TELEX = True Then
            SetPrivateIni(gAppName, "VBKPrintTelex", "1", gBCCASSETFileName)
        Else
            SetPrivateIni(gAppName, "VBKPrintTelex", "0", gBCCASSETFileName)
        End If
        On Error GoTo 0
        On Error GoTo FileErr
        ' The text is saved even when its box is unchecked. By then the text box is normally
        ' cleared, so an empty value is stored.
        SetPrivateIni(gAppName, "VBKPrintText", tbText.Text.Trim(), gBCCASSETFileName)
        sPrint_Text = tbText.Text.Trim()
        On Error GoTo 0
        BCCAS.Message.Information("Настройки сохранены.", Me.Text)
        Exit Sub
FileErr:
        Beep()
        MsgBox("Ошибка записи информации в файл " + vbNewLine + gBCCASSETFileName + vbNewLine + Err.Description, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Сообщение об ошибке")
        On Error GoTo 0
    End Sub

    Private Sub chkText_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkText.CheckedChanged
        tbText.Enabled = chkText.Checked
        MakeKolontitul()
    End Sub

    Private Sub tbText_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbText.EnabledChanged
        ' The text box is cleared on disabling unless EnabledChangedByForm returns True.
        If EnabledChangedByForm() Then Exit Sub
        If tbText.Enabled = False Then
            tbText.Text = ""
        End If
    End Sub

End Class
