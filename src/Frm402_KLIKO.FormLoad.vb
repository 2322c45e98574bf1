' Fills the form on load. The month list selects index Now.Month − 2, except in January, where it
' wraps to December (index 11) and the year list selects the previous year by its text instead of
' the last item. Years run from 2004 to the current one. The .SAV name takes characters 1–4 and
' 6–9 of gBankRegNumber, skipping the fifth, and an empty gPathF402 leaves the path empty.
Partial Public Class Frm402_KLIKO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' As Frm402_PTK_PCD_Load: the previous month in the period lists, the file
    ''' gPathF402\&lt;регистрационный номер&gt;.SAV, then the bank grid.
    ''' </summary>
    Private Sub Frm402_KLIKO_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim iYear As Integer

        With cmbMonth
            .Items.Clear()
            .Items.AddRange(New Object() {"Январь", "Февраль", "Март", "Апрель", "Май", "Июнь", "Июль", "Август", "Сентябрь", "Октябрь", "Ноябрь", "Декабрь"})
            If Now.Month = 1 Then
                .SelectedIndex = 11
            Else
                .SelectedIndex = Now.Month - 2
            End If
        End With

        With cmbYear
            .Items.Clear()
            For iYear = 2004 To Now.Year
                .Items.Add(CStr(iYear))
            Next
            If Now.Month = 1 Then
                .SelectedIndex = .FindStringExact(CStr(Now.Year - 1).Trim)
            Else
                .SelectedIndex = .Items.Count - 1
            End If
        End With

        tbPath.Text = gPathF402.Trim
        If tbPath.Text.Length > 0 Then
            If tbPath.Text.Substring(tbPath.Text.Length - 1, 1) <> "\" Then tbPath.Text = tbPath.Text & "\"
            tbPath.Text = tbPath.Text & Mid(gBankRegNumber, 1, 4) & Mid(gBankRegNumber, 6, 4) & ".SAV"
        End If

        ts = New DataGridTableStyle
        Load_Grid(Me)
    End Sub

End Class
